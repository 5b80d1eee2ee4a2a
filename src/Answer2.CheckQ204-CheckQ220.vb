Imports Microsoft.Office.Interop.Word

Partial Module Answer2

    '04
    Private Function CheckQ204() As Boolean

        On Error Resume Next

        Q1 = True
        With MyApp
            ' The comparison ignores case, and the expected folder is a subfolder under the path
            ' from GetFolderPath(CSIDL_MYDOCUMENTS).
            If .Options.DefaultFilePath(WdDefaultFilePath.wdAutoRecoverPath).ToUpper() <> GetFolderPath(CSIDL_MYDOCUMENTS).ToUpper() & "\MOS2010作業用" Then Q1 = False
        End With

    End Function

    '05
    Private Function CheckQ205() As Boolean

        On Error Resume Next

        Q1 = True
        With MyApp
            ' Table 2 is inspected only when there are exactly 3 tables.
            If .ActiveDocument.Tables.Count <> 3 Then
                Q1 = False
            Else

                With .ActiveDocument.Tables.Item(2)
                    If .Columns.Count <> 2 Then Q1 = False
                    If .Rows.Count <> 4 Then Q1 = False
                    ' Word column widths are in points, so each column must be 141.75 pt wide, ±2
                    ' pt.
                    If ValueCheckWithError(.Columns.Item(1).Width, 141.75, 2.0) = False Then Q1 = False
                    If ValueCheckWithError(.Columns.Item(2).Width, 141.75, 2.0) = False Then Q1 = False
                End With

                Dim TextToFind As String = "座礼の種類"
                Dim ParaIndex As Integer
                ' The search starts at paragraph 23; the paragraph right after the heading must
                ' lie in a table.
                For ParaIndex = 23 To .ActiveDocument.Paragraphs.Count
                    With .ActiveDocument.Paragraphs.Item(ParaIndex).Range.Find
                        If .Execute(TextToFind, , , , , , True) = True Then Exit For
                    End With
                Next ParaIndex

                If .ActiveDocument.Paragraphs.Item(ParaIndex + 1).Range.Tables.Count <> 1 Then Q1 = False

            End If
        End With

        Q2 = True
        Dim ReplaceText As String = "お茶"
        Dim FindText As String = "日本茶"
        Dim FindTextCount As Integer = 0
        Dim FindTextStart As Integer
        Dim ReplaceTextCount As Integer
        Dim ReplaceTextStart As Integer


        With MyApp.ActiveDocument.Content
            ' A successful Find.Execute moves this range onto the match, and SetRange then moves
            ' it to the rest of the document, so each pass finds the next occurrence.
            While .Find.Execute(FindText, , , , , , True) = True
                ' Any italic occurrence fails the check at once.
                If .Font.Italic <> 0 Then
                    Q2 = False
                    Exit While
                Else
                    ' A match at the same start as the last one ends the loop, so it cannot spin
                    ' on one match.
                    If FindTextStart = .Start Then
                        Exit While

                    Else
                        FindTextCount += 1
                        FindTextStart = .Start
                        .SetRange(.End, MyApp.ActiveDocument.Content.End)
                    End If
                End If
            End While
            ' There must be exactly 2 non-italic occurrences.
            If FindTextCount <> 2 Then Q2 = False
        End With

        ' The second search runs only if the first one passed.
        If Q2 = True Then
            ReplaceTextCount = 0
            With MyApp.ActiveDocument.Content
                While .Find.Execute(ReplaceText, , , , , , True) = True
                    ' Every occurrence must be fully italic (-1).
                    If .Font.Italic <> -1 Then Q2 = False
                    If ReplaceTextStart = .Start Then
                        Exit While
                    End If
                    ReplaceTextCount += 1
                    ReplaceTextStart = .Start
                    ' The next search starts 2 characters past the end of each match.
                    .SetRange(.End + 2, MyApp.ActiveDocument.Content.End)
                End While
                ' There must be exactly 12 occurrences.
                If ReplaceTextCount <> 12 Then Q2 = False
            End With
        End If

    End Function

    '06
    Private Function CheckQ206() As Boolean

        On Error Resume Next

        Q1 = True
        Dim i As Integer
        Dim LinkIndex As Integer = 0
        Dim TextToFind As String = "Webページはここをクリック"
        With MyApp.ActiveDocument
            ' One hyperlink covers just the phrase (a paragraph mark taken along is ignored).
            For i = 1 To .Hyperlinks.Count
                If .Hyperlinks.Item(i).Range.Text.Replace(vbCr, "") <> TextToFind Then Continue For
                LinkIndex = i
                Exit For
            Next i
            If LinkIndex = 0 Then Q1 = False
            ' Word stores a typed address as http://www.milk-pan-xxx.com/, so only the host is sought.
            If .Hyperlinks.Item(LinkIndex).Address.IndexOf("www.milk-pan-xxx.com") < 0 Then Q1 = False
        End With

        Q2 = True
        Dim Side As Integer
        With MyApp.ActiveDocument
            ' Every section carries the box: all four sides drawn 1.5 pt wide, measured from the text.
            For i = 1 To .Sections.Count
                With .Sections.Item(i).Borders
                    If .DistanceFrom <> WdBorderDistanceFrom.wdBorderDistanceFromText Then Q2 = False
                    ' wdBorderRight (-4) to wdBorderTop (-1) are the four sides of the page.
                    For Side = WdBorderType.wdBorderRight To WdBorderType.wdBorderTop
                        If .Item(Side).LineStyle = WdLineStyle.wdLineStyleNone Then Q2 = False
                        If .Item(Side).LineWidth <> WdLineWidth.wdLineWidth150pt Then Q2 = False
                    Next Side
                End With
            Next i
        End With

    End Function

    '07
    Private Function CheckQ207() As Boolean

        On Error Resume Next

        Q3 = True
        Dim i As Integer
        With MyApp.ActiveDocument
            ' Field codes must be off, so paragraph 2 shows merged data rather than field codes.
            If .MailMerge.ViewMailMergeFieldCodes <> 0 Then
                Q3 = False
            Else
                With .MailMerge.DataSource
                    .ActiveRecord = WdMailMergeActiveRecord.wdFirstRecord
                    ' Records 1, 2 and 7 are checked; stepping stops at the first record that
                    ' fails.
                    For i = 1 To 8
                        If i = 1 And MyApp.ActiveDocument.Paragraphs.Item(2).Range.Text.IndexOf("user-a") < 0 Then
                            Q3 = False
                        ElseIf i = 2 And MyApp.ActiveDocument.Paragraphs.Item(2).Range.Text.IndexOf("user-b") < 0 Then
                            Q3 = False
                        ElseIf i = 7 And MyApp.ActiveDocument.Paragraphs.Item(2).Range.Text.IndexOf("user-g") < 0 Then
                            Q3 = False
                        End If
                        If Q3 = True Then
                            .ActiveRecord = WdMailMergeActiveRecord.wdNextRecord
                        Else
                            Exit For
                        End If
                    Next i
                End With
            End If

            ' The Mail Merge pane must still be open.
            If MyApp.CommandBars.Item("Mail Merge Panes").Visible = False Then Q3 = False

            Q1 = True
            If .MailMerge.DataSource.Name.IndexOf("登録顧客.accdb") < 0 Then Q1 = False
            If .MailMerge.MainDocumentType <> WdMailMergeMainDocType.wdEMail Then Q1 = False

            Q2 = True
            ' There must be exactly one merge field, and it must refer to the address column.
            If .MailMerge.Fields.Count <> 1 Then Q2 = False
            If .MailMerge.Fields.Item(1).Code.Text.IndexOf("MERGEFIELD") < 0 Then Q2 = False
            If .MailMerge.Fields.Item(1).Code.Text.IndexOf("メールアドレス") < 0 Then Q2 = False
            ' Paragraph 2 passes if it shows either an address or the field name.
            If .Paragraphs.Item(2).Range.Text.IndexOf("@") < 0 And .Paragraphs.Item(2).Range.Text.IndexOf("メールアドレス") < 0 Then Q2 = False
            ' Paragraph 2 must not contain either of these characters.
            If .Paragraphs.Item(2).Range.Text.IndexOf("お") >= 0 Then Q2 = False
            If .Paragraphs.Item(2).Range.Text.IndexOf("子") >= 0 Then Q2 = False
            If .Paragraphs.Item(1).Range.Text.IndexOf("モリミリア株式会社") < 0 Then Q2 = False
            If .Paragraphs.Item(4).Range.Text.IndexOf("ニュースレターのご登録に関するご案内") < 0 Then Q2 = False

        End With

    End Function

    '08
    Private Function CheckQ208() As Boolean

        On Error Resume Next

        ' Both tasks are about the newsletter made from the template; the document opened for the
        ' question is not it, so it is sought by name.
        Dim i As Integer
        Dim NewsDoc As Document = Nothing
        For i = 1 To MyApp.Documents.Count
            If MyApp.Documents.Item(i).Name.IndexOf("ニュースレター.") = 0 Then NewsDoc = MyApp.Documents.Item(i)
        Next i

        Q1 = True
        If NewsDoc Is Nothing Then Q1 = False
        With NewsDoc
            ' Saved under that name in the Documents folder.
            If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & .Name) = False Then Q1 = False
            ' Made from a template: the attached template is not Normal.
            If .AttachedTemplate.Name.ToUpper().IndexOf("NORMAL.") = 0 Then Q1 = False
            ' The title typed into the template.
            If .Content.Find.Execute("モリミリア・ニュース", , , , , , True) = False Then Q1 = False
        End With

        ' The footer task can only be done in the newsletter of task 1.
        Q2 = True
        If NewsDoc Is Nothing Then Q2 = False
        With NewsDoc
            ' Every section: footer 15 mm (42.52 pt) from the bottom edge, ±1 pt.
            For i = 1 To .Sections.Count
                If ValueCheckWithError(.Sections.Item(i).PageSetup.FooterDistance, 42.52, 1.0) = False Then Q2 = False
            Next i
        End With

    End Function

    '09
    Private Function CheckQ209() As Boolean

        On Error Resume Next

        Q1 = False
        Dim ParaIndex As Integer

        Dim TextToFind As String = "ビジネスマナー基礎編"

        With MyApp.ActiveDocument
            For ParaIndex = 1 To .Paragraphs.Count
                With .Paragraphs.Item(ParaIndex).Range.Find
                    If .Execute(TextToFind, , , , , , True) = True Then
                        Q1 = True
                        Exit For
                    End If
                End With
            Next ParaIndex

            ' The title must have a visible gradient text fill in theme Accent 1 and a double
            ' underline.
            If .Paragraphs.Item(ParaIndex).Range.Font.Fill.Visible <> True Then Q1 = False
            If .Paragraphs.Item(ParaIndex).Range.Font.Fill.Type <> Microsoft.Office.Core.MsoFillType.msoFillGradient Then Q1 = False
            If .Paragraphs.Item(ParaIndex).Range.Font.Fill.ForeColor.RGB <> 16372670 Then Q1 = False
            If .Paragraphs.Item(ParaIndex).Range.Font.Fill.ForeColor.ObjectThemeColor <> WdThemeColorIndex.wdThemeColorAccent1 Then Q1 = False
            If .Paragraphs.Item(ParaIndex).Range.Font.Underline <> WdUnderline.wdUnderlineDouble Then Q1 = False
        End With

        Q2 = True
        Dim hder As Microsoft.Office.Interop.Word.HeaderFooter
        Dim page_setup As Microsoft.Office.Interop.Word.PageSetup

        With MyApp.ActiveDocument

            ' Only the first section's primary header is checked.
            hder = .Sections.Item(1).Headers(WdHeaderFooterIndex.wdHeaderFooterPrimary)
            page_setup = .Sections.Item(1).PageSetup

            ''確認見出し・フッターはあるか
            If hder.Exists = False Then
                Q2 = False
            Else
                '図形がそのページに無いか
                If hder.Shapes.Count <> 0 Then Q2 = False
                'ページ設定が、[異なる機種を別指定のチェックボックス]を確認
                If page_setup.OddAndEvenPagesHeaderFooter <> True Then Q2 = False
                '範囲が見出しかを確認
                If hder.Range.StoryType <> WdStoryType.wdPrimaryHeaderStory Then Q2 = False
                'ヘッダーにタイトルが入っているか
                If hder.Range.Text.IndexOf("ビジネスマナー") <> 0 Then Q2 = False
                ' The header text must start with the title (index 0) and contain the date
                ' placeholder.
                If hder.Range.Text.IndexOf("[日付を選択]") < 0 Then Q2 = False
            End If
            ' リボンが閉じられているか確認
            If MyApp.CommandBars.Item("Header and Footer").Visible = True Then Q2 = False
        End With


    End Function

    '10
    Private Function CheckQ210() As Boolean

        On Error Resume Next

        Q1 = True
        ' Both the as-you-type and the AutoFormat hyperlink replacement must be off.
        If MyApp.Options.AutoFormatAsYouTypeReplaceHyperlinks = True Then Q1 = False
        If MyApp.Options.AutoFormatReplaceHyperlinks = True Then Q1 = False

        Q2 = True
        With MyApp.ActiveDocument
            If .Comments.Count <> 1 Then
                Q2 = False
            Else
                If .Comments.Item(1).Range.Text <> "検討" Then Q2 = False
                ' The commented text must start with the phrase and be at most 9 characters long;
                ' the phrase itself is 8, so one extra character is allowed.
                If .Comments.Item(1).Scope.Text.IndexOf("ネットでも使える") <> 0 Then Q2 = False
                If .Comments.Item(1).Scope.Text.Length > 9 Then Q2 = False
            End If
        End With

    End Function

    '11
    Private Function CheckQ211() As Boolean

        On Error Resume Next

        Q1 = True
        Dim strOpenXML As String = MyApp.ActiveDocument.WordOpenXML
        ' The theme part names its font scheme; Word writes the name of the set as shown in its
        ' gallery or in English.
        If strOpenXML.IndexOf("<a:fontScheme name=""クラリティ""") < 0 And strOpenXML.IndexOf("<a:fontScheme name=""Clarity""") < 0 Then Q1 = False

        Q2 = True
        Dim i As Integer
        Dim ShCount As Integer = 0
        Dim OtherCount As Integer = 0
        With MyApp.ActiveDocument
            If MyApp.ActiveWindow.View.ShowComments <> True Then Q2 = False
            ' Reviewers are the comment authors: SH's must be shown, every other one hidden.
            For i = 1 To .Comments.Count
                If .Comments.Item(i).Author.IndexOf("佐々木ひなこ") >= 0 Or .Comments.Item(i).Initial = "SH" Then
                    ShCount += 1
                    If MyApp.ActiveWindow.View.Reviewers.Item(.Comments.Item(i).Author).Visible <> True Then Q2 = False
                Else
                    OtherCount += 1
                    If MyApp.ActiveWindow.View.Reviewers.Item(.Comments.Item(i).Author).Visible <> False Then Q2 = False
                End If
            Next i
            If ShCount = 0 Or OtherCount = 0 Then Q2 = False
        End With

    End Function

    '12
    Private Function CheckQ212() As Boolean

        On Error Resume Next

        Q1 = True
        Dim i As Integer
        Dim TocText As String = Nothing
        Dim StyleName As String
        Dim HeadText As String
        Dim Head1Count As Integer = 0
        Dim Head3Count As Integer = 0
        Dim Toc1Count As Integer = 0
        Dim Toc2Count As Integer = 0

        With MyApp.ActiveDocument
            If .TablesOfContents.Count <> 1 Then Q1 = False
            ' The table of contents replaced the placeholder text.
            If .Content.Find.Execute("ここに目次が入る", , , , , , True) = True Then Q1 = False
            If .TablesOfContents.Format <> WdTocFormat.wdTOCClassic Then Q1 = False
            If .TablesOfContents.Item(1).TabLeader <> WdTabLeader.wdTabLeaderDashes Then Q1 = False
            TocText = .TablesOfContents.Item(1).Range.Text
            If TocText Is Nothing Then Q1 = False

            ' Heading 1 and Heading 3 paragraphs are listed (text, tab leader, page number) as
            ' TOC 1 and TOC 2 entries, one each; Heading 2 paragraphs are left out.
            For i = 1 To .Paragraphs.Count
                StyleName = ""
                HeadText = ""
                StyleName = .Paragraphs.Item(i).Style.NameLocal
                HeadText = .Paragraphs.Item(i).Range.Text.Replace(vbCr, "")
                Select Case StyleName
                    Case "見出し 1"
                        Head1Count += 1
                        If TocText.IndexOf(HeadText & vbTab) < 0 Then Q1 = False
                    Case "見出し 3"
                        Head3Count += 1
                        If TocText.IndexOf(HeadText & vbTab) < 0 Then Q1 = False
                    Case "見出し 2"
                        If HeadText <> "" And TocText.IndexOf(HeadText) >= 0 Then Q1 = False
                    Case "目次 1"
                        Toc1Count += 1
                    Case "目次 2"
                        Toc2Count += 1
                    Case "目次 3"
                        Q1 = False
                End Select
            Next i
            If Head1Count = 0 Or Head3Count = 0 Then Q1 = False
            If Toc1Count <> Head1Count Then Q1 = False
            If Toc2Count <> Head3Count Then Q1 = False
        End With

        Q2 = True
        Dim ShapeIndex As Integer = 0
        Dim FontName As String = Nothing
        With MyApp.ActiveDocument.Sections.Item(1).Headers.Item(WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes
            ' A text watermark is a WordArt shape kept with the header.
            For i = 1 To .Count
                If .Item(i).Type <> Microsoft.Office.Core.MsoShapeType.msoTextEffect Then Continue For
                If .Item(i).TextEffect.Text <> "校閲専用" Then Continue For
                ShapeIndex = i
                Exit For
            Next i
            If ShapeIndex = 0 Then Q2 = False
            ' Word names the font ＭＳ Ｐゴシック; width and spaces are ignored.
            FontName = .Item(ShapeIndex).TextEffect.FontName.Replace(" ", "").Replace("　", "")
            If FontName <> "MSPゴシック" And FontName <> "ＭＳＰゴシック" Then Q2 = False
            If .Item(ShapeIndex).TextEffect.FontSize <> 120 Then Q2 = False
        End With

    End Function

    '13
    Private Function CheckQ213() As Boolean

        On Error Resume Next

        Q1 = True
        Dim i As Integer
        Dim Found As Boolean = False
        ' The word is an exception on the Other Corrections tab, which no AutoCorrect rule
        ' changes; the case of the entry is not compared.
        With MyApp.AutoCorrect.OtherCorrectionsExceptions
            For i = 1 To .Count
                If .Item(i).Name.ToLower() <> "morimiria" Then Continue For
                Found = True
            Next i
        End With
        If Found = False Then Q1 = False

        Q2 = True
        Dim ParaIndex As Integer
        With MyApp.ActiveDocument
            ' The last paragraph that holds text; an empty closing paragraph is passed over.
            For ParaIndex = .Paragraphs.Count To 1 Step -1
                If .Paragraphs.Item(ParaIndex).Range.Text <> vbCr Then Exit For
            Next ParaIndex
            ' Exactly 36 pt there, while the paragraph before keeps a rule other than exactly.
            If .Paragraphs.Item(ParaIndex).LineSpacingRule <> WdLineSpacing.wdLineSpaceExactly Then Q2 = False
            If .Paragraphs.Item(ParaIndex).LineSpacing <> 36 Then Q2 = False
            If .Paragraphs.Item(ParaIndex - 1).LineSpacingRule = WdLineSpacing.wdLineSpaceExactly Then Q2 = False
        End With

    End Function

    '14
    Private Function CheckQ214() As Boolean

        On Error Resume Next

        ' The blog post is a new document, so the practice file and the post are told apart by
        ' name.
        Dim i As Integer
        Dim QuestionDoc As Document = MyApp.ActiveDocument
        Dim BlogDoc As Document = Nothing
        For i = 1 To MyApp.Documents.Count
            If MyApp.Documents.Item(i).Name = "w02-14.docx" Then QuestionDoc = MyApp.Documents.Item(i)
            If MyApp.Documents.Item(i).Name.IndexOf("コーラス.") = 0 Then BlogDoc = MyApp.Documents.Item(i)
        Next i

        Q1 = True
        With QuestionDoc
            ' The picture now sits in line with the text in the first paragraph, and no picture
            ' floats any more.
            If .InlineShapes.Count < 1 Then Q1 = False
            If .InlineShapes.Item(1).Type <> WdInlineShapeType.wdInlineShapePicture Then Q1 = False
            If .InlineShapes.Item(1).Range.Start >= .Paragraphs.Item(1).Range.End Then Q1 = False
            For i = 1 To .Shapes.Count
                If .Shapes.Item(i).Type = Microsoft.Office.Core.MsoShapeType.msoPicture Then Q1 = False
            Next i
        End With

        Q2 = True
        Dim LastText As String = ""
        If BlogDoc Is Nothing Then Q2 = False
        With BlogDoc
            ' Saved as コーラス in the Documents folder, still open, and not the practice file
            ' itself.
            If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & .Name) = False Then Q2 = False
            If .FullName = QuestionDoc.FullName Then Q2 = False
            ' Made from the current file: the post carries the practice file's last line of text.
            For i = QuestionDoc.Paragraphs.Count To 1 Step -1
                LastText = QuestionDoc.Paragraphs.Item(i).Range.Text.Replace(vbCr, "")
                If LastText <> "" Then Exit For
            Next i
            If LastText = "" Then Q2 = False
            If .Content.Text.IndexOf(LastText) < 0 Then Q2 = False
        End With

    End Function

    '15
    Private Function CheckQ215() As Boolean

        On Error Resume Next

        Q1 = True
        ' Indents are in character units and compared exactly: 1 character for paragraph 2 only.
        If MyApp.ActiveDocument.Paragraphs.Item(2).CharacterUnitFirstLineIndent <> 1.0 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs.Item(1).CharacterUnitFirstLineIndent <> 0.0 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs.Item(3).CharacterUnitFirstLineIndent <> 0.0 Then Q1 = False

        Q2 = True
        With MyApp.ActiveDocument
            ' The document must allow only comments and have no password.
            If .ProtectionType <> WdProtectionType.wdAllowOnlyComments Then
                Q2 = False
            Else
                If .HasPassword = True Then Q2 = False
            End If
        End With


    End Function

    '16
    Private Function CheckQ216() As Boolean

        On Error Resume Next

        Q1 = True
        Dim i As Integer
        Dim ShapeIndex As Integer = 0
        Dim TextToFind As String = "足に合った靴で"
        Dim ShapeText As String = Nothing
        With MyApp.ActiveDocument
            For i = 1 To .Shapes.Count
                If .Shapes.Item(i).AutoShapeType <> Microsoft.Office.Core.MsoAutoShapeType.msoShapeTear Then Continue For
                ShapeIndex = i
                Exit For
            Next i
            If ShapeIndex = 0 Then Q1 = False
            ' The teardrop holds just the heading text (its paragraph mark may come along), and
            ' the heading stays where it was, since it was copied.
            ShapeText = .Shapes.Item(ShapeIndex).TextFrame.TextRange.Text
            If ShapeText.IndexOf(TextToFind) <> 0 Then Q1 = False
            If ShapeText.Length > TextToFind.Length + 1 Then Q1 = False
            If .Content.Find.Execute(TextToFind, , , , , , True) = False Then Q1 = False
        End With

        Q2 = True
        Dim HeadCount As Integer = 0
        Dim HeadIndex As Integer = 0
        Dim FieldIndex As Integer = 0
        Dim BibCount As Integer = 0
        With MyApp.ActiveDocument
            ' The placeholder text is gone, so the only paragraph opening with 文献目録 is the
            ' heading that the built-in bibliography brings.
            For i = 1 To .Paragraphs.Count
                If .Paragraphs.Item(i).Range.Text.IndexOf("文献目録") <> 0 Then Continue For
                HeadCount += 1
                HeadIndex = i
            Next i
            If HeadCount <> 1 Then Q2 = False
            ' Exactly one BIBLIOGRAPHY field, and it comes after that heading.
            For i = 1 To .Fields.Count
                If .Fields.Item(i).Type <> WdFieldType.wdFieldBibliography Then Continue For
                BibCount += 1
                FieldIndex = i
            Next i
            If BibCount <> 1 Then Q2 = False
            If .Fields.Item(FieldIndex).Result.Start < .Paragraphs.Item(HeadIndex).Range.End Then Q2 = False
        End With

    End Function

    '17
    Private Function CheckQ217() As Boolean

        On Error Resume Next

        Q1 = True
        With MyApp.ActiveDocument.InlineShapes.Item(1)
            ' The first inline picture must link to a location in the document whose name contains
            ' the heading text.
            If .Hyperlink.SubAddress.IndexOf("代表的なハーブティー") < 0 Then Q1 = False
        End With

        Q2 = True
        Dim TextToFind As String = "製法は煎茶と同様"
        Dim ParaIndex As Integer
        With MyApp.ActiveDocument
            ' The search starts at paragraph 30.
            For ParaIndex = 30 To .Paragraphs.Count
                With .Paragraphs.Item(ParaIndex).Range.Find
                    If .Execute(TextToFind, , , , , , True) = True Then Exit For
                End With
            Next ParaIndex
            ' The found paragraph must keep its lines together and have widow control off, with no
            ' page break before and no keep-with-next.
            If .Paragraphs(ParaIndex).KeepTogether <> True Then Q2 = False
            If .Paragraphs(ParaIndex).PageBreakBefore <> False Then Q2 = False
            If .Paragraphs(ParaIndex).FarEastLineBreakControl <> True Then Q2 = False
            If .Paragraphs(ParaIndex).WidowControl <> False Then Q2 = False
            If .Paragraphs(ParaIndex).KeepWithNext <> False Then Q2 = False

            ' Neither neighbouring paragraph may keep its lines together.
            If .Paragraphs(ParaIndex - 1).KeepTogether = True Then Q2 = False
            If .Paragraphs(ParaIndex + 1).KeepTogether = True Then Q2 = False
        End With

    End Function

    '18
    Private Function CheckQ218() As Boolean

        On Error Resume Next

        ' The report made from the template is a new document; it is sought by name.
        Dim i As Integer
        Dim ReportDoc As Document = Nothing
        For i = 1 To MyApp.Documents.Count
            If MyApp.Documents.Item(i).Name.IndexOf("レポート.") = 0 Then ReportDoc = MyApp.Documents.Item(i)
        Next i

        Q1 = True
        If ReportDoc Is Nothing Then Q1 = False
        With ReportDoc
            ' Saved under that name in the Documents folder, made from a template other than
            ' Normal, with the title typed in.
            If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & .Name) = False Then Q1 = False
            If .AttachedTemplate.Name.ToUpper().IndexOf("NORMAL.") = 0 Then Q1 = False
            If .Content.Find.Execute("参考資料", , , , , , True) = False Then Q1 = False
        End With

        ' The practice file's window is split into two panes. Where the split bar sits on screen
        ' is not held in the object model, so the heading it was put above is not checked.
        Q2 = True
        Dim WinIndex As Integer = 0
        For i = 1 To MyApp.Windows.Count
            If MyApp.Windows.Item(i).Document.Name <> "w02-18.docx" Then Continue For
            WinIndex = i
            Exit For
        Next i
        If WinIndex = 0 Then Q2 = False
        If MyApp.Windows.Item(WinIndex).Split <> True Then Q2 = False

    End Function

    '19
    Private Function CheckQ219() As Boolean

        On Error Resume Next

        ' Side by side leaves two windows; the practice file is sought by name.
        Dim i As Integer
        Dim QuestionDoc As Document = MyApp.ActiveDocument
        For i = 1 To MyApp.Documents.Count
            If MyApp.Documents.Item(i).Name = "w02-19.docx" Then QuestionDoc = MyApp.Documents.Item(i)
        Next i

        Q1 = True
        Dim ParaIndex As Integer = 0
        With QuestionDoc
            ' The caption of the first table opens with 表 and names 立礼の種類.
            For i = 1 To .Paragraphs.Count
                If .Paragraphs.Item(i).Range.Text.IndexOf("表") <> 0 Then Continue For
                If .Paragraphs.Item(i).Range.Text.IndexOf("立礼の種類") < 0 Then Continue For
                ParaIndex = i
                Exit For
            Next i
            If ParaIndex = 0 Then Q1 = False
            ' Its first two rows are now plain paragraphs whose columns are split by the
            ' full-width semicolon rather than by tabs.
            For i = ParaIndex + 1 To ParaIndex + 2
                If .Paragraphs.Item(i).Range.Tables.Count <> 0 Then Q1 = False
                If .Paragraphs.Item(i).Range.Text.IndexOf("；") < 0 Then Q1 = False
                If .Paragraphs.Item(i).Range.Text.IndexOf(vbTab) >= 0 Then Q1 = False
            Next i
        End With

        Q2 = True
        Dim Win1 As Window = Nothing
        Dim Win2 As Window = Nothing
        For i = 1 To MyApp.Windows.Count
            If MyApp.Windows.Item(i).Document.FullName = QuestionDoc.FullName Then Win1 = MyApp.Windows.Item(i)
            If MyApp.Windows.Item(i).Document.Name = "w02-19-2.docx" Then Win2 = MyApp.Windows.Item(i)
        Next i
        If Win1 Is Nothing Or Win2 Is Nothing Then Q2 = False
        ' Left and right: both windows restored, level with each other, not overlapping
        ' across (±2 pt).
        If Win1.WindowState <> WdWindowState.wdWindowStateNormal Then Q2 = False
        If Win2.WindowState <> WdWindowState.wdWindowStateNormal Then Q2 = False
        If ValueCheckWithError(Win1.Top, Win2.Top, 2.0) = False Then Q2 = False
        If Win1.Left + Win1.Width > Win2.Left + 2 And Win2.Left + Win2.Width > Win1.Left + 2 Then Q2 = False

    End Function

    '20
    Private Function CheckQ220() As Boolean

        On Error Resume Next

        Q1 = True
        ' Contextual spelling must be off.
        If MyApp.Options.ContextualSpeller <> False Then Q1 = False

        Q2 = True
        Dim i As Integer
        Dim BoxIndex As Integer = 0
        With MyApp.ActiveDocument
            ' The text box at the end of the document is the one anchored furthest down.
            For i = 1 To .Shapes.Count
                If .Shapes.Item(i).Type <> Microsoft.Office.Core.MsoShapeType.msoTextBox Then Continue For
                If BoxIndex > 0 AndAlso .Shapes.Item(i).Anchor.Start < .Shapes.Item(BoxIndex).Anchor.Start Then Continue For
                BoxIndex = i
            Next i
            If BoxIndex = 0 Then Q2 = False
            ' Aqua, Accent 5, lighter 80%: a visible solid fill in theme colour Accent 5 with a
            ' TintAndShade of 0.8 (±0.01).
            With .Shapes.Item(BoxIndex).Fill
                If .Visible <> True Then Q2 = False
                If .Type <> Microsoft.Office.Core.MsoFillType.msoFillSolid Then Q2 = False
                If .ForeColor.ObjectThemeColor <> WdThemeColorIndex.wdThemeColorAccent5 Then Q2 = False
                If ValueCheckWithError(.ForeColor.TintAndShade, 0.8, 0.01) = False Then Q2 = False
            End With
        End With

    End Function


End Module
