Imports Word = Microsoft.Office.Interop.Word

Partial Module Answer1
    '#######################################################################################################
    '판정 루틴 작성
    Public Function CheckQ1(ByVal QuestionIndex As Short) As Boolean
        ' Callers pass a 0-based index. After this shift, only 1 to 20 are handled; any other
        ' value leaves the function returning False.
        QuestionIndex = QuestionIndex + 1
        Select Case QuestionIndex
            Case 1
                Return (CheckQ101())
            Case 2
                Return (CheckQ102())
            Case 3
                Return (CheckQ103())
            Case 4
                Return (CheckQ104())
            Case 5
                Return (CheckQ105())
            Case 6
                Return (CheckQ106())
            Case 7
                Return (CheckQ107())
            Case 8
                Return (CheckQ108())
            Case 9
                Return (CheckQ109())
            Case 10
                Return (CheckQ110())
            Case 11
                Return (CheckQ111())
            Case 12
                Return (CheckQ112())
            Case 13
                Return (CheckQ113())
            Case 14
                Return (CheckQ114())
            Case 15
                Return (CheckQ115())
            Case 16
                Return (CheckQ116())
            Case 17
                Return (CheckQ117())
            Case 18
                Return (CheckQ118())
            Case 19
                Return (CheckQ119())
            Case 20
                Return (CheckQ120())
        End Select
    End Function


    Private Function CheckQ102() As Boolean
        ' Any COM error on a missing object is ignored and execution continues. Results are left
        ' in Q1 and Q2.
        On Error Resume Next
        Q1 = True

        ' All four page sides need a visible art border of style 1 and width 20.
        If MyApp.ActiveDocument.Sections(1).Borders.Count <> 4 Then   '境界線
            Q1 = False
        Else
            For i As Integer = 1 To 4
                If MyApp.ActiveDocument.Sections(1).Borders(i).ArtStyle <> 1 Then   '線種
                    Q1 = False
                End If
                If MyApp.ActiveDocument.Sections(1).Borders(i).ArtWidth <> 20 Then   '幅
                    Q1 = False
                End If
                If MyApp.ActiveDocument.Sections(1).Borders(i).Visible = False Then   '有効
                    Q1 = False
                End If
            Next
        End If

        '２枚目の図を選択
        Q2 = True
        ' The picture must be scaled to 75% in both directions with its aspect ratio locked.
        If MyApp.ActiveDocument.InlineShapes(2).LockAspectRatio <> True Then
            Q2 = False
        End If
        If MyApp.ActiveDocument.InlineShapes(2).ScaleHeight <> 75 Then
            Q2 = False
        End If
        If MyApp.ActiveDocument.InlineShapes(2).ScaleWidth <> 75 Then
            Q2 = False
        End If
        If ValueCheckWithError((MyApp.ActiveDocument.InlineShapes(2).Width), 224.95, 4) = False Then
            Q2 = False
        End If

        If MyApp.ActiveDocument.Paragraphs(7).Range.Text.IndexOf("/") < 0 Then
            Q2 = False
        End If

    End Function

    Private Function CheckQ104() As Boolean
        On Error Resume Next
        Q1 = True
        Dim oTable As Word.Table
        oTable = MyApp.ActiveDocument.Tables(1)

        If oTable.Rows.Count <> 7 Then
            Q1 = False
        ElseIf oTable.Columns.Count <> 6 Then
            Q1 = False
        ElseIf MyApp.ActiveDocument.Tables.Count <> 1 Then
            Q1 = False
        End If

        ' The last row must be merged into one cell.
        If oTable.Rows(7).Cells.Count <> 1 Then
            ' The document is saved under a temporary name, closed and reopened with the password
            ' "pass". The error handler is armed only after the close, so only a failed open
            ' clears Q2, and from then on the reopened copy is the active document.
            Q1 = False
        ElseIf oTable.Rows(6).Cells(1).Range.Text.IndexOf("給食") < 0 Then
            Q1 = False
        End If

        Q2 = True
        If MyApp.ActiveDocument.InlineShapes.Count <> 1 Then
            Q2 = False
        Else

            If MyApp.ActiveDocument.InlineShapes(1).AlternativeText.IndexOf("j0217698") < 0 Then
                Q2 = False
            End If

            ' The last paragraph must begin with "/".
            If MyApp.ActiveDocument.Paragraphs.Last.Range.Text.IndexOf("/") <> 0 Then
                Q2 = False
            End If

        End If
    End Function

    Private Function CheckQ108() As Boolean
        On Error Resume Next

        Q1 = True
        If MyApp.ActiveDocument.PageSetup.Orientation <> Word.WdOrientation.wdOrientLandscape Then
            Q1 = False
        End If
        If MyApp.ActiveDocument.PageSetup.PaperSize <> Word.WdPaperSize.wdPaperB5 Then
            Q1 = False
        End If
        If ValueCheckWithError((MyApp.ActiveDocument.PageSetup.LeftMargin), 54, 1) = False Then
            Q1 = False
        End If

        Q2 = True
        Dim oCharacter As Object
        Dim iCount As Integer
        oCharacter = MyApp.ActiveDocument.Content
        ' Find.Execute narrows the range to the match, so the search restarts from the match end
        ' to the document end; this counts every occurrence, and exactly 3 are required.
        While (oCharacter.Find.Execute(FindText:="レッスン", Forward:=True) = True)
            oCharacter = MyApp.ActiveDocument.Range(Start:=oCharacter.End, End:=MyApp.ActiveDocument.Content.End)
            iCount = iCount + 1
        End While
        If iCount <> 3 Then
            Q2 = False
        End If

        oCharacter = MyApp.ActiveDocument.Content
        With oCharacter
            ' Any remaining occurrence of this word fails part 2.
            If .Find.Execute(FindText:="授業", Forward:=True) Then
                Q2 = False
            End If
        End With

    End Function

    Private Function CheckQ114() As Boolean
        On Error Resume Next
        Q1 = True
        If MyApp.ActiveDocument.Fields.Count <> 2 Then
            Q1 = False
        ElseIf MyApp.ActiveDocument.Fields(1).Code.Text <> " SEQ 図 \* ROMAN " Then
            Q1 = False
        ElseIf MyApp.ActiveDocument.Fields(2).Code.Text <> " SEQ 図 \* ROMAN " Then
            Q1 = False
        End If

        If MyApp.ActiveDocument.Paragraphs(5).Range.Text.IndexOf("図 I") <> 0 Then
            Q1 = False
        End If

        Q2 = True
        If MyApp.ActiveDocument.HasPassword = False Then
            Q2 = False
        Else
            Dim filetempname As String
            filetempname = GetFolderPath(5) & "\" & "mostemp114.docx"
            MyApp.ActiveDocument.SaveAs(filetempname)
            MyApp.ActiveDocument.Close(True)
            On Error GoTo err1
            MyApp.Documents.Open(filetempname, PasswordDocument:="pass")
        End If


        Exit Function
