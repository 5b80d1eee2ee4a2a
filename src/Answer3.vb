Partial Module Answer3
    ''' <summary>
    ''' Runs one of twenty question checks chosen by index and returns whatever that check returns.
    ''' QuestionIndex is passed ByVal, so the increment below changes only the local copy and leaves
    ''' the caller's variable alone. For example, passing 4 makes it 5 and runs CheckQ305.
    ''' </summary>
    Public Function CheckQ3(ByVal QuestionIndex As Short) As Boolean
        ' The caller passes a zero-based index, so 0 runs CheckQ301 and 19 runs CheckQ320. Any
        ' other value matches no case and leaves CheckQ3 at its default of False.
        QuestionIndex = QuestionIndex + 1
        ' Each case only delegates. Adding a question needs both a new Case and a new CheckQ3nn
        ' function; until then its index matches nothing and the result stays False.
        Select Case QuestionIndex
            Case 1
                CheckQ3 = CheckQ301()
            Case 2
                CheckQ3 = CheckQ302()
            Case 3
                CheckQ3 = CheckQ303()
            Case 4
                CheckQ3 = CheckQ304()
            Case 5
                CheckQ3 = CheckQ305()
            Case 6
                CheckQ3 = CheckQ306()
            Case 7
                CheckQ3 = CheckQ307()
            Case 8
                CheckQ3 = CheckQ308()
            Case 9
                CheckQ3 = CheckQ309()
            Case 10
                CheckQ3 = CheckQ310()
            Case 11
                CheckQ3 = CheckQ311()
            Case 12
                CheckQ3 = CheckQ312()
            Case 13
                CheckQ3 = CheckQ313()
            Case 14
                CheckQ3 = CheckQ314()
            Case 15
                CheckQ3 = CheckQ315()
            Case 16
                CheckQ3 = CheckQ316()
            Case 17
                CheckQ3 = CheckQ317()
            Case 18
                CheckQ3 = CheckQ318()
            Case 19
                CheckQ3 = CheckQ319()
            Case 20
                CheckQ3 = CheckQ320()
        End Select
    End Function

    ''' <summary>
    ''' Verifies that the character format of the phrase in paragraph 4 also appears on two later
    ''' headings. It then checks the title property and the first-page setting that inserting a
    ''' cover page leaves behind. Each group sets Q1 or Q2 to True first, and the tests after that
    ''' can only clear it.
    ''' </summary>
    Private Function CheckQ301() As Boolean
        Dim rSrc As Microsoft.Office.Interop.Word.Range
        Dim rDst As Microsoft.Office.Interop.Word.Range
        Dim sTmp As String
        ' From here on, a failing Word call is skipped and execution goes on with the next
        ' statement, so a missing paragraph or property does not abort the check.
        On Error Resume Next
        '【ポイント】1. 4行目「疲れ目とは？」の文字書式を2つの見出しにコピーする
        Q1 = True
        ' When Find.Execute on a Range succeeds, it moves that Range onto the match. Afterwards
        ' rSrc covers just the searched words, and the font reads below describe them rather than
        ' the whole paragraph. On a failed search rSrc keeps the full paragraph 4 range.
        rSrc = MyApp.ActiveDocument.Paragraphs.Item(4).Range
        If Not rSrc.Find.Execute("疲れ目とは？", , , , , , True) Then Q1 = False
        For Each sTmp In New String() {"対処方法は？", "疲れ目を予防するには？"}
            ' 4行目より後ろを検索する。見つからなければ範囲は残りの文書全体のまま
            rDst = Nothing
            ' Each pass builds a new range from the end of paragraph 4 to the end of the document.
            ' The source phrase can never match, and each heading is searched from the same
            ' starting point. Because rDst was set to Nothing just before, a failure here makes
            ' the font reads fail too, so they cannot reuse the previous heading's range.
            rDst = MyApp.ActiveDocument.Range(MyApp.ActiveDocument.Paragraphs.Item(4).Range.End, MyApp.ActiveDocument.Content.End)
            If Not rDst.Find.Execute(sTmp, , , , , , True) Then Q1 = False
            'コピー元と同じ文字書式か
            If rDst.Font.Name <> rSrc.Font.Name Then Q1 = False
            ' When a range mixes formats, Word reports an undefined value for that property, such
            ' as an empty name or wdUndefined for size and the on/off attributes. Each heading
            ' therefore needs one uniform format equal to the source to pass these comparisons.
            If rDst.Font.NameFarEast <> rSrc.Font.NameFarEast Then Q1 = False
            If rDst.Font.Size <> rSrc.Font.Size Then Q1 = False
            If rDst.Font.Bold <> rSrc.Font.Bold Then Q1 = False
            If rDst.Font.Italic <> rSrc.Font.Italic Then Q1 = False
            If rDst.Font.Underline <> rSrc.Font.Underline Then Q1 = False
            If rDst.Font.Color <> rSrc.Font.Color Then Q1 = False
        Next

        '【ポイント】2. 組み込みの表紙「グリッド」を挿入し、タイトルを入力する
        Q2 = True
        ' 表紙のタイトルは文書プロパティのタイトルに連結されている
        If MyApp.ActiveDocument.BuiltInDocumentProperties("Title").Value <> "健康アドバイス" Then Q2 = False
        ' 表紙を挿入すると先頭ページのみ別指定になる
        If MyApp.ActiveDocument.Sections.Item(1).PageSetup.DifferentFirstPageHeaderFooter <> True Then Q2 = False
    End Function

    ''' <summary>
    ''' Checks an AutoCorrect entry and the option that applies entries while typing. It then checks
    ''' that double line spacing sits on the 第1回 and 第2回 paragraphs, but not on the paragraph just
    ''' before the first or just after the second.
    ''' </summary>
    Private Function CheckQ302() As Boolean
        Dim iTmp As Integer, jTmp As Integer
        On Error Resume Next
        '【ポイント】1. オートコレクトに「TGP」→「東方グリーンパーク」を登録する
        Q1 = True
        ' Entries.Item looks the entry up by its name, so the comparison is against the
        ' replacement text stored for TGP.
        If MyApp.AutoCorrect.Entries.Item("TGP").Value <> "東方グリーンパーク" Then Q1 = False
        '入力中に自動修正する
        If MyApp.AutoCorrect.ReplaceText <> True Then Q1 = False

        '【ポイント】2. 「第1回」と「第2回」の段落の行間を2.0行にする
        Q2 = False
        ' If 第1回 is never found, the loop leaves iTmp at Paragraphs.Count + 1 and Q2 stays False.
        For iTmp = 1 To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Find.Execute("第1回", , , , , , True) Then
                Q2 = True
                Exit For
            End If
        Next
        ' The second search starts at the 第1回 paragraph, so 第2回 is taken only at or after it.
        ' Example: with 第1回 in paragraph 6 and 第2回 in paragraph 7, paragraphs 6 and 7 must be
        ' double spaced and paragraphs 5 and 8 must not be.
        For jTmp = iTmp To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs.Item(jTmp).Range.Find.Execute("第2回", , , , , , True) Then Exit For
        Next
        ' The spacing rule is compared, not a point height, so only the double-spacing rule
        ' passes.
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp).LineSpacingRule <> Microsoft.Office.Interop.Word.WdLineSpacing.wdLineSpaceDouble Then Q2 = False
        If MyApp.ActiveDocument.Paragraphs.Item(jTmp).LineSpacingRule <> Microsoft.Office.Interop.Word.WdLineSpacing.wdLineSpaceDouble Then Q2 = False
        ' 前後の段落はそのまま
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 1).LineSpacingRule = Microsoft.Office.Interop.Word.WdLineSpacing.wdLineSpaceDouble Then Q2 = False
        If MyApp.ActiveDocument.Paragraphs.Item(jTmp + 1).LineSpacingRule = Microsoft.Office.Interop.Word.WdLineSpacing.wdLineSpaceDouble Then Q2 = False
    End Function

    ''' <summary>
    ''' Checks that the active document came from a template other than Normal and carries the
    ''' title. It then checks that the document was saved in the Documents folder under the expected
    ''' name with only a write password. Finally it proves that password by closing and reopening
    ''' the file.
    ''' </summary>
    Private Function CheckQ303() As Boolean
        Dim sFile As String
        On Error Resume Next
        '【ポイント】1. テンプレート「ニュースレター（エグゼクティブ）」から新規作成し、タイトルを入力する
        Q1 = True
        ' 白紙の文書（Normal）ではない
        If MyApp.ActiveDocument.AttachedTemplate.Name.ToUpper() = "NORMAL.DOTM" Then Q1 = False
        ' タイトル欄（文書プロパティのタイトル）か本文に「自治会ニュース」
        If MyApp.ActiveDocument.BuiltInDocumentProperties("Title").Value <> "自治会ニュース" Then
            ' The body is searched only when the Title property differs, so the title may sit
            ' either in the property or in the text.
            If Not MyApp.ActiveDocument.Content.Find.Execute("自治会ニュース", , , , , , True) Then Q1 = False
        End If

        '【ポイント】2. 書き込みパスワード「news」を設定し、ドキュメントに「自治会」で保存する
        Q2 = True
        ' The expected file is 自治会.docx in the folder returned by GetFolderPath for
        ' CSIDL_MYDOCUMENTS.
        sFile = GetFolderPath(CSIDL_MYDOCUMENTS) & "\自治会.docx"
        ' Name holds only the file name, so this test confirms the open document carries the saved
        ' name. FileExist then confirms the file is on disk at the full path.
        If MyApp.ActiveDocument.Name <> "自治会.docx" Then Q2 = False
        If FileExist(sFile) = False Then Q2 = False
        ' 書き込みパスワードだけ（読み取りパスワードはなし）
        If MyApp.ActiveDocument.WriteReserved <> True Then Q2 = False
        If MyApp.ActiveDocument.HasPassword <> False Then Q2 = False
        ' The close and reopen run only when every earlier Q2 test passed, because they replace
        ' the active document.
        If Q2 Then
            ' パスワード「news」で書き込み可能に開けるか
            MyApp.ActiveDocument.Close(False)
            ' Error handling switches from resume-next to a jump. An Open that fails, for example
            ' with a rejected password, lands at L0.
            On Error GoTo L0
            ' WritePasswordDocument passes news as the write password. If the open succeeds, Q2
            ' stays True and the reopened file becomes the active document.
            MyApp.Documents.Open(sFile, WritePasswordDocument:="news")
        End If
        ' Leaving here stops the success path from running the L0 handler.
        Exit Function
