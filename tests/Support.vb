' What the tests share: a fresh Word stand-in with a document built through it, and grading.
' The program's state (MyApp, Q1 to Q3, ShikenInfo) is global, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Support

    ''' <summary>A fresh MyApp and a new active document whose paragraphs are the given texts.</summary>
    Public Function NewDoc(ParamArray paragraphs() As String) As Word.Document
        MyApp = New Word.Application()
        Dim doc = MyApp.Documents.Add()
        If paragraphs.Length > 0 Then doc.Content.Text = String.Join(vbCr, paragraphs) & vbCr
        Return doc
    End Function

    ''' <summary>The first occurrence of text in the main text, or Nothing.</summary>
    Public Function FindRange(doc As Word.Document, text As String) As Word.Range
        Dim r = doc.Content
        Return If(r.Find.Execute(FindText:=text), r, Nothing)
    End Function

    ''' <summary>Clears Q1 to Q3 and grades question (1-based) of exam 1 to 5.</summary>
    Public Sub Grade(exam As Integer, question As Integer)
        Q1 = False
        Q2 = False
        Q3 = False
        Select Case exam
            Case 1 : CheckQ1(question - 1)
            Case 2 : CheckQ2(question - 1)
            Case 3 : CheckQ3(question - 1)
            Case 4 : CheckQ4(question - 1)
            Case 5 : CheckQ5(question - 1)
        End Select
    End Sub

End Module
