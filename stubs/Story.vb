' Part of the Word stand-in (see README): the text model behind every Range. A story (the main
' text, a header or footer, a comment, an endnote) is one string plus one property dictionary a
' character. Paragraph properties sit on the paragraph's mark; a table cell's characters carry the
' table, row and column; an inline picture is a "/" carrying its InlineShape; a Chr(12) carrying a
' section ends its paragraph and that section.
Imports System.Runtime.Serialization
Imports System.Text

Namespace Microsoft.Office.Interop.Word

    <Serializable>
    Public Class Story
        Friend Text As New StringBuilder
        Friend Props As New List(Of Dictionary(Of String, Object))
        Friend StoryType As WdStoryType
        Friend Doc As Document
        ' A story that always keeps a final paragraph mark (the main text, headers and footers).
        Friend KeepsFinalMark As Boolean
        <NonSerialized> Private cachedVersion As Integer = -1
        <NonSerialized> Private cachedParagraphs As List(Of Integer())
        Private version As Integer

        ' Properties that belong to one character only and are not copied onto typed text.
        Private Shared ReadOnly NotInherited As String() = {"IS", "EN", "FN", "F", "SB", "SpellingError", "TOC"}

        Friend Sub New(doc As Document, type As WdStoryType, keepsFinalMark As Boolean)
            Me.Doc = doc
            StoryType = type
            Me.KeepsFinalMark = keepsFinalMark
            If keepsFinalMark Then Replace(0, 0, vbCr)
        End Sub

        ' The saved form keeps one set of properties for each run of characters that have the same
        ' ones (keys and values as arrays), which keeps the file small; loading gives each character
        ' its own dictionary again.
        Private savedRunLengths As Integer()
        Private savedKeys As String()()
        Private savedValues As Object()()
        <NonSerialized> Private savedProps As List(Of Dictionary(Of String, Object))

        <OnSerializing>
        Private Sub SaveRuns(context As StreamingContext)
            Dim lengths As New List(Of Integer), keys As New List(Of String()), values As New List(Of Object())
            For i = 0 To Props.Count - 1
                Dim a = Props(i)
                If i > 0 Then
                    Dim b = Props(i - 1)
                    If a.Count = b.Count AndAlso a.All(Function(p) b.ContainsKey(p.Key) AndAlso Object.Equals(b(p.Key), p.Value)) Then
                        lengths(lengths.Count - 1) += 1
                        Continue For
                    End If
                End If
                lengths.Add(1)
                keys.Add(a.Keys.ToArray())
                values.Add(a.Values.ToArray())
            Next
            savedRunLengths = lengths.ToArray()
            savedKeys = keys.ToArray()
            savedValues = values.ToArray()
            savedProps = Props
            Props = Nothing
        End Sub

        <OnSerialized>
        Private Sub RestoreAfterSave(context As StreamingContext)
            Props = savedProps
            savedProps = Nothing
            savedRunLengths = Nothing
            savedKeys = Nothing
            savedValues = Nothing
        End Sub

        <OnDeserialized>
        Private Sub LoadRuns(context As StreamingContext)
            Props = New List(Of Dictionary(Of String, Object))
            For r = 0 To savedRunLengths.Length - 1
                For n = 1 To savedRunLengths(r)
                    Dim d As New Dictionary(Of String, Object)
                    For k = 0 To savedKeys(r).Length - 1
                        d(savedKeys(r)(k)) = savedValues(r)(k)
                    Next
                    Props.Add(d)
                Next
            Next
            savedRunLengths = Nothing
            savedKeys = Nothing
            savedValues = Nothing
        End Sub

        Friend ReadOnly Property Length As Integer
            Get
                Return Text.Length
            End Get
        End Property

        Friend Function Slice(start As Integer, [end] As Integer) As String
            start = Math.Max(0, Math.Min(start, Text.Length))
            [end] = Math.Max(start, Math.Min([end], Text.Length))
            Return Text.ToString(start, [end] - start)
        End Function

        Friend Function CharProps(index As Integer) As Dictionary(Of String, Object)
            If index < 0 OrElse index >= Props.Count Then Return New Dictionary(Of String, Object)
            Return Props(index)
        End Function

        Friend Function IsParagraphEnd(index As Integer) As Boolean
            Dim c = Text(index)
            If c = vbCr Then Return Not (index + 1 < Text.Length AndAlso Text(index + 1) = Chr(7))
            If c = Chr(7) Then Return index > 0 AndAlso Text(index - 1) = vbCr
            Return c = Chr(12) AndAlso Props(index).ContainsKey("SB")
        End Function

        ' Replaces the characters start..end with text; typed characters take the formatting of
        ' the character before them in the same paragraph (else the one after), and a new
        ' paragraph mark takes the properties of the mark of the paragraph it splits.
        Friend Sub Replace(start As Integer, [end] As Integer, newText As String)
            start = Math.Max(0, Math.Min(start, Text.Length))
            [end] = Math.Max(start, Math.Min([end], Text.Length))
            Dim template As Dictionary(Of String, Object)
            If start > 0 AndAlso Not IsParagraphEnd(start - 1) Then
                template = Props(start - 1)
            ElseIf start < Props.Count Then
                template = Props(start)
            Else
                template = If(Props.Count > 0, Props(Props.Count - 1), New Dictionary(Of String, Object))
            End If
            Dim markProps = template
            For i = start To Text.Length - 1
                If IsParagraphEnd(i) Then markProps = Props(i) : Exit For
            Next
            Dim added As New List(Of Dictionary(Of String, Object))
            For Each c In newText
                Dim copy As New Dictionary(Of String, Object)(If(c = vbCr, markProps, template))
                For Each k In NotInherited
                    copy.Remove(k)
                Next
                added.Add(copy)
            Next
            Dim lastMark = If(KeepsFinalMark AndAlso [end] = Text.Length AndAlso [end] > 0, Props([end] - 1), Nothing)
            Text.Remove(start, [end] - start)
            Props.RemoveRange(start, [end] - start)
            Text.Insert(start, newText)
            Props.InsertRange(start, added)
            If KeepsFinalMark AndAlso (Text.Length = 0 OrElse Text(Text.Length - 1) <> vbCr) Then
                Text.Append(vbCr)
                Props.Add(If(lastMark IsNot Nothing, New Dictionary(Of String, Object)(lastMark), New Dictionary(Of String, Object)))
            End If
            version += 1
        End Sub

        ' The paragraphs as {start, end} pairs; end is past the paragraph mark.
        Friend Function ParagraphSpans() As List(Of Integer())
            If cachedVersion = version AndAlso cachedParagraphs IsNot Nothing Then Return cachedParagraphs
            Dim spans As New List(Of Integer())
            Dim s = 0
            For i = 0 To Text.Length - 1
                If IsParagraphEnd(i) Then spans.Add({s, i + 1}) : s = i + 1
            Next
            If s < Text.Length Then spans.Add({s, Text.Length})
            cachedParagraphs = spans
            cachedVersion = version
            Return spans
        End Function

        ' The index of the paragraph mark that ends the paragraph holding position.
        Friend Function MarkOf(position As Integer) As Integer
            For Each span In ParagraphSpans()
                If position < span(1) Then Return span(1) - 1
            Next
            Return Text.Length - 1
        End Function

        ' Distinct values of one character property over start..end, in text order.
        Friend Function ValuesOf(key As String, start As Integer, [end] As Integer) As List(Of Object)
            Dim found As New List(Of Object)
            For i = Math.Max(0, start) To Math.Min([end], Text.Length) - 1
                Dim v As Object = Nothing
                If Props(i).TryGetValue(key, v) AndAlso Not found.Contains(v) Then found.Add(v)
            Next
            Return found
        End Function

        ' The first and last+1 character carrying key = value, or Nothing.
        Friend Function SpanOf(key As String, value As Object) As Integer()
            Dim s = -1, e = -1
            For i = 0 To Text.Length - 1
                Dim v As Object = Nothing
                If Props(i).TryGetValue(key, v) AndAlso Object.Equals(v, value) Then
                    If s < 0 Then s = i
                    e = i + 1
                End If
            Next
            Return If(s < 0, Nothing, {s, e})
        End Function
    End Class

    ' Reads and writes one named value over a set of characters, paragraphs or a plain object.
    Friend Interface IStore
        Function GetValue(key As String, defaultValue As Object) As Object
        Sub SetValue(key As String, value As Object)
    End Interface

    ' A plain object's own values.
    <Serializable>
    Friend Class PlainStore
        Implements IStore
        Private ReadOnly values As New Dictionary(Of String, Object)
        Public Function GetValue(key As String, defaultValue As Object) As Object Implements IStore.GetValue
            Dim v As Object = Nothing
            Return If(values.TryGetValue(key, v), v, defaultValue)
        End Function
        Public Sub SetValue(key As String, value As Object) Implements IStore.SetValue
            values(key) = value
        End Sub
    End Class

    ' The characters of a range (character formatting); a mixed value reads as wdUndefined.
    Friend Class CharStore
        Implements IStore
        Private ReadOnly range As Range
        Friend Sub New(range As Range)
            Me.range = range
        End Sub
        Protected Overridable Function Indexes() As IEnumerable(Of Integer)
            Dim s = range.Start, e = range.End
            If e <= s Then Return {Math.Min(s, range.Story.Length - 1)}
            Return Enumerable.Range(s, e - s)
        End Function
        Public Function GetValue(key As String, defaultValue As Object) As Object Implements IStore.GetValue
            Dim result As Object = Nothing, first = True
            For Each i In Indexes()
                Dim v As Object = Nothing
                If Not range.Story.CharProps(i).TryGetValue(key, v) Then v = defaultValue
                If first Then
                    result = v : first = False
                ElseIf Not Object.Equals(result, v) Then
                    Return WdConstants.wdUndefined
                End If
            Next
            Return If(first, defaultValue, result)
        End Function
        Public Sub SetValue(key As String, value As Object) Implements IStore.SetValue
            For Each i In Indexes()
                If i >= 0 AndAlso i < range.Story.Length Then range.Story.Props(i)(key) = value
            Next
        End Sub
    End Class

    ' The paragraph marks of the paragraphs a range touches (paragraph formatting).
    Friend Class ParagraphStore
        Inherits CharStore
        Private ReadOnly range As Range
        Friend Sub New(range As Range)
            MyBase.New(range)
            Me.range = range
        End Sub
        Protected Overrides Function Indexes() As IEnumerable(Of Integer)
            Dim marks As New List(Of Integer)
            For Each span In range.Story.ParagraphSpans()
                If span(1) > range.Start AndAlso (span(0) < range.End OrElse span(0) = range.Start) Then marks.Add(span(1) - 1)
            Next
            Return marks
        End Function
    End Class

    ' Another store's values under names that begin with a prefix (a paragraph's shading ...).
    Friend Class PrefixStore
        Implements IStore
        Private ReadOnly inner As IStore
        Private ReadOnly prefix As String
        Friend Sub New(inner As IStore, prefix As String)
            Me.inner = inner
            Me.prefix = prefix
        End Sub
        Public Function GetValue(key As String, defaultValue As Object) As Object Implements IStore.GetValue
            Return inner.GetValue(prefix & key, defaultValue)
        End Function
        Public Sub SetValue(key As String, value As Object) Implements IStore.SetValue
            inner.SetValue(prefix & key, value)
        End Sub
    End Class

End Namespace