L0:
        ' Reached only through an error raised after the jump handler was set.
        Q2 = False
    End Function

    ''' <summary>
    ''' Checks for a single table of contents at paragraph 3, under a 目次 heading, with levels 1 to 3
    ''' and dot leaders. It then checks that 引越し手続きチェックリスト in the body uses Heading 1 and appears in
    ''' the refreshed contents.
    ''' </summary>
    Private Function CheckQ304() As Boolean
        Dim iTmp As Integer, sTmp As String
        On Error Resume Next
        '【ポイント】1. 1ページ2行目に「自動作成の目次1」を挿入する
        Q1 = True
        With MyApp.ActiveDocument
            ' If there is no table of contents, or more than one, the detailed checks are skipped;
            ' exactly one is required.
            If .TablesOfContents.Count <> 1 Then
                Q1 = False
            Else
                ' 2行目が見出し「目次」、3行目から目次
                If .Paragraphs.Item(2).Range.Text.IndexOf("目次") <> 0 Then Q1 = False
                ' Start positions are character offsets, so the table of contents must begin
                ' exactly where paragraph 3 begins.
                If .TablesOfContents.Item(1).Range.Start <> .Paragraphs.Item(3).Range.Start Then Q1 = False
                ' 自動作成の目次1: 見出し1～3、リーダーは点線
                If .TablesOfContents.Item(1).UpperHeadingLevel <> 1 Then Q1 = False
                If .TablesOfContents.Item(1).LowerHeadingLevel <> 3 Then Q1 = False
                If .TablesOfContents.Item(1).TabLeader <> Microsoft.Office.Interop.Word.WdTabLeader.wdTabLeaderDots Then Q1 = False
            End If

            '【ポイント】2. 「引越し手続きチェックリスト」を見出し 1 にし、目次をすべて更新する
            Q2 = False
            ' The same text is reused in the table-of-contents test below, where it is followed by
            ' a tab.
            sTmp = "引越し手続きチェックリスト"
            ' 目次より後ろの本文から探す
            For iTmp = 1 To .Paragraphs.Count
                ' Paragraphs that start inside the table of contents are skipped, because an
                ' updated table of contents also contains the heading text.
                If .Paragraphs.Item(iTmp).Range.Start >= .TablesOfContents.Item(1).Range.End Then
                    If .Paragraphs.Item(iTmp).Range.Find.Execute(sTmp, , , , , , True) Then
                        Q2 = True
                        Exit For
                    End If
                End If
            Next
            ' If the heading was not found, iTmp is Paragraphs.Count + 1 and Q2 is already False.
            If .Paragraphs.Item(iTmp).Style.NameLocal <> "見出し 1" Then Q2 = False
            ' 更新された目次に項目がある
            If .TablesOfContents.Count <> 1 Then
                Q2 = False
            ' A table-of-contents entry is the heading text followed by a tab and the page number.
            ' Searching for the text plus vbTab therefore matches only a real entry for this
            ' heading; IndexOf below 0 means no such entry.
            ElseIf .TablesOfContents.Item(1).Range.Text.IndexOf(sTmp & vbTab) < 0 Then
                Q2 = False
            End If
        End With
    End Function

    ''' <summary>
    ''' Checks a label mail merge that uses 会員名簿.xlsx: four merge fields in order, the 様 line and
    ''' the blank line above it, and the label page size. With field codes hidden, it then checks
    ''' that the postal code and address lines appear above the line containing 北河.
    ''' </summary>
    Private Function CheckQ305() As Boolean
        Dim iTmp As Integer
        ' Errors from Word calls do not stop grading here. Execution moves on to the next
        ' statement.
        On Error Resume Next
        Q1 = True
        'アクティブ文書に差し込み印刷文書を設定しているか (0.25)
        If MyApp.ActiveDocument.MailMerge.DataSource.Name.IndexOf("会員名簿.xlsx") < 0 Then Q1 = False
        'データセットに会員名簿を設定しているか (0.25)
        If MyApp.ActiveDocument.MailMerge.DataSource.QueryString.IndexOf("Sheet1$") < 0 Then Q1 = False
        'アクティブ文書にアドレス帳とのリンクフィールド郵便番号、住所1、住所2、氏名を設定しているか (0.25)
        If MyApp.ActiveDocument.MailMerge.Fields.Count <> 4 Then
            ' Exactly four merge fields are required before each one is matched by position. Any
            ' other count skips every field and paragraph check in this branch.
            Q1 = False
        Else
            If MyApp.ActiveDocument.MailMerge.Fields.Item(1).Code.Text.IndexOf("MERGEFIELD") < 0 Then Q1 = False
            If MyApp.ActiveDocument.MailMerge.Fields.Item(1).Code.Text.IndexOf("郵便番号") < 0 Then Q1 = False
            If MyApp.ActiveDocument.MailMerge.Fields.Item(2).Code.Text.IndexOf("住所1") < 0 Then Q1 = False
            If MyApp.ActiveDocument.MailMerge.Fields.Item(3).Code.Text.IndexOf("住所2") < 0 Then Q1 = False
            If MyApp.ActiveDocument.MailMerge.Fields.Item(4).Code.Text.IndexOf("氏名") < 0 Then Q1 = False

            'フィールドコードに氏名（様）が含まれている段落を取得する (0.25)
            For iTmp = MyApp.ActiveDocument.Paragraphs.Count To 1 Step -1
                ' The search runs from the end of the document. It takes the last paragraph with 様
                ' after its first character. If no paragraph matches, the loop ends with iTmp at
                ' 0.
                If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Text.IndexOf("様") > 0 Then Exit For
            Next
            '	MERGEFIELD 氏名  \* MERGEFORMAT  様の前の空白 (0.5)
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Text.IndexOf(" 様") < 0 And MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Text.IndexOf("　様") < 0 Then Q1 = False
            '氏名の改行を確認する (0.25)
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 1).Range.Text <> vbCr Then Q1 = False

            'フィールドコード表示時に郵便番号、住所1、住所2が先頭が改行の段落で挿入されているか (0.5)
            If MyApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes <> 0 Then
                ' When field codes are shown, the postal code must be three paragraphs above the
                ' name line. 住所1 and 住所2 must share the paragraph two above it.
                If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 3).Range.Text.IndexOf("郵便番号") < 0 Then Q1 = False
                ' Example: with the 様 line at paragraph 10, paragraph 9 must be an empty
                ' paragraph, paragraph 7 must hold the postal code field, and paragraph 8 must
                ' hold both address fields.
                If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 2).Range.Text.IndexOf("住所1") < 0 Then Q1 = False
                If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 2).Range.Text.IndexOf("住所2") < 0 Then Q1 = False
            End If
        End If

        'アクティブ文書に宛名ラベルA-type A4縦型用のパラメータを設定し、宛名ラベルにしているか (0.5)
        If MyApp.ActiveDocument.Sections(1).PageSetup.PaperSize <> Microsoft.Office.Interop.Word.WdPaperSize.wdPaperCustom Then Q1 = False
        ' Word measures page size in points, at 28.35 pt per cm. 255.15 pt is 9.0 cm high and
        ' 524.45 pt is 18.5 cm wide.
        If Not ValueCheckWithError(MyApp.ActiveDocument.Sections(1).PageSetup.PageHeight, 255.15, 10) Then Q1 = False
        If Not ValueCheckWithError(MyApp.ActiveDocument.Sections(1).PageSetup.PageWidth, 524.45, 10) Then Q1 = False

        ' Q2 judges the merged output, so field codes must be hidden for the document text to show
        ' the merged values.
        Q2 = True
        'フィールドコードの表示を解除しているか (1.0)
        If MyApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes <> 0 Then Q2 = False
        '【ポイント】2. 1. の然るべき場所(1行目右寄せ)に差し込み印刷の結果、7行が作成されているか (2.5) 
        'フィールドコードに「北河」が含まれている段落を取得する (0.5)
        For iTmp = MyApp.ActiveDocument.Paragraphs.Count To 1 Step -1
            ' Unlike the 様 search, a match at position 0 counts here. The last paragraph
            ' containing 北河 is the one used.
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Text.IndexOf("北河") >= 0 Then Exit For
        Next
        ' If 北河 is not found, iTmp ends at 0. A match in paragraph 1 also has no address lines
        ' above it. Either case fails Q2, and the offset checks below are skipped.
        If iTmp <= 1 Then Q2 = False
        ' Example: 北河 found in paragraph 12 means paragraph 9 must hold 272-0816 and paragraph 10
        ' the full street address.
        If Q2 Then
            '	郵便番号：272-0816 (0.5)
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 3).Range.Text.IndexOf("272-0816") < 0 Then Q2 = False
            '	2行目:千葉県市川市本北方2-1-X-305 (0.5)
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 2).Range.Text.IndexOf("千葉県市川市本北方2-1-X-305") < 0 Then Q2 = False
        End If
    End Function

    ''' <summary>
    ''' Compares the paragraph format of two headings with paragraph 1. It then searches the primary
    ''' header of section 1 for a WordArt shape reading 回覧 filled with theme colour Accent 5.
    ''' </summary>
    Private Function CheckQ306() As Boolean
        Dim iTmp As Integer, jTmp As Integer, sTmp As String
        Dim oSrc As Microsoft.Office.Interop.Word.Paragraph
        On Error Resume Next
        '【ポイント】1. 1行目の段落書式を「◆お問い合わせ先」と「◆周辺地図」にコピーする
        Q1 = True
        ' oSrc refers to the paragraph object, so each comparison reads paragraph 1's current
        ' format.
        oSrc = MyApp.ActiveDocument.Paragraphs.Item(1)
        For Each sTmp In New String() {"◆お問い合わせ先", "◆周辺地図"}
            ' Reset for each heading, so a failed search for the second heading cannot reuse the
            ' first heading's paragraph number.
            iTmp = 0
            ' The search starts at paragraph 2, so the source paragraph never matches itself.
            ' IndexOf = 0 requires the paragraph text to begin with the heading.
            For jTmp = 2 To MyApp.ActiveDocument.Paragraphs.Count
                If MyApp.ActiveDocument.Paragraphs.Item(jTmp).Range.Text.IndexOf(sTmp) = 0 Then
                    iTmp = jTmp
                    Exit For
                End If
            Next
            If iTmp = 0 Then Q1 = False
            'コピー元（1行目）と同じ段落書式か
            With MyApp.ActiveDocument.Paragraphs.Item(iTmp)
                ' The comparison covers style, alignment, indents, spacing and background shading;
                ' fonts are not compared here.
                If .Style.NameLocal <> oSrc.Style.NameLocal Then Q1 = False
                If .Alignment <> oSrc.Alignment Then Q1 = False
                If .LeftIndent <> oSrc.LeftIndent Then Q1 = False
                If .RightIndent <> oSrc.RightIndent Then Q1 = False
                If .FirstLineIndent <> oSrc.FirstLineIndent Then Q1 = False
                If .SpaceBefore <> oSrc.SpaceBefore Then Q1 = False
                If .SpaceAfter <> oSrc.SpaceAfter Then Q1 = False
                If .Shading.BackgroundPatternColor <> oSrc.Shading.BackgroundPatternColor Then Q1 = False
            End With
        Next

        '【ポイント】2. 透かし「回覧」をテーマの色「アクセント5」で挿入する
        Q2 = False
        ' Watermarks inserted through Word are shapes in a header, so the primary header of
        ' section 1 is searched rather than the body.
        With MyApp.ActiveDocument.Sections.Item(1).Headers.Item(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary)
            ' 透かしはヘッダーのワードアート
            For iTmp = 1 To .Shapes.Count
                ' Cleared before each read. A shape without a text effect raises an error and the
                ' assignment is skipped, so sTmp must not keep the previous shape's text.
                sTmp = ""
                sTmp = .Shapes.Item(iTmp).TextEffect.Text
                If sTmp = "回覧" Then
                    Q2 = True
                    Exit For
                End If
            Next
            ' After the loop iTmp points at the matched shape. Without a match it is Shapes.Count
            ' + 1 and Q2 is already False.
            If .Shapes.Item(iTmp).Type <> Microsoft.Office.Core.MsoShapeType.msoTextEffect Then Q2 = False
            ' The fill must use the theme colour slot itself; a plain RGB colour that looks the
            ' same does not give this ObjectThemeColor.
            If .Shapes.Item(iTmp).Fill.ForeColor.ObjectThemeColor <> Microsoft.Office.Interop.Word.WdThemeColorIndex.wdThemeColorAccent5 Then Q2 = False
        End With
    End Function

    ''' <summary>
    ''' Checks the size of the first shape in the document. It then checks that the last table is a
    ''' seven-column calendar at 100 percent width with only empty paragraphs after it.
    ''' </summary>
    Private Function CheckQ307() As Boolean
        On Error Resume Next
        '【ポイント】1. 図形のサイズを幅61mm、高さ32mmにする
        Q1 = True
        With MyApp.ActiveDocument.Shapes.Item(1)
            ' 61mm = 172.9pt、32mm = 90.7pt
            If Not ValueCheckWithError(.Width, 172.9, 1) Then Q1 = False
            If Not ValueCheckWithError(.Height, 90.7, 1) Then Q1 = False
        End With

        '【ポイント】2. 文末にクイック表「カレンダー1」を挿入し、ウィンドウサイズに合わせる
        Q2 = True
        With MyApp.ActiveDocument
            ' With no table, Q2 is already False before the table checks below are attempted.
            If .Tables.Count < 1 Then Q2 = False
            ' The inner With uses the outer With's Tables, so .Tables.Count selects the last table
            ' in the document.
            With .Tables.Item(.Tables.Count)
                ' カレンダーは7列（曜日）
                If .Columns.Count <> 7 Then Q2 = False
                ' ウィンドウサイズに合わせる: 幅は100%
                If .PreferredWidthType <> Microsoft.Office.Interop.Word.WdPreferredWidthType.wdPreferredWidthPercent Then Q2 = False
                ' 100 is read as a percentage only because the type check above requires
                ' wdPreferredWidthPercent.
                If .PreferredWidth <> 100 Then Q2 = False
                ' 文末: 表の後ろには空の段落しかない
                If Replace(MyApp.ActiveDocument.Range(.Range.End, MyApp.ActiveDocument.Content.End).Text, vbCr, "") <> "" Then Q2 = False
            End With
        End With
    End Function

    ''' <summary>
    ''' Checks that the primary footer of section 1 holds a single PAGE field in dash style. It then
    ''' checks that a PDF named 株主総会 exists in the Documents folder.
    ''' </summary>
    Private Function CheckQ308() As Boolean
        On Error Resume Next
        '【ポイント】1. ページの下部に「番号のみ」のページ番号を挿入し、書式を「-1-」にする
        Q1 = True
        With MyApp.ActiveDocument.Sections.Item(1).Footers.Item(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary)
            ' 番号のみ: フッターのフィールドはページ番号の1つだけ
            If .Range.Fields.Count <> 1 Then
                Q1 = False
            ElseIf .Range.Fields.Item(1).Type <> Microsoft.Office.Interop.Word.WdFieldType.wdFieldPage Then
                Q1 = False
            End If
            ' wdPageNumberStyleNumberInDash shows page 1 as -1-.
            If .PageNumbers.NumberStyle <> Microsoft.Office.Interop.Word.WdPageNumberStyle.wdPageNumberStyleNumberInDash Then Q1 = False
        End With

        '【ポイント】2. ドキュメントに「株主総会」をPDF形式で保存する
        Q2 = True
        ' Only the file's presence is checked; its content is not opened.
        If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\株主総会.pdf") = False Then Q2 = False
    End Function

    ''' <summary>
    ''' Checks paragraph spacing, in line units, around the ＊お問い合わせ＊ heading and its neighbours. It
    ''' then checks that the text from paragraph 8 on contains children, contains no childoren, and
    ''' has no spelling errors.
    ''' </summary>
    Private Function CheckQ309() As Boolean
        Dim iTmp As Integer, sTmp As String
        On Error Resume Next

        ' Q1 starts False and becomes True only when the heading is found. All the spacing checks
        ' below can only clear it.
        Q1 = False
        sTmp = "＊お問い合わせ＊"
        '「＊お問い合わせ＊」が含まれている段落を取得する (0.25)
        For iTmp = 1 To MyApp.ActiveDocument.Paragraphs.Count
            ' The seventh positional argument of Find.Execute is Forward. Each call searches a
            ' fresh Range of the paragraph, so the paragraph itself is not redefined by the match.
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Find.Execute(sTmp, , , , , , True) Then
                Q1 = True
                Exit For
            End If
        Next
        '	「＊お問い合わせ＊」の段落がほかの段落から前後空白1行にする (1.0)
        '	「＊お問い合わせ＊」の段落の前に空白1行 (0.25)
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp).LineUnitBefore <> 0.5 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp).LineUnitAfter <> 0 Then Q1 = False
        '	「＊お問い合わせ＊」の段落の後ろに空白1行 (0.25)
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp + 2).LineUnitBefore <> 0.5 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp + 2).LineUnitAfter <> 0 Then Q1 = False
        '	_プレース代 プレース日 などとタブで配置する箇条書きの場所の後ろには空白行はいっていない (0.5)
        '	fiete1行目である段落_プレース代 プレース日 の後ろの段落には空白1行が入っているか (0.25)
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 1).LineUnitBefore <> 0 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 1).LineUnitAfter <> 0 Then Q1 = False
        '	2より下の箇条書きの段落の後ろに空白1行が入っていない (0.5)
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp + 1).LineUnitBefore <> 0 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp + 1).LineUnitAfter <> 0 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp + 3).LineUnitBefore <> 0 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp + 3).LineUnitAfter <> 0 Then Q1 = False
        '【ポイント】「親ガイド」が含まれる宣誓文の中で、”誤った日本語”を修正する. (2.5) 
        Q2 = False
        '「children」が含まれている段落を取得する (0.5)
        sTmp = "children"
        ' The search skips the first seven paragraphs.
        For iTmp = 8 To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Find.Execute(sTmp, , , , , , True) Then
                Q2 = True
                Exit For
            End If
        Next
        '「childoren」が含まれていないことを確認する (0.5)
        sTmp = "childoren"
        ' This runs after the children search, so it can only clear Q2. A remaining misspelling
        ' fails the answer even when the corrected word is present.
        For iTmp = 8 To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Find.Execute(sTmp, , , , , , True) Then
                Q2 = False
                Exit For
            End If
        Next
        'スペルチェック、文章校正の結果、間違えがない（0.5）
        If MyApp.ActiveDocument.SpellingErrors.Count > 0 Then Q2 = False
    End Function

    ''' <summary>
    ''' Checks the column and cell layout of the last table and the table-gridlines view. For Q2 it
    ''' requires style-only formatting restriction to be on and ProtectionType to be wdNoProtection,
    ''' and that a call to Unprotect raises no error.
    ''' </summary>
    Private Function CheckQ310() As Boolean
        On Error Resume Next
        '【ポイント】1. ラベルサイズのパラメーターを設定する (1.0)
        Q1 = True
        'ラベルサイズのパラメーターを設定するには文書を表の表示に切り替え
        With MyApp.ActiveDocument.Tables.Item(MyApp.ActiveDocument.Tables.Count)
            '住所の段数（2）の表を作成する (1.0)
            '  1列目  「郵便番号」、「住所1」、「住所2」が行ごとに含まれるセルの集団
            If 2 <> .Columns.Item(1).Cells.Count Then
                ' The ElseIf chain stops at the first mismatch. Column 1 needs 2 cells and columns
                ' 2 to 6 need 11 each, and column 1's cells must lie in rows 1 and 2.
                Q1 = False
            '  ２から６列め；	「住所」の段数(11)と同じ個数の、行ごとに空のセルの集団
            ElseIf 11 <> .Columns.Item(2).Cells.Count Then
                Q1 = False
            ElseIf 11 <> .Columns.Item(3).Cells.Count Then
                Q1 = False
            ElseIf 11 <> .Columns.Item(4).Cells.Count Then
                Q1 = False
            ElseIf 11 <> .Columns.Item(5).Cells.Count Then
                Q1 = False
            ElseIf 11 <> .Columns.Item(6).Cells.Count Then
                Q1 = False
            ' 「郵便番号」、「住所1」の行ごとに２段数を区分して表示する (2.0)C4
            ElseIf 1 <> .Columns.Item(1).Cells.Item(1).RowIndex Then
                Q1 = False
            ElseIf 2 <> .Columns.Item(1).Cells.Item(2).RowIndex Then
                Q1 = False
            End If
        End With
        ' 枠線を表示する (1.0)
        If MyApp.ActiveWindow.View.TableGridlines <> True Then Q1 = False

        '【ポイント】2. ラベルサイズのパラメーターの変更を保護する (1.0) 
        Q2 = True
        ' 書式を保護する (0.5)
        If Not MyApp.ActiveDocument.EnforceStyle Then Q2 = False
        'パスワードを要求する (0.5)
        If MyApp.ActiveDocument.ProtectionType <> Microsoft.Office.Interop.Word.WdProtectionType.wdNoProtection Then Q2 = False
        'パスワードで文書を再保護できるか
        On Error GoTo L0
        ' No password is passed. Any error raised by Unprotect jumps to L0.
        MyApp.ActiveDocument.Unprotect()
        ' Returning here keeps the success path from falling into L0.
        Exit Function
