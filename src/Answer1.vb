' Grades twenty Word exercises by reading the document open in the shared Word application MyApp
' through the Word object model. CheckQ1 turns a zero-based question index into one of twenty
' private checkers. Each checker tests the two parts of its exercise and records the outcome in
' the shared flags Q1 and Q2: each flag is set True before its tests and any failing test sets it
' False. Every checker runs under On Error Resume Next, so a missing paragraph, shape, table or
' list never throws out of the checker; only the reopen step in CheckQ114 is routed to a label
' instead.
Imports Word = Microsoft.Office.Interop.Word

Partial Module Answer1
    ''' <summary>
    ''' Adds one to the zero-based QuestionIndex and dispatches on the result, so index 0 runs
    ''' CheckQ101 and index 19 runs CheckQ120. An index outside 0 to 19 matches no case, runs no
    ''' checker and returns False, the Boolean default.
    ''' </summary>
    Public Function CheckQ1(ByVal QuestionIndex As Short) As Boolean
        QuestionIndex = QuestionIndex + 1
        Select Case QuestionIndex
            Case 1
                Return CheckQ101()
            Case 2
                Return CheckQ102()
            Case 3
                Return CheckQ103()
            Case 4
                Return CheckQ104()
            Case 5
                Return CheckQ105()
            Case 6
                Return CheckQ106()
            Case 7
                Return CheckQ107()
            Case 8
                Return CheckQ108()
            Case 9
                Return CheckQ109()
            Case 10
                Return CheckQ110()
            Case 11
                Return CheckQ111()
            Case 12
                Return CheckQ112()
            Case 13
                Return CheckQ113()
            Case 14
                Return CheckQ114()
            Case 15
                Return CheckQ115()
            Case 16
                Return CheckQ116()
            Case 17
                Return CheckQ117()
            Case 18
                Return CheckQ118()
            Case 19
                Return CheckQ119()
            Case 20
                Return CheckQ120()
        End Select
    End Function


    Private Function CheckQ101() As Boolean
        On Error Resume Next
        Dim i As Integer
        Dim iPara As Integer = 0
        '見出し「利用手続きの流れ」の段落
        For i = 1 To MyApp.ActiveDocument.Paragraphs.Count
            ' Find.Execute on a paragraph's own range searches inside that paragraph, so the first
            ' paragraph holding the heading text wins; iPara stays 0 when no paragraph does.
            If MyApp.ActiveDocument.Paragraphs(i).Range.Find.Execute(FindText:="利用手続きの流れ", Forward:=True) Then
                iPara = i
                Exit For
            End If
        Next

        Q1 = True
        ' The Navigation pane must stay open.
        If MyApp.Application.CommandBars.Item("Navigation").Visible = False Then
            Q1 = False
        End If
        ' The insertion point must be on the heading, or on the line below it where part 2 pastes.
        If iPara = 0 Then
            Q1 = False
        ElseIf MyApp.ActiveDocument.ActiveWindow.Selection.Start < MyApp.ActiveDocument.Paragraphs(iPara).Range.Start Then
            Q1 = False
        ElseIf MyApp.ActiveDocument.ActiveWindow.Selection.Start >= MyApp.ActiveDocument.Paragraphs(iPara + 1).Range.End Then
            Q1 = False
        End If

        Q2 = True
        ' The screenshot is one picture on the line below the heading; the heading holds none.
        If iPara = 0 Then
            Q2 = False
        ElseIf MyApp.ActiveDocument.Paragraphs(iPara + 1).Range.InlineShapes.Count <> 1 Then
            Q2 = False
        ElseIf MyApp.ActiveDocument.Paragraphs(iPara + 1).Range.InlineShapes(1).Type <> Word.WdInlineShapeType.wdInlineShapePicture Then
            Q2 = False
        ElseIf MyApp.ActiveDocument.Paragraphs(iPara).Range.InlineShapes.Count <> 0 Then
            Q2 = False
        End If

    End Function

    Private Function CheckQ102() As Boolean
        On Error Resume Next
        Q1 = True

        ' The loop below reads the borders by position 1 to 4, so the count is tested first; any
        ' one border with the wrong art, width or visibility clears Q1.
        If MyApp.ActiveDocument.Sections(1).Borders.Count <> 4 Then   '境界線
            Q1 = False
        Else
            For i As Integer = 1 To 4
                If MyApp.ActiveDocument.Sections(1).Borders(i).ArtStyle <> Word.WdPageBorderArt.wdArtApples Then   '線種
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
        ' InlineShapes(2) is the second inline picture in document order; the aspect ratio must be
        ' locked and both scales must be 75 percent.
        If MyApp.ActiveDocument.InlineShapes(2).LockAspectRatio <> True Then
            Q2 = False
        End If
        If MyApp.ActiveDocument.InlineShapes(2).ScaleHeight <> 75 Then
            Q2 = False
        End If
        If MyApp.ActiveDocument.InlineShapes(2).ScaleWidth <> 75 Then
            Q2 = False
        End If
        ' The width in points is passed to ValueCheckWithError with the target 224.95 and the
        ' third argument 4.
        If ValueCheckWithError(MyApp.ActiveDocument.InlineShapes(2).Width, 224.95, 4) = False Then
            Q2 = False
        End If

        ' IndexOf returns -1 when the slash is absent, so a slash anywhere in paragraph 7, even at
        ' position 0, passes.
        If MyApp.ActiveDocument.Paragraphs(7).Range.Text.IndexOf("/") < 0 Then
            Q2 = False
        End If

    End Function

    Private Function CheckQ103() As Boolean
        On Error Resume Next
        Q1 = True
        ' 1行目の段落だけが「表題」
        If MyApp.ActiveDocument.Paragraphs(1).Style.NameLocal <> "表題" Then
            Q1 = False
        End If
        ' The second paragraph is tested too, so applying the style to more than the first line
        ' fails.
        If MyApp.ActiveDocument.Paragraphs(2).Style.NameLocal = "表題" Then
            Q1 = False
        End If

        Q2 = True
        ' The first three numbers must read I. II. III. (the period half or full width).
        Dim strRoman() As String = {"I", "II", "III"}
        Dim strNumber As String
        If MyApp.ActiveDocument.Lists(1).ListParagraphs.Count < 3 Then
            Q2 = False
        Else
            For i As Integer = 1 To 3
                ' ListString is the number exactly as Word renders it for that paragraph, for
                ' example "II．".
                strNumber = MyApp.ActiveDocument.Lists(1).ListParagraphs(i).Range.ListFormat.ListString
                ' The test fails only when the string matches neither form; with i = 2, both "II."
                ' and "II．" pass.
                If strNumber <> strRoman(i - 1) & "." And strNumber <> strRoman(i - 1) & "．" Then
                    Q2 = False
                End If
            Next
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

        ' The last row must have been merged into a single cell, and the first cell of row 6 must
        ' hold 給食.
        If oTable.Rows(7).Cells.Count <> 1 Then
            Q1 = False
        ElseIf oTable.Rows(6).Cells(1).Range.Text.IndexOf("給食") < 0 Then
            Q1 = False
        End If

        Q2 = True
        ' Exactly one inline picture is allowed; its alternative text must contain the given
        ' identifier string.
        If MyApp.ActiveDocument.InlineShapes.Count <> 1 Then
            Q2 = False
        Else

            If MyApp.ActiveDocument.InlineShapes(1).AlternativeText.IndexOf("j0217698") < 0 Then
                Q2 = False
            End If

            ' Here the slash must begin the last paragraph: IndexOf must be 0, not merely
            ' non-negative.
            If MyApp.ActiveDocument.Paragraphs.Last.Range.Text.IndexOf("/") <> 0 Then
                Q2 = False
            End If

        End If
    End Function

    Private Function CheckQ105() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim iTop As Integer = 0
        '最上部にある図形
        For i = 1 To MyApp.ActiveDocument.Shapes.Count
            If iTop = 0 Then
                iTop = i
            ElseIf MyApp.ActiveDocument.Shapes(i).Top < MyApp.ActiveDocument.Shapes(iTop).Top Then
                iTop = i
            End If
        Next

        If iTop = 0 Then
            Q1 = False
        Else
            With MyApp.ActiveDocument.Shapes(iTop).TextFrame
                ' 文字列の配置「上」
                If .VerticalAnchor <> Microsoft.Office.Core.MsoVerticalAnchor.msoAnchorTop Then
                    Q1 = False
                End If
                ' The inserted text itself must be 18 pt.
                Dim oRange As Word.Range
                oRange = .TextRange
                ' A successful Find.Execute shrinks oRange to the matched text, so the font size
                ' below is read from the inserted words only, not the whole text box.
                If oRange.Find.Execute(FindText:="社内レター", Forward:=True) = False Then
                    Q1 = False
                ElseIf oRange.Font.Size <> 18 Then
                    Q1 = False
                End If
            End With
        End If

        Q2 = True
        ' 最終版にする
        If MyApp.ActiveDocument.Final <> True Then
            Q2 = False
        End If

    End Function

    Private Function CheckQ106() As Boolean
        On Error Resume Next
        Q1 = True
        Dim oRange As Word.Range
        Dim iPara As Integer
        ' After Exit For, iPara and oRange point at the paragraph holding the text; if no
        ' paragraph holds it, the loop ends with iPara one past the last paragraph.
        For iPara = 1 To MyApp.ActiveDocument.Paragraphs.Count
            oRange = MyApp.ActiveDocument.Paragraphs(iPara).Range
            ' On a match oRange is narrowed to the matched text, so the highlight test below
            ' applies to that text itself.
            If oRange.Find.Execute(FindText:="誤記内容　下表のとおり", Forward:=True) Then
                Exit For
            End If
        Next
        ' 水色 is turquoise; the paragraphs before and after stay without highlight.
        If oRange.HighlightColorIndex <> Word.WdColorIndex.wdTurquoise Then
            Q1 = False
        End If
        ' Both neighbouring paragraphs must carry no highlight, so highlighting a wider block
        ' fails.
        If MyApp.ActiveDocument.Paragraphs(iPara - 1).Range.HighlightColorIndex <> Word.WdColorIndex.wdNoHighlight Then
            Q1 = False
        End If
        If MyApp.ActiveDocument.Paragraphs(iPara + 1).Range.HighlightColorIndex <> Word.WdColorIndex.wdNoHighlight Then
            Q1 = False
        End If

        Q2 = True
        ' The blog post is a new, unsaved document in Web Layout that carries the text over.
        If MyApp.ActiveDocument.Path <> "" Then
            Q2 = False
        End If
        If MyApp.ActiveWindow.View.Type <> Word.WdViewType.wdWebView Then
            Q2 = False
        End If
        ' oRange is reset to the whole document, since it still holds the earlier match.
        oRange = MyApp.ActiveDocument.Content
        If oRange.Find.Execute(FindText:="誤記内容", Forward:=True) = False Then
            Q2 = False
        End If

    End Function

    Private Function CheckQ107() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim k As Integer
        Dim blnEffect As Boolean
        Dim iCount As Integer = 0
        ' Exactly one picture, inline or floating, carries the art effect パステル：滑らか, and it is
        ' on page 2.
        With MyApp.ActiveDocument
            For i = 1 To .InlineShapes.Count
                blnEffect = False
                ' Any effect in the picture's PictureEffects list may be the pastel one; blnEffect
                ' records whether one was found.
                For k = 1 To .InlineShapes(i).Fill.PictureEffects.Count
                    If .InlineShapes(i).Fill.PictureEffects(k).Type = Microsoft.Office.Core.MsoPictureEffectType.msoEffectPastelsSmooth Then
                        blnEffect = True
                    End If
                Next
                If blnEffect Then
                    iCount = iCount + 1
                    ' For an inline picture the page is read from its own range.
                    If .InlineShapes(i).Range.Information(Word.WdInformation.wdActiveEndPageNumber) <> 2 Then
                        Q1 = False
                    End If
                End If
            Next
            For i = 1 To .Shapes.Count
                blnEffect = False
                For k = 1 To .Shapes(i).Fill.PictureEffects.Count
                    If .Shapes(i).Fill.PictureEffects(k).Type = Microsoft.Office.Core.MsoPictureEffectType.msoEffectPastelsSmooth Then
                        blnEffect = True
                    End If
                Next
                If blnEffect Then
                    iCount = iCount + 1
                    ' A floating shape has no range in the text, so its page is taken from the
                    ' paragraph it is anchored to.
                    If .Shapes(i).Anchor.Information(Word.WdInformation.wdActiveEndPageNumber) <> 2 Then
                        Q1 = False
                    End If
                End If
            Next
        End With
        ' iCount totals both collections, so applying the effect to two pictures fails even when
        ' both sit on page 2.
        If iCount <> 1 Then
            Q1 = False
        End If

        Q2 = True
        ' 上下に分割: the upper pane's insertion point on page 1, the lower pane's on page 2.
        With MyApp.ActiveWindow
            If .Split <> True Then
                Q2 = False
            Else
                If .Panes(1).Selection.Information(Word.WdInformation.wdActiveEndPageNumber) <> 1 Then
                    Q2 = False
                End If
                If .Panes(2).Selection.Information(Word.WdInformation.wdActiveEndPageNumber) <> 2 Then
                    Q2 = False
                End If
            End If
        End With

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
        ' The left margin in points is passed to ValueCheckWithError with the target 54 and the
        ' third argument 1.
        If ValueCheckWithError(MyApp.ActiveDocument.PageSetup.LeftMargin, 54, 1) = False Then
            Q1 = False
        End If

        Q2 = True
        Dim oRange As Object
        Dim iCount As Integer
        oRange = MyApp.ActiveDocument.Content
        ' Each hit narrows oRange to the match; the range is then rebuilt from the match end to
        ' the document end, so the next search starts after it and each occurrence is counted
        ' once; iCount starts at the Integer default 0.
        While oRange.Find.Execute(FindText:="レッスン", Forward:=True) = True
            oRange = MyApp.ActiveDocument.Range(Start:=oRange.End, End:=MyApp.ActiveDocument.Content.End)
            iCount = iCount + 1
        End While
        ' Exactly three occurrences are required: two or four both fail.
        If iCount <> 3 Then
            Q2 = False
        End If

        oRange = MyApp.ActiveDocument.Content
        With oRange
            ' No occurrence of 授業 may remain anywhere in the document.
            If .Find.Execute(FindText:="授業", Forward:=True) Then
                Q2 = False
            End If
        End With

    End Function

    Private Function CheckQ109() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        ' タイトル(1段落目)の下の、空行でない最初の段落
        For i = 2 To MyApp.ActiveDocument.Paragraphs.Count
            ' A paragraph whose text is only the paragraph mark vbCr is an empty line and is
            ' skipped.
            If MyApp.ActiveDocument.Paragraphs(i).Range.Text <> vbCr Then
                Exit For
            End If
        Next
        ' Left and right indents of 2 characters; the title keeps its own indent.
        If MyApp.ActiveDocument.Paragraphs(i).CharacterUnitLeftIndent <> 2 Then
            Q1 = False
        End If
        If MyApp.ActiveDocument.Paragraphs(i).CharacterUnitRightIndent <> 2 Then
            Q1 = False
        End If
        ' The title must not carry the same 2-character indent, so indenting the whole document
        ' fails.
        If MyApp.ActiveDocument.Paragraphs(1).CharacterUnitLeftIndent = 2 Then
            Q1 = False
        End If

        Q2 = True
        ' 単一ファイルWebページ (.mht) under the same name in the Documents folder.
        If MyApp.ActiveDocument.SaveFormat <> Word.WdSaveFormat.wdFormatWebArchive Then
            Q2 = False
        End If
        ' IndexOf must be 0, so the name has to begin with the expected base name and a dot.
        If MyApp.ActiveDocument.Name.IndexOf("w01-09.") <> 0 Then
            Q2 = False
        End If
        ' Both paths are upper-cased, making the folder comparison case-insensitive.
        If MyApp.ActiveDocument.Path.ToUpper() <> GetFolderPath(CSIDL_MYDOCUMENTS).ToUpper() Then
            Q2 = False
        End If
        ' The file must also exist on disk, not just be named as saved.
        If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & MyApp.ActiveDocument.Name) = False Then
            Q2 = False
        End If

    End Function

    Private Function CheckQ110() As Boolean
        On Error Resume Next
        Q1 = True
        Dim oRange As Word.Range
        oRange = MyApp.ActiveDocument.Content
        ' The link sits on exactly this text and points to the given address.
        If oRange.Find.Execute(FindText:="弊社のWebサイト", Forward:=True) = False Then
            Q1 = False
        ElseIf oRange.Hyperlinks.Count <> 1 Then
            Q1 = False
        ElseIf oRange.Hyperlinks(1).Range.Text <> "弊社のWebサイト" Then
            Q1 = False
        ElseIf oRange.Hyperlinks(1).Address.IndexOf("www.meron.xxx.jp") < 0 Then
            Q1 = False
        End If

        Q2 = True
        ' Only the primary header of section 1 is searched; first-page or even-page headers are
        ' not.
        If MyApp.ActiveDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text.IndexOf("5周年キャンペーン") < 0 Then
            Q2 = False
        End If

    End Function

    Private Function CheckQ111() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        ' Only that comment is gone: the others remain.
        If MyApp.ActiveDocument.Comments.Count = 0 Then
            Q1 = False
        End If
        For i = 1 To MyApp.ActiveDocument.Comments.Count
            If MyApp.ActiveDocument.Comments(i).Range.Text.IndexOf("数量を確認すること") >= 0 Then
                Q1 = False
            End If
        Next

        Q2 = True
        Dim iBottom As Integer = 0
        '最下部のテキストボックス
        For i = 1 To MyApp.ActiveDocument.Shapes.Count
            If MyApp.ActiveDocument.Shapes(i).Type = Microsoft.Office.Core.MsoShapeType.msoTextBox Then
                If iBottom = 0 Then
                    iBottom = i
                ElseIf MyApp.ActiveDocument.Shapes(i).Top > MyApp.ActiveDocument.Shapes(iBottom).Top Then
                    iBottom = i
                End If
            End If
        Next
        If iBottom = 0 Then
            Q2 = False
        Else
            With MyApp.ActiveDocument.Shapes(iBottom)
                ' オフセット（斜め左下）: a visible shadow shifted left and down.
                If .Shadow.Visible <> Microsoft.Office.Core.MsoTriState.msoTrue Then
                    Q2 = False
                End If
                ' Only the signs of the offsets are tested: OffsetX below 0 moves the shadow left
                ' and OffsetY above 0 moves it down, at any distance.
                If .Shadow.OffsetX >= 0 Then
                    Q2 = False
                End If
                If .Shadow.OffsetY <= 0 Then
                    Q2 = False
                End If
                ' 垂直方向の中央
                If .TextFrame.VerticalAnchor <> Microsoft.Office.Core.MsoVerticalAnchor.msoAnchorMiddle Then
                    Q2 = False
                End If
            End With
        End If

    End Function

    Private Function CheckQ112() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim iCol As Integer = 0
        Dim strBuff1 As String
        Dim strBuff2 As String
        With MyApp.ActiveDocument.Tables(1)
            ' The heading row stays on top; its 商品名 cell names the sort column.
            For i = 1 To .Rows(1).Cells.Count
                If .Rows(1).Cells(i).Range.Text.IndexOf("商品名") >= 0 Then
                    iCol = i
                    Exit For
                End If
            Next
            If iCol = 0 Then
                Q1 = False
            End If
            ' Rows 2 to 6 in ascending order of 商品名.
            For i = 2 To 5
                strBuff2 = .Rows(i).Cells(iCol).Range.Text
                strBuff1 = .Rows(i + 1).Cells(iCol).Range.Text
                ' StrComp in Text mode ignores case; a result below 0 means the lower row sorts
                ' before the one above it. Each cell's text carries the same end-of-cell marks, so
                ' only the names decide the order, and equal names pass.
                If StrComp(strBuff1, strBuff2, CompareMethod.Text) < 0 Then
                    Q1 = False
                End If
            Next
        End With

        Q2 = True
        ' 透かし「至急 1」: the watermark object in the header, text 至急, laid diagonally.
        Dim iCount As Integer = 0
        With MyApp.ActiveDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes
            For i = 1 To .Count
                ' IndexOf must be 0, so the shape name has to begin with the watermark prefix.
                If .Item(i).Name.IndexOf("PowerPlusWaterMarkObject") = 0 Then
                    iCount = iCount + 1
                    If .Item(i).TextEffect.Text <> "至急" Then
                        Q2 = False
                    End If
                    ' Rotation is in degrees; 315 is the diagonal layout.
                    If .Item(i).Rotation <> 315 Then
                        Q2 = False
                    End If
                End If
            Next
        End With
        ' Exactly one watermark object must exist in the primary header.
        If iCount <> 1 Then
            Q2 = False
        End If

    End Function

    Private Function CheckQ113() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim oArt As Object = Nothing
        Dim iLevel1 As Integer = 0
        Dim iLevel2 As Integer = 0
        ' The SmartArt graphic, inline or floating.
        For i = 1 To MyApp.ActiveDocument.InlineShapes.Count
            If MyApp.ActiveDocument.InlineShapes(i).HasSmartArt = Microsoft.Office.Core.MsoTriState.msoTrue Then
                oArt = MyApp.ActiveDocument.InlineShapes(i).SmartArt
            End If
            If oArt IsNot Nothing Then
                Exit For
            End If
        Next
        If oArt Is Nothing Then
            For i = 1 To MyApp.ActiveDocument.Shapes.Count
                If MyApp.ActiveDocument.Shapes(i).HasSmartArt = Microsoft.Office.Core.MsoTriState.msoTrue Then
                    oArt = MyApp.ActiveDocument.Shapes(i).SmartArt
                End If
                If oArt IsNot Nothing Then
                    Exit For
                End If
            Next
        End If

        If oArt Is Nothing Then
            Q1 = False
        Else
            ' One first-level shape reading インターネット; of the four second-level shapes, one is
            ' deleted.
            For i = 1 To oArt.AllNodes.Count
                If oArt.AllNodes(i).Level = 1 Then
                    iLevel1 = iLevel1 + 1
                    If oArt.AllNodes(i).TextFrame2.TextRange.Text <> "インターネット" Then
                        Q1 = False
                    End If
                ElseIf oArt.AllNodes(i).Level = 2 Then
                    iLevel2 = iLevel2 + 1
                End If
            Next
            If iLevel1 <> 1 Then
                Q1 = False
            End If
            If iLevel2 <> 3 Then
                Q1 = False
            End If
        End If

        Q2 = True
        ' The theme part of the document must name the theme コンポジット (Composite).
        Dim strXML As String = ""
        Dim iPos As Integer
        ' WordOpenXML is the whole document as one flat XML package string, theme part included.
        strXML = MyApp.ActiveDocument.WordOpenXML
        iPos = strXML.IndexOf("<a:theme ")
        If iPos < 0 Then
            Q2 = False
        Else
            ' Cuts from "<a:theme " up to the next ">", so only the opening tag's attributes are
            ' searched; for <a:theme name="Composite"> the cut keeps the name attribute.
            strXML = strXML.Substring(iPos, strXML.IndexOf(">", iPos) - iPos)
            ' Either the English or the Japanese theme name is accepted.
            If strXML.IndexOf("name=""Composite""") < 0 And strXML.IndexOf("name=""コンポジット""") < 0 Then
                Q2 = False
            End If
        End If

    End Function

    Private Function CheckQ114() As Boolean
        On Error Resume Next
        Q1 = True
        ' Exactly two fields are allowed, and their code text, including its leading and trailing
        ' spaces, must match the Roman-numeral SEQ code exactly.
        If MyApp.ActiveDocument.Fields.Count <> 2 Then
            Q1 = False
        ElseIf MyApp.ActiveDocument.Fields(1).Code.Text <> " SEQ 図 \* ROMAN " Then
            Q1 = False
        ElseIf MyApp.ActiveDocument.Fields(2).Code.Text <> " SEQ 図 \* ROMAN " Then
            Q1 = False
        End If

        ' Paragraph 5 must begin with the caption text 図 I.
        If MyApp.ActiveDocument.Paragraphs(5).Range.Text.IndexOf("図 I") <> 0 Then
            Q1 = False
        End If

        Q2 = True
        ' HasPassword is True only when an open password is set.
        If MyApp.ActiveDocument.HasPassword = False Then
            Q2 = False
        Else
            Dim filetempname As String
            filetempname = GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & "mostemp114.docx"
            ' The copy is saved before the active document is closed, so the file on disk carries
            ' the password; reopening it makes that copy the active document.
            MyApp.ActiveDocument.SaveAs(filetempname)
            MyApp.ActiveDocument.Close(True)
            ' From here a failed open jumps to err1, so a wrong password clears Q2 instead of
            ' being skipped.
            On Error GoTo err1
            MyApp.Documents.Open(filetempname, PasswordDocument:="pass")
        End If


        ' Exit Function keeps the normal path from falling through into err1.
        Exit Function
err1:
        Q2 = False
    End Function

    Private Function CheckQ115() As Boolean
        On Error Resume Next
        Q1 = True
        Dim blnValue As Boolean
        blnValue = True

        If MyApp.ActiveDocument.Lists(1).ListParagraphs.Count <> 4 Then
            Q1 = False
        End If

        ' Each test requires the text at position 0, so the four items must be in this exact
        ' order.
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
        ' blnValue keeps the order result before the bullet test, so Q2 below depends on the order
        ' but not on the bullet.
        blnValue = Q1

        ' The list string must equal the single bullet character given.
        If MyApp.ActiveDocument.Lists(1).Range.ListFormat.ListString <> ChrW(&HF075) Then
            Q1 = False
        End If

        Q2 = True
        If blnValue = False Then
            Q2 = False
            Exit Function
        End If

        Dim dblValue As Double
        ' LeftIndent is in points: the second item must sit near 42 and the others near 21, each
        ' passed to ValueCheckWithError with 5.
        For i As Integer = 1 To 4
            dblValue = MyApp.ActiveDocument.Lists(1).ListParagraphs(i).LeftIndent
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

        ' Information with wdActiveEndPageNumber gives the page holding the end of the selection,
        ' which must be page 3.
        If MyApp.ActiveDocument.ActiveWindow.Selection.Information(Word.WdInformation.wdActiveEndPageNumber) <> 3 Then
            Q1 = False
        End If

        Q2 = True
        If MyApp.ActiveDocument.Comments.Count <> 1 Then
            Q2 = False
        Else

            ' The comment text must match exactly, with nothing added.
            If MyApp.ActiveDocument.Comments.Item(1).Range.Text <> "体験談より" Then
                Q2 = False
            End If

            If MyApp.ActiveDocument.Comments.Item(1).Scope.Text.IndexOf("ボランティア、やってみました") <> 0 Then
                Q2 = False
            End If

            ' The phrase is 14 characters, so a limit of 15 allows the phrase plus one more
            ' character but not a whole paragraph.
            If MyApp.ActiveDocument.Comments.Item(1).Scope.Text.Length > 15 Then
                Q2 = False
            End If

        End If

    End Function

    Private Function CheckQ117() As Boolean
        On Error Resume Next
        Q1 = True
        ' Exactly three floating shapes must remain.
        If MyApp.ActiveDocument.Shapes.Count <> 3 Then
            Q1 = False
        End If
        ' The document is saved first so that the Number of bytes property reflects the current
        ' content; the file may not exceed 80000 bytes.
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


    Private Function CheckQ118() As Boolean
        On Error Resume Next
        Q1 = True
        Dim oRange As Word.Range
        Dim dblWidth As Double = 0
        ' The width of 【持ち込みの受付】 as it stands: one full-width character per character.
        oRange = MyApp.ActiveDocument.Content
        If oRange.Find.Execute(FindText:="【持ち込みの受付】", Forward:=True) Then
            ' Takes one character width per character: 9 characters at 10.5 pt give 94.5 pt;
            ' dblWidth stays 0 when the text is missing.
            dblWidth = oRange.Text.Length * oRange.Font.Size
        End If
        ' 【所在地】 is fitted to that width.
        oRange = MyApp.ActiveDocument.Content
        If dblWidth = 0 Then
            Q1 = False
        ElseIf oRange.Find.Execute(FindText:="【所在地】", Forward:=True) = False Then
            Q1 = False
        ElseIf ValueCheckWithError(oRange.FitTextWidth, dblWidth, 1) = False Then
            Q1 = False
        End If

        Q2 = True
        Dim i As Integer
        Dim k As Integer
        Dim iPara As Integer = 0
        Dim blnTab As Boolean
        For i = 1 To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs(i).Range.Find.Execute(FindText:="お問い合わせ先一覧", Forward:=True) Then
                iPara = i
                Exit For
            End If
        Next
        If iPara = 0 Then
            Q2 = False
        Else
            ' The five paragraphs below the heading hold a left tab with a leader at 20 characters
            ' (210 pt at 10.5 pt); the heading holds none.
            For i = iPara To iPara + 5
                blnTab = False
                With MyApp.ActiveDocument.Paragraphs(i).TabStops
                    For k = 1 To .Count
                        ' A left tab whose leader is anything other than spaces, at the given
                        ' position, counts as the required tab.
                        If .Item(k).Alignment = Word.WdTabAlignment.wdAlignTabLeft And .Item(k).Leader <> Word.WdTabLeader.wdTabLeaderSpaces And ValueCheckWithError(.Item(k).Position, 210, 1) Then
                            blnTab = True
                        End If
                    Next
                End With
                ' (i > iPara) is False only for the heading, so the heading must lack the tab and
                ' each of the five paragraphs after it must have one.
                If blnTab <> (i > iPara) Then
                    Q2 = False
                End If
            Next
        End If

    End Function

    Private Function CheckQ119() As Boolean
        On Error Resume Next
        '段落を１ページに１つ含んでいる
        Dim oRange As Object
        Dim i As Integer
        Dim iPara As Integer = 1
        ' The search starts at paragraph 25; Q1 is set True only on a match, so when no paragraph
        ' holds the heading, Q1 keeps its previous value and iPara stays 1.
        For i = 25 To MyApp.ActiveDocument.Paragraphs.Count
            oRange = MyApp.ActiveDocument.Paragraphs(i).Range
            With oRange
                If .Find.Execute(FindText:="（６）有害情報", Forward:=True) Then
                    Q1 = True
                    iPara = i
                    ' Chr(12) is Word's manual page break, so the paragraph before the heading must
                    ' end the previous page.
                    If MyApp.ActiveDocument.Paragraphs(iPara - 1).Range.Text.IndexOf(Chr(12)) < 0 Then
                        Q1 = False
                    End If
                    Exit For
                End If
            End With
        Next

        ' The document must still have one section, so a section break in place of the page break
        ' fails.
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

            ' The endnote reference must fall in the paragraph after the heading.
            oRange = MyApp.ActiveDocument.Paragraphs(iPara + 1).Range
            With oRange
                ' Chr(2) is the character Word uses for a footnote or endnote reference mark, so
                ' the mark must sit between 情報モラル and の欠如.
                If .Find.Execute(FindText:="情報モラル" & Chr(2) & "の欠如", Forward:=True) <> True Then
                    Q2 = False
                End If
            End With
        End If
    End Function

    Private Function CheckQ120() As Boolean
        On Error Resume Next
        Q1 = True

        ' The data source must be the named workbook, and its query must mention 勤続年数.
        If MyApp.ActiveDocument.MailMerge.DataSource.Name.IndexOf("名簿.xlsx") < 0 Then
            Q1 = False
        End If

        If MyApp.ActiveDocument.MailMerge.DataSource.QueryString.IndexOf("勤続年数") < 0 Then
            Q1 = False
        End If

        ' The first merge field must be a MERGEFIELD naming 氏名, and the paragraph holding it must
        ' also hold 殿.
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
        ' Q2 passes only when every first-part test passed as well.
        If Q1 = False Then
            Q2 = False
        End If

        ' A value of 0 means field codes are hidden, so merged data is shown in place of the
        ' codes.
        If MyApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes <> 0 Then
            Q2 = False
        End If

    End Function
End Module
