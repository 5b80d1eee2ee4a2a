Imports Microsoft.Office.Interop.Word

Partial Module Answer2

    '04
    Private Function CheckQ204() As Boolean

        On Error Resume Next

        Q1 = True
        With MyApp
            ' The comparison ignores case, and the expected folder is a subfolder under the path
            ' from GetFolderPath(5).
            If .Options.DefaultFilePath(WdDefaultFilePath.wdAutoRecoverPath).ToUpper() <> GetFolderPath(5).ToUpper() & "\MOS2010作業用" Then Q1 = False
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
        Dim Text1 As String = "お茶"
        Dim Text2 As String = "日本茶"
        Dim CountOfReplace As Integer = 0
        Dim ReplacedAreaStart As Integer
        Dim UnitIndex As Integer
        Dim ReplacedAreaStart2 As Integer


        With MyApp.ActiveDocument.Content
            ' A successful Find.Execute moves this range onto the match, and SetRange then moves
            ' it to the rest of the document, so each pass finds the next occurrence.
            While .Find.Execute(Text2, , , , , , True) = True
                ' Any italic occurrence fails the check at once.
                If .Font.Italic <> 0 Then
                    Q2 = False
                    Exit While
                Else
                    ' A match at the same start as the last one ends the loop, so it cannot spin
                    ' on one match.
                    If ReplacedAreaStart = .Start Then
                        Exit While

                    Else
                        CountOfReplace += 1
                        ReplacedAreaStart = .Start
                        .SetRange(.End, MyApp.ActiveDocument.Content.End)
                    End If
                End If
            End While
            ' There must be exactly 2 non-italic occurrences.
            If CountOfReplace <> 2 Then Q2 = False
        End With

        ' The second search runs only if the first one passed.
        If Q2 = True Then
            UnitIndex = 0
            With MyApp.ActiveDocument.Content
                While .Find.Execute(Text1, , , , , , True) = True
                    ' Every occurrence must be fully italic (-1).
                    If .Font.Italic <> -1 Then Q2 = False
                    If ReplacedAreaStart2 = .Start Then
                        Exit While
                    End If
                    UnitIndex += 1
                    ReplacedAreaStart2 = .Start
                    ' The next search starts 2 characters past the end of each match.
                    .SetRange(.End + 2, MyApp.ActiveDocument.Content.End)
                End While
                ' There must be exactly 12 occurrences.
                If UnitIndex <> 12 Then Q2 = False
            End With
        End If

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
        Dim hder_footr As Microsoft.Office.Interop.Word.HeaderFooter
        Dim hder As Microsoft.Office.Interop.Word.HeaderFooter
        Dim page_setup As Microsoft.Office.Interop.Word.PageSetup

        With MyApp.ActiveDocument

            ' Only the first section's primary header is checked.
            hder = .Sections.Item(1).Headers(WdHeaderFooterIndex.wdHeaderFooterPrimary)
            hder_footr = .Sections.Item(1).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary)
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


End Module