L0:
        ' Reached only when Unprotect raised an error.
        Q2 = False
    End Function

    ''' <summary>
    ''' Walks every occurrence of 地震の揺れ and requires each one to carry the under-dot emphasis mark.
    ''' It then checks how the first shape is positioned horizontally.
    ''' </summary>
    Private Function CheckQ311() As Boolean
        Dim rTmp As Microsoft.Office.Interop.Word.Range
        Dim iCount As Integer, iLast As Integer
        On Error Resume Next
        '【ポイント】1. 「地震の揺れ」をすべて傍点（ピリオド）にする
        Q1 = True
        iCount = 0
        ' Starting at -1 lets a match at offset 0 count as progress on the first pass.
        iLast = -1
        rTmp = MyApp.ActiveDocument.Content
        ' 見つかった位置から文末までを次の検索範囲にして、すべての「地震の揺れ」を調べる
        While rTmp.Find.Execute(FindText:="地震の揺れ", Forward:=True) = True
            ' The loop stops if Find reports a match at or before the previous one, so it cannot
            ' repeat forever. Example: matches at 120 and then 340 both pass, and a second report
            ' of 120 ends the loop.
            If rTmp.Start <= iLast Then Exit While
            iLast = rTmp.Start
            iCount = iCount + 1
            If rTmp.Font.EmphasisMark <> Microsoft.Office.Interop.Word.WdEmphasisMark.wdEmphasisMarkUnderSolidCircle Then Q1 = False
            ' Restarting from the end of the match keeps the same occurrence from being found
            ' again.
            rTmp = MyApp.ActiveDocument.Range(Start:=rTmp.End, End:=MyApp.ActiveDocument.Content.End)
        End While
        ' Finding no occurrence fails Q1, because the loop alone would leave it True.
        If iCount = 0 Then Q1 = False

        '【ポイント】2. 1ページ目のクリップアートを余白基準で右揃えにする
        Q2 = True
        With MyApp.ActiveDocument.Shapes.Item(1)
            If .RelativeHorizontalPosition <> Microsoft.Office.Interop.Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionMargin Then Q2 = False
            ' For an aligned shape, Word reports Left as the wdShapeRight constant rather than a
            ' distance in points, so this compares the alignment setting.
            If .Left <> Microsoft.Office.Interop.Word.WdShapePosition.wdShapeRight Then Q2 = False
        End With
    End Function

    ''' <summary>
    ''' Checks picture bullets on three paragraphs that begin with the given names, and none on the
    ''' paragraph above the first of them. It then scans the loaded Building Blocks.dotx for a text
    ''' box entry named 問い合わせ.
    ''' </summary>
    Private Function CheckQ312() As Boolean
        Dim iTmp As Integer, jTmp As Integer, iFirst As Integer
        Dim sTmp As String, sName As String, iType As Integer
        On Error Resume Next
        '【ポイント】1. 3つの段落に画像の行頭文字を設定する
        Q1 = True
        iFirst = 0
        For Each sTmp In New String() {"ペットケア", "クリニック", "フィットネスジム＆ゴルフレンジ"}
            iTmp = 0
            For jTmp = 1 To MyApp.ActiveDocument.Paragraphs.Count
                If MyApp.ActiveDocument.Paragraphs.Item(jTmp).Range.Text.IndexOf(sTmp) = 0 Then
                    iTmp = jTmp
                    Exit For
                End If
            Next
            If iTmp = 0 Then Q1 = False
            ' iFirst keeps the first nonzero paragraph number found, the ペットケア paragraph when it
            ' exists, for the check on the paragraph before it.
            If iFirst = 0 Then iFirst = iTmp
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.ListFormat.ListType <> Microsoft.Office.Interop.Word.WdListType.wdListPictureBullet Then Q1 = False
        Next
        ' 「ペットケア」の前の段落には設定しない
        If MyApp.ActiveDocument.Paragraphs.Item(iFirst - 1).Range.ListFormat.ListType = Microsoft.Office.Interop.Word.WdListType.wdListPictureBullet Then Q1 = False

        '【ポイント】2. 最下部のテキストボックスを「問い合わせ」でテキストボックスギャラリー（Building Blocks）に登録する
        Q2 = False
        ' Loading the building block templates makes Building Blocks.dotx appear in Templates, so
        ' its entries can be read.
        MyApp.Templates.LoadBuildingBlocks()
        For iTmp = 1 To MyApp.Templates.Count
            ' Reset before each read, so a template whose Name cannot be read does not inherit the
            ' previous template's name.
            sName = ""
            sName = MyApp.Templates.Item(iTmp).Name
            If sName = "Building Blocks.dotx" Then
                With MyApp.Templates.Item(iTmp).BuildingBlockEntries
                    For jTmp = 1 To .Count
                        sName = ""
                        iType = 0
                        sName = .Item(jTmp).Name
                        ' Type.Index is compared with wdTypeTextBox, so an entry with the same
                        ' name in another gallery does not count.
                        iType = .Item(jTmp).Type.Index
                        ' Q2 can only turn True here, so one matching entry is enough.
                        If sName = "問い合わせ" And iType = Microsoft.Office.Interop.Word.WdBuildingBlockTypes.wdTypeTextBox Then Q2 = True
                    Next
                End With
            End If
        Next
    End Function

    ''' <summary>
    ''' Checks that the span from ■秋まき植物 to ＊材料費 lies in two-column sections with a line between the
    ''' columns, and that the paragraphs around it stay single-column. It then reads the theme
    ''' colour and font scheme names from the document's XML.
    ''' </summary>
    Private Function CheckQ313() As Boolean
        Dim iTmp As Integer, jTmp As Integer
        Dim sTmp As String
        On Error Resume Next
        '【ポイント】1. 「■秋まき植物…」から「＊材料費…」までを2段組み、境界線ありにする
        Q1 = False
        For iTmp = 1 To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Find.Execute("■秋まき植物", , , , , , True) Then
                Q1 = True
                Exit For
            End If
        Next
        ' The end search starts at the start paragraph, so ＊材料費 must come at or after ■秋まき植物.
        For jTmp = iTmp To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs.Item(jTmp).Range.Find.Execute("＊材料費", , , , , , True) Then Exit For
        Next
        ' Columns on only part of a document need section breaks, so a single-section document
        ' cannot pass.
        If MyApp.ActiveDocument.Sections.Count < 2 Then Q1 = False
        ' A range's PageSetup reflects the section that contains it, so both the first and last
        ' paragraphs must sit in two-column sections.
        With MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.PageSetup.TextColumns
            If .Count <> 2 Then Q1 = False
            If .LineBetween <> True Then Q1 = False
        End With
        With MyApp.ActiveDocument.Paragraphs.Item(jTmp).Range.PageSetup.TextColumns
            If .Count <> 2 Then Q1 = False
            If .LineBetween <> True Then Q1 = False
        End With
        ' 前の段落は1段のまま
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 1).Range.PageSetup.TextColumns.Count <> 1 Then Q1 = False
        ' 後ろの段落（セクション区切りだけの段落は飛ばす）も1段のまま
        jTmp = jTmp + 1
        ' Chr(12) is the character Word uses for a page or section break.
        If MyApp.ActiveDocument.Paragraphs.Item(jTmp).Range.Text = Chr(12) Then jTmp = jTmp + 1
        ' This bound check lets the two-column span end at the last paragraph without a test on a
        ' paragraph after it.
        If jTmp <= MyApp.ActiveDocument.Paragraphs.Count Then
            If MyApp.ActiveDocument.Paragraphs.Item(jTmp).Range.PageSetup.TextColumns.Count <> 1 Then Q1 = False
        End If

        '【ポイント】2. テーマの色「ウェーブ」、テーマのフォント「アース」にする
        Q2 = True
        sTmp = ""
        ' WordOpenXML returns the whole document package as one XML string. That includes the
        ' theme part, where the colour and font scheme names are stored as attributes.
        sTmp = MyApp.ActiveDocument.WordOpenXML
        If sTmp.IndexOf("<a:clrScheme name=""ウェーブ""") < 0 Then Q2 = False
        If sTmp.IndexOf("<a:fontScheme name=""アース""") < 0 Then Q2 = False
    End Function

    ''' <summary>
    ''' Checks for outline view and a paragraph count of 5 to 7. It then switches to Normal view and
    ''' checks that 引越しのヒント is an outline level 1 paragraph.
    ''' </summary>
    Private Function CheckQ314() As Boolean
        On Error Resume Next
        '文書をアウトライン表示で見えるようにする (0.5)
        Q2 = True
        If MyApp.ActiveWindow.View.Type <> Microsoft.Office.Interop.Word.WdViewType.wdOutlineView Then Q2 = False
        ' Between 5 and 7 paragraphs, inclusive, are accepted.
        If MyApp.ActiveDocument.Paragraphs.Count > 7 Or MyApp.ActiveDocument.Paragraphs.Count < 5 Then Q2 = False
        Q1 = True
        '【ポイント】1. 編集を容易にする (1.0) 
        '見出し1が含まれている段落までのスクロールする (0.5)
        If MyApp.ActiveWindow.View.Type <> Microsoft.Office.Interop.Word.WdViewType.wdOutlineView Then Q1 = False
        Dim iTmp As Int32, sTmp As String
        sTmp = "引越しのヒント"
        ' This changes the user's view, so every view-type check must stay above this line.
        MyApp.ActiveWindow.View.Type = Microsoft.Office.Interop.Word.WdViewType.wdNormalView
        For iTmp = 1 To MyApp.ActiveDocument.Paragraphs.Count
            ' If the text is absent, iTmp ends at Paragraphs.Count + 1.
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Find.Execute(sTmp, , , , , , True) Then Exit For
        Next
        'ナビゲーションウィンドウに見出し1が設定されているか (0.5)
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp).OutlineLevel <> Microsoft.Office.Interop.Word.WdOutlineLevel.wdOutlineLevel1 Then Q1 = False
    End Function

    ''' <summary>
    ''' Finds the text box containing お申し込み・お問い合わせは and checks its 3-D camera preset. It then looks
    ''' for an open ツアー詳細.docx from the Documents folder and for synchronised side-by-side
    ''' scrolling.
    ''' </summary>
    Private Function CheckQ315() As Boolean
        Dim iTmp As Integer, sTmp As String, sPath As String
        On Error Resume Next
        '【ポイント】1. 「お申し込み・お問い合わせは」のテキストボックスに3-D回転「不等角投影1（右）」を適用する
        Q1 = False
        For iTmp = 1 To MyApp.ActiveDocument.Shapes.Count
            ' Cleared for each shape. Reading TextFrame text fails on a shape without text, which
            ' would otherwise leave the previous shape's text in sTmp.
            sTmp = ""
            sTmp = MyApp.ActiveDocument.Shapes.Item(iTmp).TextFrame.TextRange.Text
            ' InStr is 1-based, so a result above 0 means the text occurs anywhere in the shape.
            If InStr(sTmp, "お申し込み・お問い合わせは") > 0 Then
                Q1 = True
                Exit For
            End If
        Next
        If MyApp.ActiveDocument.Shapes.Item(iTmp).ThreeD.PresetCamera <> Microsoft.Office.Core.MsoPresetCamera.msoCameraIsometricOffAxis1Right Then Q1 = False

        '【ポイント】2. ドキュメントの「ツアー詳細」を開き、並べて比較する
        Q2 = False
        For iTmp = 1 To MyApp.Documents.Count
            sTmp = ""
            sPath = ""
            sTmp = MyApp.Documents.Item(iTmp).Name
            sPath = MyApp.Documents.Item(iTmp).Path
            ' CompareMethod.Text makes the folder comparison ignore case. Q2 turns True for any
            ' open document matching both name and folder.
            If sTmp = "ツアー詳細.docx" And StrComp(sPath, GetFolderPath(CSIDL_MYDOCUMENTS), CompareMethod.Text) = 0 Then Q2 = True
        Next
        ' 並べて比較すると同時スクロールになる
        If MyApp.Windows.SyncScrollingSideBySide <> True Then Q2 = False
    End Function

    ''' <summary>
    ''' Looks for a text box anchored in paragraph 1. It then checks that the document was saved in
    ''' the Documents folder as お手入れ方法.doc in Word 97-2003 format.
    ''' </summary>
    Private Function CheckQ316() As Boolean
        Dim iTmp As Integer, iType As Integer, iStart As Integer
        Dim sFile As String
        On Error Resume Next
        '【ポイント】1. 文頭に文書パーツ「パースペクティブ－抜粋」（テキストボックス）を挿入する
        Q1 = False
        For iTmp = 1 To MyApp.ActiveDocument.Shapes.Count
            iType = 0
            ' A failed anchor read leaves -1, which fails the >= 0 test, and iType 0 matches no
            ' shape type. Values from the previous shape are therefore never reused.
            iStart = -1
            iType = MyApp.ActiveDocument.Shapes.Item(iTmp).Type
            iStart = MyApp.ActiveDocument.Shapes.Item(iTmp).Anchor.Start
            ' 1段落目に固定されたテキストボックス
            If iType = Microsoft.Office.Core.MsoShapeType.msoTextBox And iStart >= 0 And iStart < MyApp.ActiveDocument.Paragraphs.Item(1).Range.End Then Q1 = True
        Next

        '【ポイント】2. ドキュメントに「お手入れ方法」をWord97-2003文書形式で保存する
        Q2 = True
        sFile = GetFolderPath(CSIDL_MYDOCUMENTS) & "\お手入れ方法.doc"
        If MyApp.ActiveDocument.Name <> "お手入れ方法.doc" Then Q2 = False
        ' wdFormatDocument is the Word 97-2003 binary format, checked alongside the .doc name and
        ' the file on disk.
        If MyApp.ActiveDocument.SaveFormat <> Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatDocument Then Q2 = False
        If FileExist(sFile) = False Then Q2 = False
    End Function

    ''' <summary>
    ''' Checks heading-row repetition on the first three rows of the first table and its total row
    ''' count. It then checks the Content status document property.
    ''' </summary>
    Private Function CheckQ317() As Boolean
        On Error Resume Next
        Q1 = True
        '１.隣座席に早引越しのヒントの細かい情報が入った(2.5)
        '	隣座席に早引越しの手順表の書式を繰り返し行に指定する (1.0)
        '	隣座席に早引越しの手順表に行が追加されている (0.5)
        '	隣座席に早引越しのヒントの先頭段落スタイルが「CAP：罫線なし」に設定されている (1.0)
        With MyApp.ActiveDocument.Tables(1)
            ' Only the first row may repeat as a header row. Rows 2 and 3 must not.
            If .Rows.Item(1).HeadingFormat <> True Then Q1 = False
            If .Rows.Item(2).HeadingFormat <> False Then Q1 = False
            If .Rows.Item(3).HeadingFormat <> False Then Q1 = False
            ' The table must have exactly 36 rows.
            If .Rows.Count <> 36 Then Q1 = False
            '	隣座席に早引越しのヒントのステータスを「最終版」に設定する (0.5)
        End With

        '２.History(2.5)
        Q2 = True
        'ガイドに最終版のステータスを設定する (0.5)
        If MyApp.ActiveDocument.BuiltInDocumentProperties("Content status").Value <> "最終版" Then Q2 = False
    End Function

    ''' <summary>
    ''' Looks for a hyperlink to the bookmark ハーブティーの表 whose text is ハーブティー and which starts inside
    ''' paragraph 2. It then checks uppercase-letter footnote numbering and that the selection lies
    ''' in the footnotes.
    ''' </summary>
    Private Function CheckQ318() As Boolean
        Dim iTmp As Integer, iStart As Integer, iP2Start As Integer, iP2End As Integer
        Dim sSub As String, sText As String
        On Error Resume Next
        '【ポイント】1. 2行目「ハーブティー」にブックマーク「ハーブティーの表」へのハイパーリンクを設定する
        Q1 = False
        iP2Start = -1
        iP2End = -1
        ' If paragraph 2 cannot be read, the -1 defaults remain, and no hyperlink start can be
        ' both at least -1 and below -1.
        iP2Start = MyApp.ActiveDocument.Paragraphs.Item(2).Range.Start
        iP2End = MyApp.ActiveDocument.Paragraphs.Item(2).Range.End
        For iTmp = 1 To MyApp.ActiveDocument.Hyperlinks.Count
            sSub = ""
            sText = ""
            iStart = -1
            ' For an internal link, SubAddress holds the bookmark name the link points to.
            sSub = MyApp.ActiveDocument.Hyperlinks.Item(iTmp).SubAddress
            sText = MyApp.ActiveDocument.Hyperlinks.Item(iTmp).Range.Text
            iStart = MyApp.ActiveDocument.Hyperlinks.Item(iTmp).Range.Start
            ' All three conditions must hold for the same link. One such link is enough for Q1.
            If sSub = "ハーブティーの表" And sText = "ハーブティー" And iStart >= iP2Start And iStart < iP2End Then Q1 = True
        Next

        '【ポイント】2. 脚注を表示し、脚注の番号書式を「A,B,C,…」にする
        Q2 = True
        If MyApp.ActiveDocument.Footnotes.NumberStyle <> Microsoft.Office.Interop.Word.WdNoteNumberStyle.wdNoteNumberStyleUppercaseLetter Then Q2 = False
        ' 脚注の箇所を表示: 選択範囲が脚注の中にある
        If MyApp.ActiveWindow.Selection.StoryType <> Microsoft.Office.Interop.Word.WdStoryType.wdFootnotesStory Then Q2 = False
    End Function

    ''' <summary>
    ''' Checks the first-line indents of paragraphs 19 to 21. It then checks that section 2 is a
    ''' landscape Letter page with 10 mm top and bottom margins, that 以上 and ■PLAZA西河 fall on
    ''' portrait and landscape pages, and that the first pane shows two pages.
    ''' </summary>
    Private Function CheckQ319() As Boolean
        On Error Resume Next
        '２段設定はコンテンツとしてはいっていない　（0.25）
        Q1 = True
        ' Paragraph 20 must have a one-character hanging indent. Paragraphs 19 and 21 must have no
        ' first-line indent.
        If MyApp.ActiveDocument.Paragraphs(20).CharacterUnitFirstLineIndent <> -1 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(19).CharacterUnitFirstLineIndent <> 0 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(21).CharacterUnitFirstLineIndent <> 0 Then Q1 = False

        '※ガイド１ページ目は全ての記載内容が端的にまとめられており、現状一番読み手にとって必要な情報だと判断する
        '２ページ目の 「以上」から後を連続した用紙で印刷されるようにする。24.75 の並びにする。2 段組にする(0.5)
        '２ページ目の向きは横、用紙はレター（0.5）
        '２ページ目の上下の余白は10mm（0.5）
        Q2 = True
        ' Section 2 is checked for paper size, orientation and top and bottom margins, in that
        ' order. The first mismatch stops the chain.
        If MyApp.ActiveDocument.Sections.Count <> 2 Then
            Q2 = False
        ElseIf MyApp.ActiveDocument.Sections(2).PageSetup.PaperSize <> Microsoft.Office.Interop.Word.WdPaperSize.wdPaperLetter Then
            Q2 = False
        ElseIf MyApp.ActiveDocument.Sections(2).PageSetup.Orientation <> Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape Then
            ' The 28.35 pt target in the two margin tests below equals 10 mm, at 28.35 pt per cm.
            Q2 = False
        ElseIf Not ValueCheckWithError(MyApp.ActiveDocument.Sections(2).PageSetup.TopMargin, 28.35, 2) Then
            Q2 = False
        ElseIf Not ValueCheckWithError(MyApp.ActiveDocument.Sections(2).PageSetup.BottomMargin, 28.35, 2) Then
            Q2 = False
        End If

        Dim sFirstPageEnd As String = "以上"
        Dim sSecondPageHeading As String = "■PLAZA西河"
        Dim iFirstPage As Integer = 0
        Dim iSecondPage As Integer = 0

        '２ページ目のページの向きが「横」である 0.5
        For iTmp As Int32 = 20 To MyApp.ActiveDocument.Paragraphs.Count
            ' A failed first search leaves the range whole, so the ElseIf search covers the same
            ' paragraph. Each pass reads a fresh paragraph range.
            With MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range
                ' iFirstPage keeps the last 以上 paragraph found before the first ■PLAZA西河
                ' paragraph. The loop stops at that heading.
                If .Find.Execute(findText:=sFirstPageEnd, Forward:=True) Then
                    iFirstPage = iTmp
                ElseIf .Find.Execute(findText:=sSecondPageHeading, Forward:=True) Then
                    iSecondPage = iTmp
                    Exit For
                End If
            End With
        Next
        ' 以上 must lie on a portrait page, and the ■PLAZA西河 heading on a landscape page.
        If MyApp.ActiveDocument.Paragraphs(iFirstPage).Range.PageSetup.Orientation <> Microsoft.Office.Interop.Word.WdOrientation.wdOrientPortrait Then Q2 = False

        ' A range's PageSetup reports the orientation of its section, so these two tests check
        ' which section each paragraph fell into.
        If MyApp.ActiveDocument.Paragraphs(iSecondPage).Range.PageSetup.Orientation <> Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape Then Q2 = False
        '	印刷プレビューを見ると、２ページが横並び (0.5)
        If MyApp.ActiveWindow.Panes(1).Pages.Count <> 2 Then Q2 = False
    End Function
    ''' <summary>
    ''' Finds a picture whose alternative text contains いちご. It checks square wrapping, an oval
    ''' shape with soft edges, and an anchor in paragraph 1, then requires a single comment with the
    ''' exact new text.
    ''' </summary>
    Private Function CheckQ320() As Boolean
        Dim iTmp As Integer, iType As Integer, sTmp As String
        On Error Resume Next
        '【ポイント】1. 1行目の左側に画像「いちご」を挿入し、四角の折り返しと図のスタイル「楕円、ぼかし」を適用する
        Q1 = False
        For iTmp = 1 To MyApp.ActiveDocument.Shapes.Count
            sTmp = ""
            iType = 0
            sTmp = MyApp.ActiveDocument.Shapes.Item(iTmp).AlternativeText
            iType = MyApp.ActiveDocument.Shapes.Item(iTmp).Type
            ' The picture is identified only by its alternative text, so a picture with another
            ' description is not matched.
            If iType = Microsoft.Office.Core.MsoShapeType.msoPicture And InStr(sTmp, "いちご") > 0 Then
                Q1 = True
                Exit For
            End If
        Next
        ' Without a match, iTmp is Shapes.Count + 1 and Q1 is already False.
        With MyApp.ActiveDocument.Shapes.Item(iTmp)
            If .WrapFormat.Type <> Microsoft.Office.Interop.Word.WdWrapType.wdWrapSquare Then Q1 = False
            ' 楕円、ぼかし: 楕円の図形で、ぼかしがある
            If .AutoShapeType <> Microsoft.Office.Core.MsoAutoShapeType.msoShapeOval Then Q1 = False
            ' Any soft-edge radius above zero counts; its size is not checked.
            If .SoftEdge.Radius <= 0 Then Q1 = False
            ' 1行目（1段落目）に固定されている
            If .Anchor.Start >= MyApp.ActiveDocument.Paragraphs.Item(1).Range.End Then Q1 = False
        End With

        '【ポイント】2. コメントを「写真画像を入れました」に修正する
        Q2 = True
        ' The comment text must equal the phrase exactly, so any extra characters fail Q2.
        If MyApp.ActiveDocument.Comments.Count <> 1 Then
            Q2 = False
        ElseIf MyApp.ActiveDocument.Comments.Item(1).Range.Text <> "写真画像を入れました" Then
            Q2 = False
        End If
    End Function
End Module