' Reached only when opening with the password fails.
err1:
        Q2 = False
    End Function

    Private Function CheckQ115() As Boolean
        On Error Resume Next
        Q1 = True
        Dim blnValue As Boolean
        blnValue = True

        ' Exactly these four items, in this order, each starting with the given text.
        If MyApp.ActiveDocument.Lists(1).ListParagraphs.Count <> 4 Then
            Q1 = False
        End If

        If MyApp.ActiveDocument.Lists(1).ListParagraphs(1).Range.Text.IndexOf("まずは") <> 0 Then
            Q1 = False
        End If
        If MyApp.ActiveDocument.Lists(1).ListParagraphs(2).Range.Text.IndexOf("申し込み時") <> 0 Then
            Q1 = False
        End If
        If MyApp.ActiveDocument.Lists(1).ListParagraphs(3).Range.Text.IndexOf("大型ごみ") <> 0 Then
            Q1 = False
        End If
        If MyApp.ActiveDocument.Lists(1).ListParagraphs(4).Range.Text.IndexOf("当日朝") <> 0 Then
            Q1 = False
        End If
        ' Keep the list-content result before the bullet character check, so that Q2 depends on
        ' the list content but not on the bullet symbol.
        blnValue = Q1

        ' The bullet string must equal exactly this one character.
        If MyApp.ActiveDocument.Lists(1).Range.ListFormat.ListString <> ChrW(&HF075) Then
            Q1 = False
        End If

        Q2 = True
        If blnValue = False Then
            Q2 = False
            Exit Function
        End If

        Dim dblValue As Double
        For i As Integer = 1 To 4
            dblValue = MyApp.ActiveDocument.Lists(1).ListParagraphs(i).LeftIndent
            ' The second item is indented one level deeper: 42 pt against 21 pt for the others.
            If i = 2 Then
                If ValueCheckWithError(dblValue, 42, 5) = False Then
                    Q2 = False
                End If
            Else
                If ValueCheckWithError(dblValue, 21, 5) = False Then
                    Q2 = False
                End If
            End If
        Next


    End Function

    Private Function CheckQ116() As Boolean
        On Error Resume Next
        Q1 = True
        If MyApp.Application.CommandBars.Item("Navigation").Visible = False Then
            Q1 = False
        End If

        Dim myViewObj As Word.Selection
        myViewObj = MyApp.ActiveDocument.ActiveWindow.Selection
        ' The selection must be on page 3.
        If myViewObj.Information(Word.WdInformation.wdActiveEndPageNumber) <> 3 Then
            Q1 = False
        End If

        Q2 = True
        If MyApp.ActiveDocument.Comments.Count <> 1 Then
            Q2 = False
        Else

            If MyApp.ActiveDocument.Comments.Item(1).Range.Text <> "体験談より" Then
                Q2 = False
            End If

            ' The comment must be anchored at the start of this text.
            If MyApp.ActiveDocument.Comments.Item(1).Scope.Text.IndexOf("ボランティア、やってみました") <> 0 Then
                Q2 = False
            End If

            ' The phrase is 14 characters, so a limit of 15 allows at most one extra character in
            ' the commented range.
            If MyApp.ActiveDocument.Comments.Item(1).Scope.Text.Length > 15 Then
                Q2 = False
            End If

        End If

    End Function

    Private Function CheckQ117() As Boolean
        On Error Resume Next
        Q1 = True
        If MyApp.ActiveDocument.Shapes.Count <> 3 Then
            Q1 = False
        End If
        ' Save first so that "Number of bytes" reflects the current content; the saved file must
        ' not exceed 80000 bytes.
        MyApp.ActiveDocument.Save()
        If MyApp.ActiveDocument.BuiltInDocumentProperties("Number of bytes").Value > 80000 Then
            Q1 = False
        End If

        Q2 = True
        If MyApp.ActiveDocument.Tables.Count <> 2 Then
            Q2 = False
        Else
            Dim oTable As Object
            oTable = MyApp.ActiveDocument.Tables(2)
            ' 2つ目の表が、3行2列であればOK
            If oTable.Rows.Count <> 3 Then
                Q2 = False
            ElseIf oTable.Columns.Count <> 2 Then
                Q2 = False
            ElseIf oTable.Rows(1).Cells(1).Range.Text.IndexOf("３月") < 0 Then
                Q2 = False
            ElseIf oTable.Rows(3).Cells(1).Range.Text.IndexOf("１月") < 0 Then
                Q2 = False
            ElseIf oTable.Rows(1).Cells(2).Range.Text.IndexOf("９：００") < 0 Then
                Q2 = False
            ElseIf oTable.Rows(3).Cells(2).Range.Text.IndexOf("１０：００") < 0 Then
                Q2 = False
            End If
        End If

    End Function


    Private Function CheckQ119() As Boolean
        On Error Resume Next
        '段落を１ページに１つ含んでいる
        Dim oRange As Object
        Dim i As Integer
        Dim iPageNo As Integer = 1
        ' The search starts at paragraph 25 and stops at the first paragraph containing the
        ' heading.
        For i = 25 To MyApp.ActiveDocument.Paragraphs.Count
            oRange = MyApp.ActiveDocument.Paragraphs(i).Range
            With oRange
                If .Find.Execute(FindText:="（６）有害情報", Forward:=True) Then
                    Q1 = True
                    iPageNo = i
                    ' iPageNo holds a paragraph index, not a page. Chr(12) is Word's manual page
                    ' break, so the paragraph before the heading must end the previous page.
                    If MyApp.ActiveDocument.Paragraphs(iPageNo - 1).Range.Text.IndexOf(Chr(12)) < 0 Then
                        Q1 = False
                    End If
                    Exit For
                End If
            End With
        Next

        ' A single section means that a page break, not a section break, was inserted.
        If MyApp.ActiveDocument.Sections.Count <> 1 Then
            Q1 = False
        End If

        Q2 = True
        If MyApp.ActiveDocument.Endnotes.Count <> 1 Then
            Q2 = False
        Else
            If MyApp.ActiveDocument.Endnotes.Item(1).Range.Text <> "情報社会におけるルールのこと" Then
                Q2 = False
            End If

            oRange = MyApp.ActiveDocument.Paragraphs(iPageNo + 1).Range
            With oRange
                ' Chr(2) is Word's footnote/endnote reference mark, so the endnote must sit
                ' between these two words.
                If .Find.Execute(FindText:="情報モラル" & Chr(2) & "の欠如", Forward:=True) <> True Then
                    Q2 = False
                End If
            End With
        End If
    End Function

    Private Function CheckQ120() As Boolean
        On Error Resume Next
        Q1 = True

        If MyApp.ActiveDocument.MailMerge.DataSource.Name.IndexOf("名簿.xlsx") < 0 Then
            Q1 = False
        End If

        If MyApp.ActiveDocument.MailMerge.DataSource.QueryString.IndexOf("勤続年数") < 0 Then
            Q1 = False
        End If

        If MyApp.ActiveDocument.MailMerge.Fields.Item(1).Code.Text.IndexOf("MERGEFIELD") < 0 Then
            Q1 = False
        End If

        If MyApp.ActiveDocument.MailMerge.Fields.Item(1).Code.Text.IndexOf("氏名") < 0 Then
            Q1 = False
        End If

        If MyApp.ActiveDocument.MailMerge.Fields.Item(1).Code.Paragraphs.Item(1).Range.Text.IndexOf("殿") < 0 Then
            Q1 = False
        End If

        Q2 = True
        ' Part 2 cannot pass unless part 1 did.
        If Q1 = False Then
            Q2 = False
        End If

        ' 0 means merged data is shown instead of field codes.
        If MyApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes <> 0 Then
            Q2 = False
        End If

    End Function
End Module
