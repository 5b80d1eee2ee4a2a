Option Strict Off
Option Explicit On
Imports word = Microsoft.Office.Interop.Word
Partial Module Answer5
	
	'Word2010_Standby_5
	Public Function CheckQ5(ByVal QuestionIndex As Short) As Boolean
		' QuestionIndex arrives zero-based and is shifted to 1 to 20; any other value matches no
		' case and the result stays False.
		QuestionIndex = QuestionIndex + 1

		Select Case QuestionIndex
			' Each branch hands off to one check routine. The routines store their per-part
			' results in the module-level flags Q1 and Q2, plus Q3 for question 10.
			Case 1 : CheckQ5 = CheckQ501()
			Case 2 : CheckQ5 = CheckQ502()
			Case 3 : CheckQ5 = CheckQ503()
			Case 4 : CheckQ5 = CheckQ504()
			Case 5 : CheckQ5 = CheckQ505()
			Case 6 : CheckQ5 = CheckQ506()
			Case 7 : CheckQ5 = CheckQ507()
			Case 8 : CheckQ5 = CheckQ508()
			Case 9 : CheckQ5 = CheckQ509()
			Case 10 : CheckQ5 = CheckQ510()
			Case 11 : CheckQ5 = CheckQ511()
			Case 12 : CheckQ5 = CheckQ512()
			Case 13 : CheckQ5 = CheckQ513()
			Case 14 : CheckQ5 = CheckQ514()
			Case 15 : CheckQ5 = CheckQ515()
			Case 16 : CheckQ5 = CheckQ516()
			Case 17 : CheckQ5 = CheckQ517()
			Case 18 : CheckQ5 = CheckQ518()
			Case 19 : CheckQ5 = CheckQ519()
			Case 20 : CheckQ5 = CheckQ520()
		End Select

	End Function

    'Q01
    Private Function CheckQ501() As Boolean
        ' Resume Next keeps a failing Word call from stopping the routine, so the checks after it
        ' still run.
        On Error Resume Next 'エラーが発生しても処理を継続

        ' Q1 starts True, and each failing condition below clears it. Once cleared, it is never
        ' set back to True here, so one failure fails the part.
        Q1 = True

        Dim rng As word.Range
        ' sName is used twice: once for the name comparison and once to build the full path for
        ' the file-existence check.
        Dim sName As String = "社内報.docx"

        'テンプレート（Normal以外）から作成されていること
        If MyApp.ActiveDocument.AttachedTemplate.Name.ToUpper() = "NORMAL.DOTM" Then Q1 = False

        'タイトルに「社内ニュース4月号」（タイトルのプロパティか本文）
        If MyApp.ActiveDocument.BuiltInDocumentProperties("Title").Value <> "社内ニュース4月号" Then
            ' When the Title property does not match, the whole body is searched instead. The
            ' title part passes if either the property or the body text matches.
            rng = MyApp.ActiveDocument.Content
            ' A successful Execute moves rng onto the match, so rng must be reset to Content
            ' before any further search.
            If rng.Find.Execute(FindText:="社内ニュース4月号", Forward:=True) <> True Then Q1 = False
        End If

        '［ドキュメント］フォルダーに「社内報」で保存されていること
        If MyApp.ActiveDocument.Name <> sName Then Q1 = False
        ' The document's folder is compared case-insensitively with the Documents folder from
        ' GetFolderPath(CSIDL_MYDOCUMENTS).
        If MyApp.ActiveDocument.Path.ToUpper() <> GetFolderPath(CSIDL_MYDOCUMENTS).ToUpper() Then Q1 = False
        ' The file must also exist on disk at that path. An open document with the right name that
        ' was never saved there fails this check.
        If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & sName) = False Then Q1 = False

        '===============================================================
        'テーマの色「メトロ」（アクセント1 = 7FD13B、アクセント2 = EA157A）
        Q2 = True

        ' Both accent colours are compared exactly as Word's integer RGB values, and either
        ' mismatch clears Q2.
        With MyApp.ActiveDocument.DocumentTheme.ThemeColorScheme
            If .Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB <> 3920255 Then Q2 = False
            If .Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB <> 8001002 Then Q2 = False
        End With
    End Function

    'Q02
    Private Function CheckQ502() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        ' Here Q1 starts False and is set True only when both headings are found. The spacing
        ' checks that follow can then only clear it.
        Q1 = False

        Dim i As Integer
        ' iKaiseki and iOkosama hold paragraph indexes, where 0 means the heading was not found.
        Dim iKaiseki As Integer = 0
        Dim iOkosama As Integer = 0
        Dim rngKaiseki As word.Range = Nothing
        Dim rngOkosama As word.Range = Nothing
        Dim rng As word.Range

        '見出し「会席コースのお献立…」を検索
        For i = 1 To MyApp.ActiveDocument.Paragraphs.Count
            ' Each paragraph's range is searched on its own, so a hit places the heading in
            ' paragraph i. The first such paragraph wins.
            rng = MyApp.ActiveDocument.Paragraphs(i).Range
            ' The search text has a full-width space between its two parts, so the heading must
            ' use exactly that spacing to match.
            If rng.Find.Execute(FindText:="会席コースのお献立　お祝い・ご法事・食事会等に", Forward:=True) = True Then
                iKaiseki = i
                ' After a successful Execute, rng covers only the matched text. rngKaiseki
                ' therefore holds the heading text itself, not the whole paragraph.
                rngKaiseki = rng                                            '見つかった文字列
                Exit For
            End If
        Next

        '見出し「お子様膳」を10段落目以降で検索
        For i = 10 To MyApp.ActiveDocument.Paragraphs.Count
            ' Occurrences in paragraphs 1 to 9 are ignored. The first hit from paragraph 10 onward
            ' is taken.
            rng = MyApp.ActiveDocument.Paragraphs(i).Range
            If rng.Find.Execute(FindText:="お子様膳", Forward:=True) = True Then
                iOkosama = i
                rngOkosama = rng
                Exit For
            End If
        Next

        ' Both indexes must be positive. If either heading is missing, Q1 stays False.
        If iKaiseki > 0 And iOkosama > 0 Then Q1 = True

        '「狭く」1pt（-1）、「広く」1pt（+1）
        If ValueCheckWithError(rngKaiseki.Font.Spacing, -1, 0.1) = False Then Q1 = False
        ' The spacing checks read the matched heading text, set in the loops above: −1 for the 会席
        ' heading and +1 for お子様膳, each with 0.1 as the third argument to ValueCheckWithError.
        If ValueCheckWithError(rngOkosama.Font.Spacing, 1, 0.1) = False Then Q1 = False
        '前後の段落は標準のまま
        If ValueCheckWithError(MyApp.ActiveDocument.Paragraphs(iKaiseki + 1).Range.Font.Spacing, 0, 0.1) = False Then Q1 = False
        ' Neighbouring paragraphs must keep spacing 0, which fails spacing applied to too wide a
        ' selection. For example, with iOkosama = 12, paragraphs 11 and 13 are checked, along with
        ' the paragraph after the 会席 heading.
        If ValueCheckWithError(MyApp.ActiveDocument.Paragraphs(iOkosama - 1).Range.Font.Spacing, 0, 0.1) = False Then Q1 = False
        If ValueCheckWithError(MyApp.ActiveDocument.Paragraphs(iOkosama + 1).Range.Font.Spacing, 0, 0.1) = False Then Q1 = False

        '===============================================================
        '左右に並べて表示（w05-02-2.docx とこの文書のウィンドウ）
        Q2 = True

        ' win2 is the window showing w05-02-2.docx. win1 is any other window whose document name
        ' starts with w05-02.
        Dim win1 As word.Window = Nothing
        Dim win2 As word.Window = Nothing
        Dim sName As String

        For i = 1 To MyApp.Windows.Count
            ' sName is cleared first, so a window whose document name cannot be read leaves it
            ' empty instead of reusing the previous window's name.
            sName = ""
            sName = MyApp.Windows(i).Document.Name
            If sName.ToLower() = "w05-02-2.docx" Then
                win2 = MyApp.Windows(i)
            ElseIf sName.ToLower().IndexOf("w05-02") = 0 Then
                ' IndexOf = 0 means the lower-cased name begins with w05-02. The exact
                ' w05-02-2.docx test runs first, so that file goes to win2 and not here.
                win1 = MyApp.Windows(i)
            End If
        Next

        ' Or evaluates both sides, so a missing window on either side fails the part.
        If win1 Is Nothing Or win2 Is Nothing Then
            Q2 = False
        Else
            '最大化・最小化されていない
            If win1.WindowState <> word.WdWindowState.wdWindowStateNormal Then Q2 = False
            If win2.WindowState <> word.WdWindowState.wdWindowStateNormal Then Q2 = False
            '上端がそろい、左右に重ならない
            If ValueCheckWithError(win1.Top, win2.Top, 2) = False Then Q2 = False
            ' The windows count as overlapping when each right edge passes the other window's left
            ' edge by more than 2 points. Example: win1 Left 0 Width 500 and win2 Left 499 gives
            ' 500 > 501, which is false, so there is no overlap.
            If win1.Left + win1.Width > win2.Left + 2 And win2.Left + win2.Width > win1.Left + 2 Then Q2 = False
        End If
    End Function

    'Q03
    Private Function CheckQ503() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        Dim i As Integer
        Dim iPicture As Integer = 0
        Dim iType As Integer

        '図（画像）を探す
        For i = 1 To MyApp.ActiveDocument.Shapes.Count
            ' iType is reset before each read, so a shape whose Type read fails yields 0 and not
            ' the previous shape's type.
            iType = 0
            iType = MyApp.ActiveDocument.Shapes(i).Type
            If iType = Microsoft.Office.Core.MsoShapeType.msoPicture Then
                ' Only the first picture among the floating Shapes is taken. Pictures in the
                ' InlineShapes collection are not looked at here.
                iPicture = i
                Exit For
            End If
        Next

        If iPicture = 0 Then Q1 = False
        '水平方向：相対位置 80%、基準は内部の余白
        If MyApp.ActiveDocument.Shapes(iPicture).RelativeHorizontalPosition <> word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionInnerMarginArea Then Q1 = False
        ' LeftRelative is a percentage of the reference area. It is compared with 80, using 0.5 as
        ' the third argument.
        If ValueCheckWithError(MyApp.ActiveDocument.Shapes(iPicture).LeftRelative, 80, 0.5) = False Then Q1 = False

        '===============================================================
        '文末の 3列6行 の空の表（ウィンドウサイズに合わせる）
        Q2 = True

        Dim oTable As word.Table
        Dim rng As word.Range
        Dim iRow, iCol As Integer

        ' rng is the whole main text. A hit means the placeholder sentence is still there, so Q2
        ' fails.
        rng = MyApp.ActiveDocument.Content
        '置き換えられて文字列は残っていない
        If rng.Find.Execute(FindText:="ここに表が入る", Forward:=True) = True Then Q2 = False

        If MyApp.ActiveDocument.Tables.Count < 1 Then
            Q2 = False
        Else
            ' The last table in the document is taken as the one inserted at the end.
            oTable = MyApp.ActiveDocument.Tables(MyApp.ActiveDocument.Tables.Count)
            If oTable.Rows.Count <> 6 Then Q2 = False
            If oTable.Columns.Count <> 3 Then Q2 = False
            'ウィンドウサイズに合わせる = 幅 100%
            If oTable.PreferredWidthType <> word.WdPreferredWidthType.wdPreferredWidthPercent Then Q2 = False
            ' With a percent width type, PreferredWidth 100 means the table spans the full width.
            If oTable.PreferredWidth <> 100 Then Q2 = False
            '空のセル
            For iRow = 1 To 6
                For iCol = 1 To 3
                    ' An empty cell's text is only the end-of-cell mark, Chr(13) & Chr(7). Any
                    ' typed character makes the text differ.
                    If oTable.Cell(iRow, iCol).Range.Text <> Chr(13) & Chr(7) Then Q2 = False
                Next
            Next
            '表の後ろは空の段落のみ（文末）
            If MyApp.ActiveDocument.Range(oTable.Range.End, MyApp.ActiveDocument.Content.End).Text.Replace(vbCr, "") <> "" Then Q2 = False
        End If
    End Function

    'Q04
    Private Function CheckQ504() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        Dim i As Integer
        Dim iPicture As Integer = 0
        Dim iTextBox As Integer = 0
        Dim iType As Integer
        Dim iStart As Integer
        ' iLastStart starts at −1, so a text box anchored at position 0 is still taken.
        Dim iLastStart As Integer = -1

        For i = 1 To MyApp.ActiveDocument.Shapes.Count
            iType = 0
            ' iType is reset for the same reason as in the picture search: a failed read must not
            ' inherit the previous shape's type.
            iType = MyApp.ActiveDocument.Shapes(i).Type
            'クリップアート（最初の画像）
            If iType = Microsoft.Office.Core.MsoShapeType.msoPicture And iPicture = 0 Then iPicture = i
            '文末のテキストボックス（アンカーが最も後ろ）
            If iType = Microsoft.Office.Core.MsoShapeType.msoTextBox Then
                ' iStart is set to −1 before the read, so a failed Anchor read can never beat
                ' iLastStart.
                iStart = -1
                iStart = MyApp.ActiveDocument.Shapes(i).Anchor.Start
                ' The comparison is strictly greater, so among text boxes anchored at the same
                ' position the one with the lower index stays.
                If iStart > iLastStart Then
                    iLastStart = iStart
                    iTextBox = i
                End If
            End If
        Next

        '110度回転
        If iPicture = 0 Then Q1 = False
        ' Rotation is compared exactly with 110 degrees, with no tolerance.
        If MyApp.ActiveDocument.Shapes(iPicture).Rotation <> 110 Then Q1 = False

        '===============================================================
        '塗りつぶし「赤、アクセント2、白+基本色80%」
        Q2 = True

        If iTextBox = 0 Then Q2 = False
        With MyApp.ActiveDocument.Shapes(iTextBox).Fill
            If .Visible <> True Then Q2 = False
            ' The fill's fore colour must be the Accent 2 theme colour. A plain RGB red with the
            ' same look fails.
            If .ForeColor.ObjectThemeColor <> word.WdThemeColorIndex.wdThemeColorAccent2 Then Q2 = False
            ' A positive TintAndShade lightens the colour, so 0.8 is the 80% lighter variant. It
            ' is compared within 0.01.
            If ValueCheckWithError(.ForeColor.TintAndShade, 0.8, 0.01) <> True Then Q2 = False
        End With
    End Function

    'Q05
    Private Function CheckQ505() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        ' Q1 starts False and becomes True only when a qualifying list is found.
        Q1 = False

        Dim i As Integer
        Dim iType As Integer
        Dim sXml As String

        '図の行頭文字のリストに「ト音記号」の画像が使われていること
        For i = 1 To MyApp.ActiveDocument.Lists.Count
            iType = 0
            ' Both values are cleared on each pass, so a list whose properties cannot be read is
            ' not judged by the previous list's values.
            sXml = ""
            iType = MyApp.ActiveDocument.Lists(i).Range.ListFormat.ListType
            ' The list range's WordOpenXML is searched as plain text for the name. An occurrence
            ' anywhere in that XML counts.
            sXml = MyApp.ActiveDocument.Lists(i).Range.WordOpenXML
            ' The list must be a picture-bullet list and must contain the name. The first list
            ' meeting both conditions sets Q1.
            If iType = word.WdListType.wdListPictureBullet And sXml.IndexOf("ト音記号") >= 0 Then
                Q1 = True
                Exit For
            End If
        Next

        '===============================================================
        'テキストボックス内の「ここをクリック」にハイパーリンク
        Q2 = False

        Dim sText As String
        Dim rngBox As word.Range = Nothing

        For i = 1 To MyApp.ActiveDocument.Shapes.Count
            sText = ""
            ' For a shape without text, the read fails and sText stays empty, so that shape is
            ' passed over.
            sText = MyApp.ActiveDocument.Shapes(i).TextFrame.TextRange.Text
            If sText.IndexOf("ここをクリック") >= 0 Then
                ' The first shape whose text contains the phrase is taken, and its text range is
                ' kept for the hyperlink checks.
                rngBox = MyApp.ActiveDocument.Shapes(i).TextFrame.TextRange
                Q2 = True
                Exit For
            End If
        Next

        ' Exactly one hyperlink must be inside the box.
        If rngBox.Hyperlinks.Count <> 1 Then Q2 = False
        ' The address only needs to contain the host text somewhere; it is not matched in full.
        If rngBox.Hyperlinks(1).Address.IndexOf("www.piano-xxx.com") < 0 Then Q2 = False
        ' The linked text must be exactly the phrase, so a link over the whole box text fails.
        If rngBox.Hyperlinks(1).Range.Text <> "ここをクリック" Then Q2 = False
    End Function

	'Q06
	Private Function CheckQ506() As Boolean
        ' With Resume Next, a check whose call raises an error is skipped, so the flag keeps
        ' whatever value it had before that line.
        On Error Resume Next 'エラーが発生しても処理を継続

		Q1 = True

		Dim tocCtl As word.TableOfContents

		' Exactly one table of contents is required; zero or several skip all entry checks.
		If MyApp.ActiveDocument.TablesOfContents.Count <> 1 Then	'まず目次の数パターンチェック
			Q1 = False
		Else
			Dim sTOCtext As String

			' Count was checked to be 1 just above, so Item(1) is the only table of contents.
			tocCtl = MyApp.ActiveDocument.TablesOfContents.Item(1)		'TOC操作できるように一旦オブジェクトに格納
			' The TOC text is searched below for each entry followed by vbTab. This makes the
			' entry text end right where the tab before its page number begins.
			sTOCtext = tocCtl.Range.Text								'目次の文字列を取得


			'目次項目テキストが含まれているか確認
			If MyApp.ActiveDocument.Paragraphs(4).Range.Text.IndexOf("ここに") >= 0 Then
				' Paragraph 4 is read as the first TOC line. Placeholder text there means the
				' table was not built from the headings.
				Q1 = False
			End If
			'（見出しレベルが個別の段落レベル[４])と等しくしたい場合）
            If MyApp.ActiveDocument.Paragraphs(4).Range.Text.IndexOf("インターネットの特徴" & vbTab) < 0 Then
                Q1 = False
            End If

            '抽出文字列の存在確認
            If sTOCtext.IndexOf("１．インターネットの特徴" & vbTab) <> 0 Then
                ' The first entry must sit at position 0 of the TOC text; the rest may appear
                ' anywhere. The ElseIf chain stops at the first missing entry, which is enough
                ' because one miss clears Q1.
                Q1 = False
            ElseIf sTOCtext.IndexOf("（１）情報の入手" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("（２）電子メール" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("２．インターネット利用上の注意点" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("（１）プライバシーの尊重" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("（２）知的所有権・著作権の保護" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("（３）ID（利用者番号）とパスワードの管理" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("（４）有料情報やショッピングの利用について" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("（５）コンピューターウイルスについて" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("（６）有害情報や悪質メールについて" & vbTab) < 0 Then
                Q1 = False
            ElseIf sTOCtext.IndexOf("３．インターネット利用上のマナー" & vbTab) < 0 Then
                Q1 = False
            End If

            '目次設定項目のチェック
            If tocCtl.LowerHeadingLevel <> 2 Then Q1 = False				'下位レベルは２
            ' The levels must span exactly 1 to 2. Including a third level fails
            ' LowerHeadingLevel.
            If tocCtl.UpperHeadingLevel <> 1 Then Q1 = False				'上位レベルは１
            ' wdTabLeaderSpaces means no leader characters between the entry and its page number.
            If tocCtl.TabLeader <> word.WdTabLeader.wdTabLeaderSpaces Then Q1 = False	'指定なし
            If tocCtl.RightAlignPageNumbers <> True Then Q1 = False		'右寄せが「する」

            '目次項目のフォント設定（イタリック）の確認
            If MyApp.ActiveDocument.Paragraphs(4).Range.Font.Italic <> False Then Q1 = False
            ' Neither TOC line, paragraph 4 nor paragraph 5, may be italic.
            If MyApp.ActiveDocument.Paragraphs(5).Range.Font.Italic <> False Then Q1 = False

            '目次項目のフォント設定（太字）の確認
            If MyApp.ActiveDocument.Paragraphs(4).Range.Font.Bold <> True Then Q1 = False
            ' Paragraph 4 must be bold and paragraph 5 must not, so the bold has to cover that one
            ' line only.
            If MyApp.ActiveDocument.Paragraphs(5).Range.Font.Bold <> False Then Q1 = False

        End If

        '===============================================================
        '削除表示された文字列確認
        Q2 = True
        ' Exactly one comment is required. Its text must equal 削除 exactly, and its scope must
        ' begin with the heading text.
        If MyApp.ActiveDocument.Comments.Count <> 1 Then
            Q2 = False
        Else
            '削除という文字列が含まれるか確認
            If MyApp.ActiveDocument.Comments(1).Range.Text <> "削除" Then Q2 = False
            '対象範囲が正しいか
            If MyApp.ActiveDocument.Comments(1).Scope.Text.IndexOf("インターネットの特徴") <> 0 Then Q2 = False
        End If
    End Function

    'Q07
    Private Function CheckQ507() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        '文献リストを見つける
        Dim MojiretuMokuroku As String = "文献目録"
        ' The two entries are matched from the start of a paragraph, including the punctuation
        ' between author, year and title.
        Dim MojiretuHeading1 As String = "桜塚　洋二郎. (2009). お茶のマナー."
        Dim MojiretuHeading2 As String = "大石　初子. (2010). 礼節入門."
        Dim iFound1 As Integer = 0
        Dim iFound2 As Integer = 0
        Dim iFound3 As Integer = 0
        ' Only the last few paragraphs are scanned. With 20 paragraphs, for example, the loop
        ' covers paragraphs 14 to 20, seven in all.
        Dim i As Integer

        '最後の６段落以内で調査
        For i = MyApp.ActiveDocument.Paragraphs.Count - 6 To MyApp.ActiveDocument.Paragraphs.Count
            ' The 文献目録 heading is counted and must occur exactly once, so a duplicate fails. The
            ' two entries below are only flagged, so duplicates of those still pass.
            If MyApp.ActiveDocument.Paragraphs(i).Range.Text.IndexOf(MojiretuMokuroku) = 0 Then
                ' IndexOf = 0 means the paragraph begins with the heading text.
                iFound1 = iFound1 + 1
            End If
            'MojiretuHeading1で始まる段落を検索
            If MyApp.ActiveDocument.Paragraphs(i).Range.Text.IndexOf(MojiretuHeading1) = 0 Then
                iFound2 = 1
            End If
            'MojiretuHeading2で始まる段落を検索
            If MyApp.ActiveDocument.Paragraphs(i).Range.Text.IndexOf(MojiretuHeading2) = 0 Then
                iFound3 = 1
            End If
        Next

        '必要とされる文字列がなければ × 
        If iFound1 <> 1 Or iFound2 <> 1 Or iFound3 <> 1 Then
            ' Or evaluates every term, so one missing string or a doubled heading clears Q1.
            Q1 = False
        End If

    End Function

    'Q08
    Private Function CheckQ508() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        ' Q1 starts False and is set True by any inline or floating shape whose link target is the
        ' bookmark. Nothing in the loops clears it again.
        Q1 = False

        Dim i As Integer
        Dim sSubAddress As String
        Dim sBookmark As String = "活動日と活動内容"

        '写真（行内・浮動のどちらか）のハイパーリンク先がブックマーク「活動日と活動内容」
        For i = 1 To MyApp.ActiveDocument.InlineShapes.Count
            sSubAddress = ""
            ' For a shape without a hyperlink, the read fails and sSubAddress stays empty, which
            ' never equals the bookmark name.
            sSubAddress = MyApp.ActiveDocument.InlineShapes(i).Hyperlink.SubAddress
            If sSubAddress = sBookmark Then Q1 = True
        Next
        For i = 1 To MyApp.ActiveDocument.Shapes.Count
            sSubAddress = ""
            sSubAddress = MyApp.ActiveDocument.Shapes(i).Hyperlink.SubAddress
            If sSubAddress = sBookmark Then Q1 = True
        Next

        '===============================================================
        'ヘッダーの位置を上から10mm（28.35pt）、すべてのセクション
        Q2 = True

        ' A document without sections fails explicitly, because the loop below would not run at
        ' all.
        If MyApp.ActiveDocument.Sections.Count < 1 Then Q2 = False
        For i = 1 To MyApp.ActiveDocument.Sections.Count
            ' 10 mm × 72 / 25.4 ≈ 28.35 points. Every section's header distance is compared with 2
            ' as the third argument.
            If ValueCheckWithError(MyApp.ActiveDocument.Sections(i).PageSetup.HeaderDistance, 28.35, 2) = False Then Q2 = False
        Next
    End Function

    'Q09
    Private Function CheckQ509() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        Dim i As Integer
        Dim sAuthor As String
        Dim iAK As Integer = 0
        Dim iOther As Integer = 0

        'コメントが表示されていること
        If MyApp.ActiveWindow.View.ShowComments <> True Then Q1 = False

        'コメントの校閲者ごとに表示・非表示を確認（朝比奈香織のみ表示）
        For i = 1 To MyApp.ActiveDocument.Comments.Count
            sAuthor = ""
            ' sAuthor is cleared first, so a failed read does not reuse the previous comment's
            ' author.
            sAuthor = MyApp.ActiveDocument.Comments(i).Author
            If sAuthor.IndexOf("朝比奈香織") >= 0 Then
                iAK = iAK + 1
                ' The reviewer is looked up by the exact author string taken from the comment.
                If MyApp.ActiveWindow.View.Reviewers(sAuthor).Visible <> True Then Q1 = False
            Else
                iOther = iOther + 1
                ' Each comment by any other author must belong to a hidden reviewer.
                If MyApp.ActiveWindow.View.Reviewers(sAuthor).Visible <> False Then Q1 = False
            End If
        Next

        '両方の校閲者のコメントがあること
        If iAK = 0 Or iOther = 0 Then Q1 = False

        '===============================================================
        'コメントのみ許可して保護、パスワードなし
        Q2 = True

        ' Only the comments-only protection type passes. Any other type, or no protection at all,
        ' fails.
        If MyApp.ActiveDocument.ProtectionType <> word.WdProtectionType.wdAllowOnlyComments Then
            Q2 = False
        Else
            ' No protection password: Unprotect with none succeeds. A failing Unprotect jumps to
            ' errorline; grading leaves the document unprotected.
            On Error GoTo errorline
            ' The Unprotect call itself tests for a password. With no password the call succeeds;
            ' with one it raises an error and control jumps to errorline.
            MyApp.ActiveDocument.Unprotect()
        End If
        ' This exit keeps the success path from falling through into errorline and clearing Q2.
        Exit Function
errorline:
        ' This line is reached only through the GoTo set just before Unprotect.
        Q2 = False
    End Function

	'Q10
	Private Function CheckQ510() As Boolean

        On Error Resume Next 'エラーが発生しても処理を継続

        ' Q3 holds the preview result. Q1 and Q2 are set later in the same routine.
        Q3 = True

        Dim i As Integer
        Dim strMerge As String
        Dim odbc As word.MailMergeDataSource

        'MMの確認 「フィールドコードの表示」
        If MyApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes Then
            ' With field codes shown, the paragraphs would contain field markers instead of merged
            ' names, so the preview checks cannot pass.
            Q3 = False
        Else
            'Mail Merge DataSource
            odbc = MyApp.ActiveDocument.MailMerge.DataSource

            ' The loop reads the merged text from paragraphs 1 to 3 for each record in turn, so it
            ' must start from the first record.
            odbc.ActiveRecord = word.WdMailMergeActiveRecord.wdFirstRecord            '先頭レコードに移動

            ' The loop steps through 18 records, but only records 1, 2, 3, 4 and 17 are compared
            ' with names. The others are only advanced past.
            For i = 1 To 18                                                 'iは、レコード番号を示す
                ' Paragraphs 1 to 3 are joined, so a name in any of them counts for the current
                ' record.
                strMerge = MyApp.ActiveDocument.Paragraphs(1).Range.Text & _
                            MyApp.ActiveDocument.Paragraphs(2).Range.Text & _
                            MyApp.ActiveDocument.Paragraphs(3).Range.Text   'マージされた文字列


                '人の名前の有無確認する
                If i = 1 And strMerge.IndexOf("後藤田") < 0 Then
                    Q3 = False
                ElseIf i = 2 And strMerge.IndexOf("吉田") < 0 Then
                    Q3 = False
                ElseIf i = 3 And strMerge.IndexOf("堀江") < 0 Then
                    Q3 = False
                ElseIf i = 4 And strMerge.IndexOf("松尾") < 0 Then
                    Q3 = False
                ElseIf i = 17 And strMerge.IndexOf("秋元") < 0 Then
                    Q3 = False
                End If

                ' Advancing stops at the first mismatch, so later records are never read once Q3
                ' is False.
                If Q3 = True Then
                    ' Moving to the next record changes the merged text that the next pass reads.
                    odbc.ActiveRecord = word.WdMailMergeActiveRecord.wdNextRecord
                Else
                    Exit For
                End If
            Next

        End If

        '表示された「差し込み文書」コマンドバーの存在確認
        If MyApp.CommandBars("Mail Merge Panes").Visible <> True Then Q3 = False


        '===============================================================
        '機能「入力済みの差し込み文書」
        Q1 = True

        'データソースが合唱団名簿.accdbであることを確認
        If MyApp.ActiveDocument.MailMerge.DataSource.Name.IndexOf("合唱団名簿.accdb") < 0 Then Q1 = False

        '差し込み文書の種類が電子メール
        If MyApp.ActiveDocument.MailMerge.MainDocumentType <> word.WdMailMergeMainDocType.wdEMail Then Q1 = False

        '===============================================================
        '差し込みフィールドの設定
        Q2 = True

        'Mail Merge Fieldが2つだけ設定されている確認
        If MyApp.ActiveDocument.MailMerge.Fields.Count <> 2 Then Q2 = False

        'Mail Merge Fieldにマージフィールド > 団体名が設置されている
        If MyApp.ActiveDocument.MailMerge.Fields(1).Code.Text.IndexOf("MERGEFIELD") < 0 Then Q2 = False
        ' Field 1 must be a MERGEFIELD for 団体名, and field 2 one for 代表者, in that order.
        If MyApp.ActiveDocument.MailMerge.Fields(1).Code.Text.IndexOf("団体名") < 0 Then Q2 = False

        'Mail Merge Fieldにマージフィールド > 代表者が設置されている
        If MyApp.ActiveDocument.MailMerge.Fields(2).Code.Text.IndexOf("MERGEFIELD") < 0 Then Q2 = False
        If MyApp.ActiveDocument.MailMerge.Fields(2).Code.Text.IndexOf("代表者") < 0 Then Q2 = False

        'フィールドコードを表示
        MyApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes = True

        '１段落目に団体名　２段落目に代表者
        If MyApp.ActiveDocument.Paragraphs(1).Range.Text.IndexOf("«団体名»" & vbCr) < 0 Then Q2 = False
        ' The paragraphs are read after the view was switched to field codes, so they show «»
        ' markers and not merged values. The vbCr makes each marker end its paragraph.
        If MyApp.ActiveDocument.Paragraphs(2).Range.Text.IndexOf("«代表者»　様" & vbCr) < 0 Then Q2 = False

        '本文の確認
        If MyApp.ActiveDocument.Paragraphs(4).Range.Text.IndexOf("合唱祭の打ち合わせ") <> 0 Then Q2 = False
    End Function

    'Q11
    Private Function CheckQ511() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        ' The spelling option is an application-wide setting, not a property of the document.
        Q1 = True

        '「入力時にスペルチェックを行う」がオフ
        If MyApp.Options.CheckSpellingAsYouType <> False Then Q1 = False

        '===============================================================
        '「Cooking Circle 『ミルクパン』」を楕円の図形の中に移動
        Q2 = False

        Dim i As Integer
        Dim iShapeType As Integer
        Dim sText As String
        Dim rng As word.Range

        For i = 1 To MyApp.ActiveDocument.Shapes.Count
            iShapeType = 0
            ' iShapeType is reset first, so a failed read does not reuse the previous shape's
            ' type.
            iShapeType = MyApp.ActiveDocument.Shapes(i).AutoShapeType
            If iShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeOval Then
                sText = ""
                sText = MyApp.ActiveDocument.Shapes(i).TextFrame.TextRange.Text
                ' Both strings must be in the same oval. Any oval in the collection may carry
                ' them.
                If sText.IndexOf("Cooking Circle") >= 0 And sText.IndexOf("『ミルクパン』") >= 0 Then Q2 = True
            End If
        Next

        '本文には残っていない（コピーではなく移動）
        rng = MyApp.ActiveDocument.Content
        ' Content is the main text story, so the text inside the oval is not matched by this
        ' search. A hit means a copy is still left in the body.
        If rng.Find.Execute(FindText:="Cooking Circle", Forward:=True) = True Then Q2 = False
        ' rng is set back to the whole content because the successful Execute above would have
        ' moved it onto the match.
        rng = MyApp.ActiveDocument.Content
        If rng.Find.Execute(FindText:="『ミルクパン』", Forward:=True) = True Then Q2 = False
    End Function

    'Q12
    Private Function CheckQ512() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        Dim i, j As Integer
        ' The array lets the loop below visit the four page sides by index, 0 to 3.
        Dim iBorders() As word.WdBorderType = {word.WdBorderType.wdBorderTop, word.WdBorderType.wdBorderLeft, _
                                               word.WdBorderType.wdBorderBottom, word.WdBorderType.wdBorderRight}

        'すべてのセクションのページ罫線：影、0.75pt、基準は本文
        If MyApp.ActiveDocument.Sections.Count < 1 Then Q1 = False
        For i = 1 To MyApp.ActiveDocument.Sections.Count
            With MyApp.ActiveDocument.Sections(i).Borders
                For j = 0 To 3
                    ' All four sides of every section must use a single line of 0.75 pt. One wrong
                    ' side in one section fails the part.
                    If .Item(iBorders(j)).LineStyle <> word.WdLineStyle.wdLineStyleSingle Then Q1 = False
                    If .Item(iBorders(j)).LineWidth <> word.WdLineWidth.wdLineWidth075pt Then Q1 = False
                Next
                If .Shadow <> True Then Q1 = False
                ' The distance must be measured from the text, not from the page edge.
                If .DistanceFrom <> word.WdBorderDistanceFrom.wdBorderDistanceFromText Then Q1 = False
            End With
        Next

        '===============================================================
        'オートコレクトの例外（その他の修正）に「Momosato」
        Q2 = False

        Dim sName As String

        ' The exception list belongs to the application, not to the document.
        With MyApp.AutoCorrect.OtherCorrectionsExceptions
            For i = 1 To .Count
                sName = ""
                sName = .Item(i).Name
                ' The name is lower-cased first, so the match ignores case.
                If sName.ToLower() = "momosato" Then Q2 = True
            Next
        End With
    End Function

    'Q13
    Private Function CheckQ513() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Dim iLastStart, iLastStart_k As Integer

        Q1 = True

        Dim amegu As String
        Dim kosu As String = "コース"
        Dim yamamichi As String = "山道"
        Dim iFind_k, iFontRevision_k As Integer
        Dim iFontRevision As Integer = 0
        Dim iFind As Integer
        Dim rng_k As word.Range
        Dim rng As word.Range

        ' The whole content is searched first. After each hit the range is narrowed by SetRange
        ' below.
        rng = MyApp.ActiveDocument.Content      'Wholeを指定

        '「山道」の出現回数（太字でないこと）
        Do While rng.Find.Execute(FindText:=yamamichi, Forward:=True)
            ' Any bold occurrence of 山道 fails at once and ends the loop.
            If rng.Font.Bold Then
                Q1 = False
                Exit Do
            End If
            ' The loop ends when a match repeats the previous start position, so the same hit is
            ' not counted twice.
            If iLastStart = rng.Start Then Exit Do          '同じ位置で見つかったら終了
            iFontRevision = iFontRevision + 1               'カウント
            iLastStart = rng.Start

            ' This narrows the range to the text after the match, so the next Execute searches
            ' forward from there.
            rng.SetRange(rng.End, MyApp.ActiveDocument.Content.End) '検索範囲を見つかった位置以降に再設定
        Loop

        ' Exactly two occurrences must be found. Either more or fewer clears Q1.
        If iFontRevision <> 2 Then Q1 = False


        '「コース」の出現回数と太字の数
        If Q1 = True Then
            ' The コース counts run only when the 山道 checks passed.
            iFind_k = 0
            iFontRevision_k = 0

            rng_k = MyApp.ActiveDocument.Content      'Wholeを指定
            Do While rng_k.Find.Execute(FindText:=kosu, Forward:=True)
                ' Bold is counted before the repeat test, so a repeated hit adds to the bold count
                ' but not to the occurrence count.
                If rng_k.Font.Bold = True Then
                    iFontRevision_k = iFontRevision_k + 1
                End If

                If iLastStart_k = rng_k.Start Then Exit Do            '終了処理
                iFind_k = iFind_k + 1                                '出現回数 「コース」　抽出
                iLastStart_k = rng_k.Start

                ' The next search resumes two characters past the end of the match.
                rng_k.SetRange(rng_k.End + 2, MyApp.ActiveDocument.Content.End)   '抽出範囲調整部分
            Loop

            ' The counts must be exactly 10 occurrences with 8 of them bold. For example, 10 found
            ' with 9 bold fails.
            If iFontRevision_k <> 8 Then Q1 = False
            If iFind_k <> 10 Then Q1 = False
        End If

        ' Q2 starts False and becomes True only when 雨具 is found.
        Q2 = False

        amegu = "雨具"

        ' This covers the last 11 paragraphs. If 雨具 is not found, iFind ends at Count + 1 and Q2
        ' stays False, because the checks below only clear it.
        For iFind = MyApp.ActiveDocument.Paragraphs.Count - 10 To MyApp.ActiveDocument.Paragraphs.Count
            ' Each paragraph's range is searched alone, so iFind is the first paragraph in the
            ' scanned span that contains the word.
            If MyApp.ActiveDocument.Paragraphs(iFind).Range.Find.Execute(FindText:=amegu, Forward:=True) Then    '最後の10段落以内に、雨具という言葉を含む段落が存在すれば
                Q2 = True           ' 終了処理へ
                Exit For
            End If
        Next

        '対象2段落と前後の段落のインデントの確認
        If ValueCheckWithError(MyApp.ActiveDocument.Paragraphs(iFind).LeftIndent, 63, 3) = False Then Q2 = False
        ' Paragraphs iFind and iFind+1 must be indented to 63 within 3, and iFind−1 and iFind+2
        ' must not be. For example, a hit in paragraph 30 requires 30 and 31 indented and 29 and
        ' 32 not.
        If ValueCheckWithError(MyApp.ActiveDocument.Paragraphs(iFind + 1).LeftIndent, 63, 3) = False Then Q2 = False
        If ValueCheckWithError(MyApp.ActiveDocument.Paragraphs(iFind - 1).LeftIndent, 63, 3) = True Then Q2 = False
        If ValueCheckWithError(MyApp.ActiveDocument.Paragraphs(iFind + 2).LeftIndent, 63, 3) = True Then Q2 = False
    End Function

    'Q14
    Private Function CheckQ514() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        '１段落目に「/ポイントカード」が含まれていることを確認
        If MyApp.ActiveDocument.Paragraphs(1).Range.Text.IndexOf("/ポイントカード") < 0 Then Q1 = False


        '===============================================================
        '確認したい段落（２段落目）
        Q2 = True

        ' Paragraph 2 is the target; its neighbours 1 and 3 are checked as well.
        Dim iAim As Integer = 2
        '指定した行の行間
        If MyApp.ActiveDocument.Paragraphs(iAim).LineSpacingRule <> word.WdLineSpacing.wdLineSpaceExactly Then Q2 = False
        ' Paragraph 2 must be exactly 22 points, while paragraphs 1 and 3 must use any rule other
        ' than exactly.
        If MyApp.ActiveDocument.Paragraphs(iAim).LineSpacing <> 22 Then Q2 = False            '固定値 22ポイント

        '前後行の行間
        If MyApp.ActiveDocument.Paragraphs(iAim - 1).LineSpacingRule = word.WdLineSpacing.wdLineSpaceExactly Then Q2 = False
        ' A neighbour that also uses exact spacing fails, which catches a setting applied to too
        ' many paragraphs.
        If MyApp.ActiveDocument.Paragraphs(iAim + 1).LineSpacingRule = word.WdLineSpacing.wdLineSpaceExactly Then Q2 = False

    End Function


    'Q15
    Private Function CheckQ515() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        Dim rng As word.Range
        Dim sName As String = "変更案.docx"

        'テンプレート（Normal以外）から作成されていること
        If MyApp.ActiveDocument.AttachedTemplate.Name.ToUpper() = "NORMAL.DOTM" Then Q1 = False

        'タイトルに「企画書」（タイトルのプロパティか本文）
        If MyApp.ActiveDocument.BuiltInDocumentProperties("Title").Value <> "企画書" Then
            ' When the Title property does not match, the body text is searched instead. Either
            ' one satisfies the title part.
            rng = MyApp.ActiveDocument.Content
            If rng.Find.Execute(FindText:="企画書", Forward:=True) <> True Then Q1 = False
        End If

        '［ドキュメント］フォルダーに「変更案」で保存されていること
        If MyApp.ActiveDocument.Name <> sName Then Q1 = False
        If MyApp.ActiveDocument.Path.ToUpper() <> GetFolderPath(CSIDL_MYDOCUMENTS).ToUpper() Then Q1 = False
        ' The file must exist in the Documents folder as well as being the open document's name
        ' and path.
        If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & sName) = False Then Q1 = False

        '===============================================================
        'ユーザー設定の透かし「配布禁止」：ＭＳ 明朝、96、色は自動（シルバー）
        Q2 = False

        Dim i As Integer
        Dim iType As Integer
        Dim iMark As Integer = 0
        Dim sText As String

        ' Only the primary header of the first section is searched for the watermark shape.
        With MyApp.ActiveDocument.Sections(1).Headers(word.WdHeaderFooterIndex.wdHeaderFooterPrimary)
            For i = 1 To .Shapes.Count
                iType = 0
                sText = ""
                iType = .Shapes(i).Type
                ' For shapes that are not text effects the read fails, so sText stays empty.
                sText = .Shapes(i).TextEffect.Text
                ' The shape must be a text effect whose text is exactly the watermark word.
                If iType = Microsoft.Office.Core.MsoShapeType.msoTextEffect And sText = "配布禁止" Then
                    iMark = i
                    Q2 = True
                    Exit For
                End If
            Next

            ' If no matching shape was found, iMark is still 0.
            If .Shapes(iMark).TextEffect.FontName <> "ＭＳ 明朝" Then Q2 = False
            If .Shapes(iMark).TextEffect.FontSize <> 96 Then Q2 = False
            ' The colour is compared exactly as Word's integer RGB value.
            If .Shapes(iMark).Fill.ForeColor.RGB <> 12632256 Then Q2 = False
        End With
    End Function

    'Q16
    Private Function CheckQ516() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        '自動ハイパーリンク機能、2か所ともオフになっていることを確認
        If MyApp.Options.AutoFormatAsYouTypeReplaceHyperlinks = True Then Q1 = False
        ' Both the as-you-type option and the AutoFormat command option must be off.
        If MyApp.Options.AutoFormatReplaceHyperlinks = True Then Q1 = False

        '====================================================================================================
        Q2 = True

        '指定段落に３字インデントが設定されていることを確認
        If MyApp.ActiveDocument.Paragraphs(3).CharacterUnitFirstLineIndent <> 3 Then Q2 = False
        ' CharacterUnitFirstLineIndent is measured in characters, so 3 means a first-line indent
        ' of three characters on paragraphs 3 and 4.
        If MyApp.ActiveDocument.Paragraphs(4).CharacterUnitFirstLineIndent <> 3 Then Q2 = False

        '指定段落に字下げが設定されていないことを確認
        If MyApp.ActiveDocument.Paragraphs(2).CharacterUnitFirstLineIndent <> 0 Then Q2 = False
        If MyApp.ActiveDocument.Paragraphs(5).CharacterUnitFirstLineIndent <> 0 Then Q2 = False
        ' Paragraphs 2, 5 and 6 must have no indent, so an indent applied beyond paragraphs 3 and
        ' 4 fails.
        If MyApp.ActiveDocument.Paragraphs(6).CharacterUnitFirstLineIndent <> 0 Then Q2 = False

        Exit Function
    End Function

    'Q17
    Private Function CheckQ517() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        Dim ftr As word.HeaderFooter

        '奇数ページのみのフッター：奇数/偶数ページ別指定
        If MyApp.ActiveDocument.Sections(1).PageSetup.OddAndEvenPagesHeaderFooter <> True Then Q1 = False

        ' With separate odd and even footers turned on, the primary footer is the one Word uses on
        ' odd pages.
        ftr = MyApp.ActiveDocument.Sections(1).Footers(word.WdHeaderFooterIndex.wdHeaderFooterPrimary)
        ' A footer that does not exist fails, and its text is then not checked.
        If ftr.Exists <> True Then
            Q1 = False
        Else
            '会社の欄が「情報システム部」
            If ftr.Range.Text.IndexOf("情報システム部") < 0 Then Q1 = False
        End If

        '偶数ページのフッターには入らない
        If MyApp.ActiveDocument.Sections(1).Footers(word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Text.IndexOf("情報システム部") >= 0 Then Q1 = False

        'フッターを閉じている
        If MyApp.CommandBars("Header and Footer").Visible = True Then Q1 = False

        '===============================================================
        '「（６）有害情報や悪質メールについて」に続く段落：段落を分割しない
        Q2 = False

        Dim i As Integer
        ' The first paragraph that begins with the heading sets i and Q2.
        For i = 1 To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs(i).Range.Text.IndexOf("（６）有害情報や悪質メールについて") = 0 Then
                Q2 = True
                Exit For
            End If
        Next

        ' The paragraph right after the heading must keep its lines together, and the paragraph
        ' before it must keep the default.
        If MyApp.ActiveDocument.Paragraphs(i + 1).KeepTogether <> True Then Q2 = False
        '見出しの前の段落は変更しない
        If MyApp.ActiveDocument.Paragraphs(i - 1).KeepTogether <> False Then Q2 = False
    End Function

    'Q18
    Private Function CheckQ518() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = False

        Dim i As Integer
        Dim iLast As Integer = 0
        Dim sText As String

        '文末から「＊」を含む段落（変換後の最終行）を探す
        For i = MyApp.ActiveDocument.Paragraphs.Count To 1 Step -1
            sText = ""
            sText = MyApp.ActiveDocument.Paragraphs(i).Range.Text
            If sText.IndexOf("＊") >= 0 Then
                iLast = i
                Q1 = True
                Exit For
            End If
        Next

        ' The checks below use the found paragraph's range through the With block.
        With MyApp.ActiveDocument.Paragraphs(iLast).Range
            '表ではなく文字列
            If .Tables.Count <> 0 Then Q1 = False
            '後ろに表が残っていない
            If MyApp.ActiveDocument.Tables.Count > 0 Then
                ' A table starting after the found line means part of the table was left
                ' unconverted.
                If MyApp.ActiveDocument.Tables(MyApp.ActiveDocument.Tables.Count).Range.Start > .Start Then Q1 = False
            End If
            '後ろは空の段落のみ
            If MyApp.ActiveDocument.Range(.End, MyApp.ActiveDocument.Content.End).Text.Replace(vbCr, "") <> "" Then Q1 = False
        End With
        '前の行（見出し行など）も「＊」区切り
        If MyApp.ActiveDocument.Paragraphs(iLast - 1).Range.Text.IndexOf("＊") < 0 Then Q1 = False
        ' The line before must also use ＊ separators and lie outside any table.
        If MyApp.ActiveDocument.Paragraphs(iLast - 1).Range.Tables.Count <> 0 Then Q1 = False

        '===============================================================
        'ブログの投稿を「サポーター」で［ドキュメント］に保存し、開いたまま
        Q2 = True

        ' The check looks at the saved name and folder only. The paragraph content is not
        ' inspected.
        If MyApp.ActiveDocument.Name <> "サポーター.docx" Then Q2 = False
        If MyApp.ActiveDocument.Path.ToUpper() <> GetFolderPath(CSIDL_MYDOCUMENTS).ToUpper() Then Q2 = False
        If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & "サポーター.docx") = False Then Q2 = False
    End Function

    'Q19　太字特殊書式
    Private Function CheckQ519() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        Dim iRowNumber As Integer
        Dim strSearchTitle As String = "お子様膳"

        '10段落目以降を段落ごとに検索
        For iRowNumber = 10 To MyApp.ActiveDocument.Paragraphs.Count
            '該当する文字が出れば終了
            With MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Find
                ' Each paragraph's range is searched alone, and the loop stops at the first
                ' paragraph from 10 onward that contains the title.
                If .Execute(FindText:=strSearchTitle, Forward:=True) Then
                    Q1 = True
                    Exit For
                End If
            End With
        Next

        '***********************
        '塗りつぶし、太字、二重取り消し線
        '***********************
        If MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Font.Fill.Visible <> True Then Q1 = False     '塗りつぶし2重チェック
        ' The text fill must be a gradient. The paragraph's fore colour is then compared with an
        ' integer RGB value and with the Accent 4 theme colour.
        If MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Font.Fill.Type <> Microsoft.Office.Core.MsoFillType.msoFillGradient Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Font.Fill.ForeColor.RGB <> 25983 Then Q1 = False      'ここから前景色
        If MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Font.Fill.ForeColor.ObjectThemeColor <> word.WdThemeColorIndex.wdThemeColorAccent4 Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Font.DoubleStrikeThrough <> True Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Font.Bold <> True Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Font.Underline <> word.WdUnderline.wdUnderlineNone Then Q1 = False
        ' Size 16, bold, double strikethrough and no underline are all required together on the
        ' same paragraph.
        If MyApp.ActiveDocument.Paragraphs(iRowNumber).Range.Font.Size <> 16 Then Q1 = False
        '直前2〜直後1
        If MyApp.ActiveDocument.Paragraphs(iRowNumber - 2).Range.Font.Fill.Type <> Microsoft.Office.Core.MsoFillType.msoFillSolid Then Q1 = False
        ' The two paragraphs before and the one after must keep a solid fill and no double
        ' strikethrough. This catches formatting that spilled onto neighbouring paragraphs.
        If MyApp.ActiveDocument.Paragraphs(iRowNumber - 2).Range.Font.DoubleStrikeThrough <> False Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(iRowNumber - 1).Range.Font.Fill.Type <> Microsoft.Office.Core.MsoFillType.msoFillSolid Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(iRowNumber - 1).Range.Font.DoubleStrikeThrough <> False Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(iRowNumber + 1).Range.Font.Fill.Type <> Microsoft.Office.Core.MsoFillType.msoFillSolid Then Q1 = False
        If MyApp.ActiveDocument.Paragraphs(iRowNumber + 1).Range.Font.DoubleStrikeThrough <> False Then Q1 = False


        '***********************
        '印刷ファイル指定新フォルダ（docx > xps > pdfファイル）
        '***********************
        Q2 = True

        ' Only the PDF's existence in the folder from GetFolderPath(CSIDL_MYDOCUMENTS) is checked; its content is
        ' not inspected.
        If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & "w05-19.pdf") = False Then Q2 = False

    End Function

    'Q20
    Private Function CheckQ520() As Boolean
        On Error Resume Next 'エラーが発生しても処理を継続

        Q1 = True

        '自動回復用ファイルの場所（大文字小文字は区別しない）
        If MyApp.Options.DefaultFilePath(word.WdDefaultFilePath.wdAutoRecoverPath).ToUpper() <> GetFolderPath(CSIDL_MYDOCUMENTS).ToUpper() & "\MOS2010履歴" Then Q1 = False

        '===============================================================
        'ウィンドウを分割（2つのウィンドウ枠）
        Q2 = True

        ' The window must be split and have exactly two panes.
        If MyApp.ActiveWindow.Split <> True Then Q2 = False
        If MyApp.ActiveWindow.Panes.Count <> 2 Then Q2 = False
    End Function
End Module
