' Grades twenty Word exercises by reading the document, window, options and files of the Word
' session held in MyApp. CheckQ4 turns a zero-based question index into one of twenty private
' checkers. Each checker records two pass/fail results in the shared Q1 and Q2 flags. It starts a
' flag at True, or at False where a pass must be earned, and clears it on any mismatch. Every
' checker runs under On Error Resume Next, so a failing Word call moves on to the next statement
' instead of ending the check. Some checkers change Word state as they run: CheckQ401 switches the
' view, CheckQ407 unprotects the document and CheckQ415 saves it.
Imports Microsoft.Office.Interop.Word

Partial Module Answer4

    Public Function CheckQ4(ByVal QuestionIndex As Int16) As Boolean

        ' The caller's index is zero-based: 0 becomes 1 and runs CheckQ401, 19 becomes 20 and runs
        ' CheckQ420. Any other value matches no Case, so no checker runs and the function keeps
        ' its default False.
        QuestionIndex = QuestionIndex + 1

        Select Case QuestionIndex
            Case 1: CheckQ4 = CheckQ401()
            Case 2: CheckQ4 = CheckQ402()
            Case 3: CheckQ4 = CheckQ403()
            Case 4: CheckQ4 = CheckQ404()
            Case 5: CheckQ4 = CheckQ405()
            Case 6: CheckQ4 = CheckQ406()
            Case 7: CheckQ4 = CheckQ407()
            Case 8: CheckQ4 = CheckQ408()
            Case 9: CheckQ4 = CheckQ409()
            Case 10: CheckQ4 = CheckQ410()
            Case 11: CheckQ4 = CheckQ411()
            Case 12: CheckQ4 = CheckQ412()
            Case 13: CheckQ4 = CheckQ413()
            Case 14: CheckQ4 = CheckQ414()
            Case 15: CheckQ4 = CheckQ415()
            Case 16: CheckQ4 = CheckQ416()
            Case 17: CheckQ4 = CheckQ417()
            Case 18: CheckQ4 = CheckQ418()
            Case 19: CheckQ4 = CheckQ419()
            Case 20: CheckQ4 = CheckQ420()

        End Select

    End Function

    ''' <summary>
    ''' Q1 grades the section layout and the closing paragraph. Q2 grades the window view and the
    ''' outline levels around the フルート heading.
    ''' </summary>
    Private Function CheckQ401() As Boolean
        On Error Resume Next
        Q1 = True
        Dim strSearch As String
        Dim i As Integer
        ' The column and text checks run only when there are exactly two sections, since
        ' Sections(2) would not exist with one.
        With MyApp.ActiveDocument

            '問題１　セクション
            If .Sections.Count <> 2 Then
                Q1 = False
            Else
                With .Sections(2)
                    With .PageSetup
                        If .TextColumns.Count <> 1 Then Q1 = False
                    End With
                End With
                ' IndexOf = 0 means the paragraph fourth from the end begins with the salon name,
                ' not merely contains it. In a 40-paragraph document that is paragraph 37.
                If .Paragraphs(.Paragraphs.Count - 3).Range.Text.IndexOf("♪USGミュージックサロン") <> 0 Then Q1 = False
            End If
            ' The view type is read before the following lines switch the window to normal view.
            ' With the steps in the other order the check would only ever see normal view.
            Q2 = True
            '問題２　アウトライン
            If MyApp.ActiveWindow.View.Type <> WdViewType.wdOutlineView Then Q2 = False

            strSearch = "【フルート】"
            MyApp.ActiveWindow.View.Type = WdViewType.wdNormalView
            With .Paragraphs
                ' Paragraphs are searched one by one, and Exit For leaves i on the first paragraph
                ' that holds 【フルート】. If none holds it, i ends at Count + 1.
                For i = 1 To .Count
                    With .Item(i).Range.Find
                        If .Execute(strSearch) = True Then Exit For
                    End With
                Next
            End With
            ' Expected pattern around i: level 2 at i − 2, i and i + 2, and body text at i − 1 and
            ' i + 1. Each heading is followed by exactly one body paragraph.
            With .Paragraphs
                If .Item(i).OutlineLevel <> WdOutlineLevel.wdOutlineLevel2 Then Q2 = False
                If .Item(i - 2).OutlineLevel <> WdOutlineLevel.wdOutlineLevel2 Then Q2 = False
                If .Item(i - 1).OutlineLevel <> WdOutlineLevel.wdOutlineLevelBodyText Then Q2 = False
                If .Item(i + 1).OutlineLevel <> WdOutlineLevel.wdOutlineLevelBodyText Then Q2 = False
                If .Item(i + 2).OutlineLevel <> WdOutlineLevel.wdOutlineLevel2 Then Q2 = False
            End With
        End With
    End Function
    ''' <summary>
    ''' Q1 grades the style options of the first table. Q2 grades the row order and the contents of
    ''' fixed rows.
    ''' </summary>
    Private Function CheckQ402() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim strBuff1 As String
        Dim strBuff2 As String
        Dim strT1 As String
        Dim strT2 As String
        Dim strT3 As String
        Dim strT4 As String

        ' Header rows must be on and must look different: row 1's shading index must differ from
        ' row 2's and must not be wdNoHighlight.
        With MyApp.ActiveDocument.Tables.Item(1)

            '問題1 表のスタイル
            If .ApplyStyleHeadingRows <> True Then
                Q1 = False
            ElseIf .Rows.Item(1).Shading.BackgroundPatternColorIndex = .Rows.Item(2).Shading.BackgroundPatternColorIndex Then
                Q1 = False
            ElseIf .Rows.Item(1).Shading.BackgroundPatternColorIndex = WdColorIndex.wdNoHighlight Then
                Q1 = False
            End If
            ' Of the remaining style options only banded rows may be on.
            If .ApplyStyleColumnBands = True Then Q1 = False
            If .ApplyStyleFirstColumn = True Then Q1 = False
            If .ApplyStyleLastColumn = True Then Q1 = False
            If .ApplyStyleLastRow = True Then Q1 = False
            If .ApplyStyleRowBands <> True Then Q1 = False

            ' Rows 2 to Count − 1 are compared with the row below by the よみ column, using text
            ' comparison. The first pair where the lower row sorts before the upper one fails Q2
            ' and ends the scan. Both texts carry the same cell-end marker, so the marker does not
            ' affect the order. After that the table must have exactly 20 rows.
            Q2 = True
            '問題2　データの並び替え
            For i = 2 To .Rows.Count - 1
                strBuff2 = .Rows.Item(i).Cells.Item(2).Range.Text
                strBuff1 = .Rows.Item(i + 1).Cells.Item(2).Range.Text
                If StrComp(strBuff1, strBuff2, CompareMethod.Text) < 0 Then
                    Q2 = False
                    Exit For
                End If
            Next
            '問題3　データの追加
            If .Rows.Count <> 20 Then Q2 = False
            For i = 1 To .Rows.Count
                strT1 = ""
                strT2 = ""
                strT3 = ""
                strT4 = ""

                ' Only rows 1–6, 8, 10, 15 and 20 have expected values. Any other row leaves strT1
                ' empty and is skipped by Continue For.
                Select Case i
                    Case 1
                        strT1 = "書籍名"
                        strT2 = "よみ"
                        strT3 = "著者"
                        strT4 = "発行"
                    Case 2
                        strT1 = "憧れの北欧インテリア"
                        strT2 = "あこがれのほくおういんてりあ"
                        strT3 = "芳川直海"
                        strT4 = "Wing出版"
                    Case 3
                        strT1 = "紫陽花"
                        strT2 = "あじさい"
                        strT3 = "浮田尚江"
                        strT4 = "行風社"
                    Case 4
                        strT1 = "インダス文明の謎"
                        strT2 = "いんだすぶんめいのなぞ"
                        strT3 = "霧島喜一郎"
                        strT4 = "大森書店"
                    Case 5
                        strT1 = "宇宙のはじまり"
                        strT2 = "うちゅうのはじまり"
                        strT3 = "横山光三"
                        strT4 = "北窓書房"
                    Case 6
                        strT1 = "海からきたグータ"
                        strT2 = "うみからきたぐーた"
                        strT3 = "北村真仲"
                        strT4 = "西井出版"
                    Case 8
                        strT1 = "丘のまちから"
                        strT2 = "おかのまちから"
                        strT3 = "秋田はるか"
                        strT4 = "日春社"
                    Case 10
                        strT1 = "今日からはじめるストレッチ"
                        strT2 = "きょうからはじめるすとれっち"
                        strT3 = "小池晴信"
                        strT4 = "健康出版"
                    Case 15
                        strT1 = "とっておきの秘湯"
                        strT2 = "とっておきのひとう"
                        strT3 = "温泉愛好会"
                        strT4 = "旅ブックス"
                    Case 20
                        strT1 = "優駿ものがたり"
                        strT2 = "ゆうしゅんものがたり"
                        strT3 = "森田秀美"
                        strT4 = "月田書房"
                End Select
                If strT1 = "" Then Continue For
                With .Rows.Item(i)
                    ' A cell's Range.Text ends with the two-character end-of-cell marker Chr(13) &
                    ' Chr(7), and Left(…, Len − 2) strips it. For example, 紫陽花 plus the marker has
                    ' length 5, and Left keeps 3 characters.
                    strBuff1 = Left(.Cells.Item(1).Range.Text, Len(.Cells.Item(1).Range.Text) - 2)
                    strBuff2 = Left(.Cells.Item(2).Range.Text, Len(.Cells.Item(2).Range.Text) - 2)
                End With
                With .Rows.Item(i)
                    ' The comparison is exact, so an extra space or a different kana in any of the
                    ' four cells fails Q2.
                    If strBuff1 <> strT1 Then Q2 = False
                    If strBuff2 <> strT2 Then Q2 = False
                    strBuff1 = Left(.Cells.Item(3).Range.Text, Len(.Cells.Item(3).Range.Text) - 2)
                    strBuff2 = Left(.Cells.Item(4).Range.Text, Len(.Cells.Item(4).Range.Text) - 2)
                    If strBuff1 <> strT3 Then Q2 = False
                    If strBuff2 <> strT4 Then Q2 = False
                End With
            Next
        End With
    End Function
    Private Function CheckQ403() As Boolean
        On Error Resume Next
        Q1 = True
        Dim strSearch As String
        Dim rngFind As Word.Range
        Dim i As Integer
        ' The page-number task reads the primary footer of section 1. The search task below reads
        ' every paragraph of the document body.
        With MyApp.ActiveDocument.Sections.Item(1).Footers.Item(WdHeaderFooterIndex.wdHeaderFooterPrimary)

            '問題1　ページ番号の削除
            With .PageNumbers
                ' The settings are read only when there is exactly one page number. It must
                ' restart at the section from 0, use full-width Arabic digits and hide the number
                ' on the first page.
                If .Count <> 1 Then
                    Q1 = False
                Else
                    If .RestartNumberingAtSection <> True Then Q1 = False
                    If .StartingNumber <> 0 Then Q1 = False
                    If .NumberStyle <> WdPageNumberStyle.wdPageNumberStyleArabicFullWidth Then Q1 = False
                    If .ShowFirstPageNumber <> False Then Q1 = False
                End If
            End With
            ' The navigation pane is detected through the command bar named Navigation.
            Q2 = True
            '問題5 箇所ジャンプ
            If MyApp.Application.CommandBars.Item("Navigation").Visible <> True Then Q2 = False
            strSearch = "荷造り"
            Dim FoundCount As String = 0
            With MyApp.ActiveDocument
                ' Find.Execute runs once per paragraph, so a paragraph holding the word twice
                ' counts once. On success the Find redefines rngFind to the match, so the font
                ' checks read the word itself rather than the whole paragraph.
                For i = 1 To .Paragraphs.Count
                    rngFind = .Paragraphs.Item(i).Range
                    With rngFind.Find
                        If .Execute(strSearch) = True Then
                            FoundCount = FoundCount + 1
                            With rngFind
                                ' The second match in document order must be bold and every other
                                ' match must not be. All matches must have automatic colour, no
                                ' italic, no underline and a size from 10 to 10.5 pt.
                                If FoundCount = 2 Then
                                    If .Font.Bold <> True Then Q2 = False
                                Else
                                    If .Font.Bold = True Then Q2 = False
                                End If
                                If .Font.Italic <> False Then Q2 = False
                                If .Font.Underline <> WdUnderline.wdUnderlineNone Then Q2 = False
                                If .Font.ColorIndex <> WdColorIndex.wdAuto Then Q2 = False
                                If .Font.Size < 10 Or .Font.Size > 10.5 Then Q2 = False
                            End With
                        End If
                    End With
                Next
            End With
            ' Seven matching paragraphs are required; any other count fails Q2 even when every
            ' font is right.
            If FoundCount <> 7 Then Q2 = False
        End With
    End Function
    Private Function CheckQ404() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim intStart As Integer
        Dim intEnd As Integer
        Dim intShape As Integer
        Dim strBuff As String
        '問題1　タブ位置
        With MyApp.ActiveDocument.Paragraphs
            ' The menu runs from the daily-lunch paragraph to the healthy-lunch paragraph. A
            ' heading that is not found leaves intEnd at Count + 1.
            For intStart = 1 To .Count
                If .Item(intStart).Range.Find.Execute("＊日替わりランチ") = True Then Exit For
            Next
            For intEnd = intStart To .Count
                If .Item(intEnd).Range.Find.Execute("＊ヘルシーランチ") = True Then Exit For
            Next
            ' The tab check below runs from intStart to intEnd inclusive, so both heading
            ' paragraphs must carry the same single tab stop as the menu lines.
            If intEnd > .Count Then Q1 = False
            ' Each menu paragraph keeps a single tab stop, right-aligned at 34 characters: 357 pt
            ' at the 10.5 pt body font, within half a character of the ruler mark.
            For i = intStart To intEnd
                With .Item(i).TabStops
                    If .Count <> 1 Then Q1 = False
                    If .Item(1).Alignment <> WdTabAlignment.wdAlignTabRight Then Q1 = False
                    If ValueCheckWithError(.Item(1).Position, 357, 5.25) = False Then Q1 = False
                End With
            Next
        End With
        Q2 = True
        '問題2　テキストボックスの折り返し
        intShape = 0
        With MyApp.ActiveDocument.Shapes
            ' The text box is recognised by its text.
            For i = 1 To .Count
                ' Clearing strBuff first keeps a shape whose text frame cannot be read (its error
                ' is skipped) from reusing the previous shape's text.
                strBuff = ""
                strBuff = .Item(i).TextFrame.TextRange.Text
                If InStr(strBuff, "ドリンクは") > 0 Then
                    intShape = i
                    Exit For
                End If
            Next
            ' When no shape holds the text, intShape stays 0 and Q2 fails here, before the wrap
            ' type is read from Item(0).
            If intShape = 0 Then Q2 = False
            If .Item(intShape).WrapFormat.Type <> WdWrapType.wdWrapTopBottom Then Q2 = False
        End With
    End Function
    Private Function CheckQ405() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim intVisible As Integer
        Dim strBuff As String
        '問題1　フッターの挿入
        strBuff = ""
        ' The footer is read as plain text, so the name may appear anywhere in it.
        strBuff = MyApp.ActiveDocument.Sections.Item(1).Footers.Item(WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text
        ' The built-in footer's text placeholder must have been replaced by the name.
        If InStr(strBuff, "自然の家") = 0 Then Q1 = False
        If InStr(strBuff, "[テキストを入力]") > 0 Then Q1 = False
        Q2 = True
        '問題2　校閲者の絞り込み
        intVisible = 0
        With MyApp.ActiveWindow.View
            If .ShowComments <> True Then Q2 = False
            ' A reviewer has no name to read, so 谷本 is taken by name and must be the only one of
            ' the document's reviewers still shown.
            If .Reviewers.Item("谷本").Visible <> True Then Q2 = False
            ' Every visible reviewer is counted, not just 谷本, so a run that leaves other reviewers
            ' shown also fails; exactly one may remain.
            For i = 1 To .Reviewers.Count
                If .Reviewers.Item(i).Visible = True Then intVisible = intVisible + 1
            Next
        End With
        If intVisible <> 1 Then Q2 = False
    End Function
    Private Function CheckQ406() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim intShape As Integer
        Dim strBuff As String
        '問題1　ワードアート
        intShape = 0
        ' The first shape whose text contains the new name is taken, and Exit For leaves strBuff
        ' holding that shape's text for the exact-match test. If nothing matched, strBuff holds
        ' the last shape's text and the exact match fails too. For example, "ブルームガーデン" & vbCr
        ' passes once the vbCr is removed.
        With MyApp.ActiveDocument.Shapes
            For i = 1 To .Count
                strBuff = ""
                strBuff = .Item(i).TextFrame.TextRange.Text
                If InStr(strBuff, "ブルームガーデン") > 0 Then
                    intShape = i
                    Exit For
                End If
            Next
            If intShape = 0 Then Q1 = False
            ' The WordArt holds the new name and nothing else.
            If Replace(strBuff, vbCr, "") <> "ブルームガーデン" Then Q1 = False
            ' Fill - Accent 2 with a double (thin-thin) outline in Accent 2.
            With .Item(intShape).TextFrame.TextRange.Font
                If .Fill.Visible <> True Then Q1 = False
                If .Fill.ForeColor.ObjectThemeColor <> WdThemeColorIndex.wdThemeColorAccent2 Then Q1 = False
                If .Line.Visible <> True Then Q1 = False
                If .Line.ForeColor.ObjectThemeColor <> WdThemeColorIndex.wdThemeColorAccent2 Then Q1 = False
                If .Line.Style <> Microsoft.Office.Core.MsoLineStyle.msoLineThinThin Then Q1 = False
            End With
        End With
        Q2 = True
        '問題2　テキストボックスの縦書き
        intShape = 0
        ' intShape is reset before the second search so that the WordArt match cannot carry over
        ' to the text-box check.
        With MyApp.ActiveDocument.Shapes
            For i = 1 To .Count
                strBuff = ""
                strBuff = .Item(i).TextFrame.TextRange.Text
                If InStr(strBuff, "6つのガーデン") > 0 Then
                    intShape = i
                    Exit For
                End If
            Next
            If intShape = 0 Then Q2 = False
            ' 縦書き is the East Asian vertical orientation.
            If .Item(intShape).TextFrame.Orientation <> Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationVerticalFarEast Then Q2 = False
        End With
    End Function
    Private Function CheckQ407() As Boolean
        On Error Resume Next
        Q1 = True
        With MyApp.ActiveDocument.Sections.Item(1).Headers.Item(WdHeaderFooterIndex.wdHeaderFooterPrimary)
            '問題1　日付フィールド
            With .Range
                ' The first header field must be a TIME field whose format uses the era pattern
                ' ggge年M月d日. A weekday code aaa found after the start of the code fails Q1.
                If .Fields.Item(1).Type <> WdFieldType.wdFieldTime Then Q1 = False
                If .Fields.Item(1).Type <> WdFieldType.wdFieldTime Then Q1 = False
                If .Fields.Item(1).Code.Text.IndexOf("ggge年M月d日") < 0 Then Q1 = False
                If .Fields.Item(1).Code.Text.IndexOf("aaa") > 0 Then Q1 = False
            End With
            ' The header may hold only the date field: no page number and no shape.
            If .PageNumbers.Count <> 0 Then Q1 = False
            If .Shapes.Count <> 0 Then Q1 = False
        End With
        ' Only protection that allows just form fields is accepted.
        Q2 = True
        '問題2　保護解除
        If MyApp.ActiveDocument.ProtectionType <> WdProtectionType.wdAllowOnlyFormFields Then
            Q2 = False
        Else
            ' Unprotect is called without a password, and the handler replaces Resume Next for
            ' this call. A document protected with a password therefore jumps to errorline and
            ' fails Q2. A successful call leaves the document unprotected.
            On Error GoTo errorline
            MyApp.ActiveDocument.Unprotect()
        End If
        ' Exit Function keeps a passing run from falling into the handler, which would clear Q2.
        Exit Function
errorline:
        Q2 = False
    End Function
    Private Function CheckQ408() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim intF As Integer
        intF = 0
        '問題8　段落の間隔
        With MyApp.ActiveDocument.Paragraphs
            For i = 1 To .Count
                If .Item(i).Style.NameLocal = "見出し 1" Then
                    intF = intF + 1
                    With MyApp.ActiveDocument.Paragraphs.Item(i)
                        If .LineUnitBefore <> 0.5 Then
                            Q1 = False
                            Exit For
                        End If
                        If .LineUnitAfter <> 0.5 Then Q1 = False
                    End With
                Else
                    With MyApp.ActiveDocument.Paragraphs.Item(i)
                        If .LineUnitBefore = 0.5 Then Q1 = False
                        If .LineUnitAfter = 0.5 Then Q1 = False
                    End With
                End If
            Next
        End With
        ' Exactly three 見出し 1 paragraphs are expected.
        If intF <> 3 Then Q1 = False
        Q2 = True
        ' The footer checks read the primary footer of section 1. The footer distance comes from
        ' the section's page setup and must be 28.35 pt (1 cm), with 2 pt as the allowed
        ' deviation.
        With MyApp.ActiveDocument.Sections.Item(1).Footers.Item(WdHeaderFooterIndex.wdHeaderFooterPrimary)
            '問題12　フッターの挿入
            With .Range
                ' The built-in footer's placeholder text must still be present, and a table or
                ' shape in the footer fails Q2.
                If .Text.IndexOf("[テキストを入力]") < 0 Then Q2 = False
                If .Tables.Count <> 0 Then Q2 = False
            End With
            If .Shapes.Count <> 0 Then Q2 = False
            With .PageNumbers
                ' There must be exactly one page number, in plain Arabic digits, with a hyphen as
                ' the chapter separator.
                If .Count <> 1 Then Q2 = False
                If .NumberStyle <> WdPageNumberStyle.wdPageNumberStyleArabic Then Q2 = False
                If .ChapterPageSeparator <> WdSeparatorType.wdSeparatorHyphen Then Q2 = False
            End With
            '問題13　フッターの位置
            If ValueCheckWithError(MyApp.ActiveDocument.Sections(1).PageSetup.FooterDistance, 28.35, 2) = False Then Q2 = False
        End With
    End Function
    Private Function CheckQ409() As Boolean
        On Error Resume Next
        Q1 = True
        Dim strBuff As String
        Dim intBuff As Integer
        '問題1　タブ文字の置換
        strBuff = vbTab
        ' strBuff was seeded with a tab, so if reading the content fails, the tab test still fails
        ' Q1 instead of passing on an empty string.
        strBuff = MyApp.ActiveDocument.Content.Text
        ' Every tab became a paragraph mark, so no tab is left in the text.
        If InStr(strBuff, vbTab) > 0 Then Q1 = False
        Q2 = True
        '問題2　見出し1の行頭文字
        ' The style is matched by its Japanese local name, like the Heading 1 check of w04-08.
        strBuff = ""
        ' intBuff starts at −1, which is not the bullet style, so a failed read of the list level
        ' fails Q2.
        intBuff = -1
        ' Level 1 of the list template attached to the 見出し 1 style holds the bullet, and its
        ' NumberFormat is the bullet character.
        With MyApp.ActiveDocument.Styles.Item("見出し 1").ListTemplate.ListLevels.Item(1)
            strBuff = .NumberFormat
            intBuff = .NumberStyle
        End With
        If intBuff <> WdListNumberStyle.wdListNumberStyleBullet Then Q2 = False
        ' The bullet library's ◆ is the Wingdings character &HF075; a typed ◆ also shows it.
        If strBuff <> ChrW(&HF075) And strBuff <> "◆" Then Q2 = False
    End Function
    Private Function CheckQ410() As Boolean
        On Error Resume Next
        Q1 = True
        ' The paragraph count is read once. It is used both for the exact count of 48 and to
        ' address the last six paragraphs from the end; with 48 paragraphs, intBuff − 5 is
        ' paragraph 43.
        Dim intBuff As Integer = MyApp.ActiveDocument.Paragraphs.Count
        '問題3　表の作成
        With MyApp.ActiveDocument
            ' The table must be converted back to text, so no table may remain and the former
            ' cells become paragraphs. The header cells are paragraphs 3 to 6 and the first course
            ' starts at 7. IndexOf = 0 requires each paragraph to begin with its text.
            If .Tables.Count > 0 Then Q1 = False
            If intBuff <> 48 Then Q1 = False
            If .Paragraphs.Item(3).Range.Text.IndexOf("コード") <> 0 Then Q1 = False
            If .Paragraphs.Item(4).Range.Text.IndexOf("コース名") <> 0 Then Q1 = False
            If .Paragraphs.Item(5).Range.Text.IndexOf("料金") <> 0 Then Q1 = False
            If .Paragraphs.Item(6).Range.Text.IndexOf("行き先") <> 0 Then Q1 = False
            If .Paragraphs.Item(7).Range.Text.IndexOf("SP0701") <> 0 Then Q1 = False
            If .Paragraphs.Item(8).Range.Text.IndexOf("会松の歴史と文化に触れる") <> 0 Then Q1 = False
            If .Paragraphs.Item(9).Range.Text.IndexOf("･･･会松史跡巡り") <> 0 Then Q1 = False
            If .Paragraphs.Item(11).Range.Text.IndexOf("4,000円") <> 0 Then Q1 = False
            If .Paragraphs.Item(12).Range.Text.IndexOf("会松城跡公園") <> 0 Then Q1 = False
            If .Paragraphs.Item(13).Range.Text.IndexOf("町並保存地区") <> 0 Then Q1 = False
            If .Paragraphs.Item(14).Range.Text.IndexOf("ふるさと玩具館") <> 0 Then Q1 = False
            If .Paragraphs.Item(intBuff - 5).Range.Text.IndexOf("5,500円") <> 0 Then Q1 = False
            If .Paragraphs.Item(intBuff - 4).Range.Text.IndexOf("西角グリーンパーク") <> 0 Then Q1 = False
            If .Paragraphs.Item(intBuff - 3).Range.Text.IndexOf("（イチゴ狩り体験）") <> 0 Then Q1 = False
            If .Paragraphs.Item(intBuff - 2).Range.Text.IndexOf("にしなハーブガーデン") <> 0 Then Q1 = False
            If .Paragraphs.Item(intBuff - 1).Range.Text.IndexOf("※料金は大人一名様（入場料、見学料等込み）") <> 0 Then Q1 = False
            If .Paragraphs.Item(intBuff).Range.Text.IndexOf("※全コース昼食付き") <> 0 Then Q1 = False
            Q2 = True
            '問題5　変更履歴の表示
            With MyApp.ActiveWindow.View
                ' Comments must be shown and revisions drawn inline rather than in balloons.
                If .ShowComments <> True Then Q2 = False
                If .RevisionsMode <> WdRevisionsMode.wdInLineRevisions Then Q2 = False
            End With
        End With
    End Function
    Private Function CheckQ411() As Boolean
        On Error Resume Next
        Q1 = True
        ' Q1 needs only automatic hyphenation switched on for the document.
        If MyApp.ActiveDocument.AutoHyphenation <> True Then Q1 = False

        Q2 = True
        '問題12　自動ハイフネーション
        With MyApp.ActiveDocument
            ' Q2 also needs it on, with hyphenation turned off for paragraph 1 and kept for
            ' paragraph 2. The ElseIf chain stops at the first test that fails.
            If .AutoHyphenation <> True Then
                Q2 = False
            ElseIf .Paragraphs.Item(1).Hyphenation <> False Then
                Q2 = False
            ElseIf .Paragraphs.Item(2).Hyphenation = False Then
                Q2 = False
            End If
        End With
    End Function
    Private Function CheckQ412() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim intLink As Integer
        Dim strBuff As String
        Dim strSearch As String
        '問題1　表の配置
        With MyApp.ActiveDocument
            If .Tables.Count = 0 Then Q1 = False
            ' The first table sits on page 1.
            With .Tables.Item(1).Rows
                ' Right alignment and text wrapping are both read from the Rows of table 1.
                If .Alignment <> WdRowAlignment.wdAlignRowRight Then Q1 = False
                If .WrapAroundText <> True Then Q1 = False
            End With
        End With
        Q2 = True
        '問題2　ハイパーリンク
        strSearch = "★ポイントカード使用上のご注意はこちら★"
        intLink = 0
        With MyApp.ActiveDocument.Hyperlinks
            ' Each hyperlink whose displayed text contains the phrase is counted and checked.
            ' Exactly one must exist, with an empty Address and a SubAddress that contains the
            ' heading text.
            For i = 1 To .Count
                strBuff = ""
                strBuff = .Item(i).Range.Text
                If InStr(strBuff, strSearch) > 0 Then
                    intLink = intLink + 1
                    ' A link to a heading stays in the document and targets the heading's
                    ' bookmark, whose name carries the heading text.
                    If .Item(i).Address <> "" Then Q2 = False
                    If InStr(.Item(i).SubAddress, "ポイントカード使用上の注意") = 0 Then Q2 = False
                End If
            Next
        End With
        If intLink <> 1 Then Q2 = False
    End Function

    Private Function CheckQ413() As Boolean
        On Error Resume Next
        Q1 = True
        Dim strBuff As String
        Dim strSearch As String
        Dim i As Integer
        '問題14　スペルミスを自動修正
        With MyApp.ActiveDocument
            ' The option to ignore uppercase words must be off. Q2 is set to False before the
            ' early exit, so a failed Q1 also leaves Q2 failed without reading anything else.
            If MyApp.Options.IgnoreUppercase <> False Then Q1 = False
            Q2 = False
            If Q1 = False Then Exit Function
            strSearch = " ENJY "
            strBuff = " ENJOY "
            ' The loop walks the last six paragraphs from the end; with 30 paragraphs it tries 30
            ' down to 25. On a match, i stays on that paragraph and Q2 becomes True. With no
            ' match, i ends at Count − 6 and Q2 stays False.
            For i = .Paragraphs.Count To .Paragraphs.Count - 5 Step -1
                If .Paragraphs.Item(i).Range.Find.Execute(strBuff) = True Then
                    Q2 = True
                    Exit For
                End If
            Next

            ' The misspelling is searched for in the same paragraph. The spaces around both
            ' strings keep each match to a whole word.
            If .Paragraphs.Item(i).Range.Find.Execute(strSearch) = True Then Q2 = False

            ' Spelling must have been checked and no spelling errors may remain.
            If .SpellingChecked <> True Then Q2 = False
            If .SpellingErrors.Count <> 0 Then Q2 = False
        End With
    End Function

    Private Function CheckQ414() As Boolean
        On Error Resume Next
        Q1 = True
        With MyApp.ActiveDocument.Sections(1).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary)
            '問題16　フッターの削除
            If .PageNumbers.Count <> 0 Then Q1 = False
            ' An empty footer reads either as nothing or as a single paragraph mark.
            If .Range.Text <> "" And .Range.Text <> Chr(13) Then Q1 = False
            If .Shapes.Count <> 0 Then Q1 = False
            Q2 = True
            '問題43　背景
            With MyApp.ActiveDocument.Background
                ' The background must be a visible fill in the Accent 6 theme colour with
                ' SchemeColor 665, and TintAndShade must be 0.8 with 0.01 allowed deviation.
                If .Fill.Visible <> True Then Q2 = False
                If .Fill.ForeColor.ObjectThemeColor <> WdThemeColorIndex.wdThemeColorAccent6 Then Q2 = False
                If .Fill.ForeColor.SchemeColor <> 665 Then Q2 = False
                If ValueCheckWithError(.Fill.ForeColor.TintAndShade, 0.8, 0.01) <> True Then Q2 = False
            End With
        End With
    End Function

    Private Function CheckQ415() As Boolean
        On Error Resume Next

        Dim strSearch As String
        Dim rng1 As Word.Range
        Dim rng2 As Word.Range
        Dim strText As String
        Dim strHead As String
        Dim strEND As String
        Dim strOpenXML As String

        ' Q1 starts False here and becomes True only when the title of the piece is found.
        Q1 = False
        strSearch = "モーツァルト：ピアノ・ソナタ"
        Dim i As Integer

        With MyApp.ActiveDocument
            ' The search starts at paragraph 10. If the title is not found, i ends at Count + 1
            ' and the reads below go past the last paragraph.
            For i = 10 To .Paragraphs.Count
                If .Paragraphs.Item(i).Range.Find.Execute(strSearch) = True Then
                    Q1 = True
                    Exit For
                End If
            Next
            rng1 = .Paragraphs.Item(i).Range
            ' Find.Execute shrinks rng1 to the match 331, so rng1.Start is its first digit and
            ' rng2 covers the two characters just before it.
            With rng1.Find
                If .Execute("331") <> True Then Q1 = False
            End With
            rng2 = .Range(rng1.Start - 2, rng1.Start)
        End With

        With rng2
            strEND = .Text
            ' The first of the two characters must be a period (IndexOf = 0), so the text must
            ' read ".", then the space, then 331.
            If strEND.IndexOf(".") <> 0 Then Q1 = False
            strText = Right(strEND, 1)
            ' The second must be the non-breaking space, U+00A0 (its ANSI code is 63 only where
            ' the code page lacks it, as on Japanese Windows).
            If AscW(strText) <> 160 Then Q1 = False
        End With
        Q2 = True
        With MyApp.ActiveDocument
            ' The document is saved before WordOpenXML is read, which writes the file to disk as
            ' part of the check.
            .Save()
            strOpenXML = .WordOpenXML
        End With
        With MyApp
            ' Each string is searched as a fixed substring anywhere in the package. The XML must
            ' hold the artistic pencil sketch effect and an accent1 scheme colour carrying a 45%
            ' shade and 135% saturation modulation.
            strEND = ":artisticPencilSketch/>"
            strHead = "<a:schemeClr val=""accent1"">"
            strText = "<a:shade val=""45000""/><a:satMod val=""135000""/>"
            If strOpenXML.IndexOf(strEND) < 0 Then Q2 = False
            If strOpenXML.IndexOf(strHead) < 0 Then Q2 = False
            If strOpenXML.IndexOf(strText) < 0 Then Q2 = False
        End With
    End Function

    Private Function CheckQ416() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        With MyApp.ActiveDocument.Tables.Item(1)
            ' Q1 needs four columns with the first 56.7 pt (2 cm) wide and 2 pt allowed deviation.
            ' Row 1 column 2 must hold 書籍名, row 2 column 2 must hold 優駿ものがたり, and the table must
            ' have twenty rows.
            If .Columns.Count <> 4 Then Q1 = False
            If ValueCheckWithError(.Columns.Item(1).Width, 56.7, 2) <> True Then Q1 = False
            If .Rows.Item(1).Cells.Item(2).Range.Text.IndexOf("書籍名") < 0 Then Q1 = False
            If .Rows.Item(2).Cells.Item(2).Range.Text.IndexOf("優駿ものがたり") < 0 Then Q1 = False
            If .Rows.Count() <> 20 Then Q1 = False
            Q2 = True
            '問題3　箇条書きタグの設定
            With MyApp.ActiveDocument
                ' Q2 needs the table still in four columns and a single list in the document with
                ' 19 list paragraphs, one for each data row under the header.
                If .Tables.Item(1).Columns.Count <> 4 Or .Lists.Count <> 1 Then
                    Q2 = False
                Else
                    If .ListParagraphs.Count <> 19 Then Q2 = False
                    With .Lists.Item(1).Range.ListFormat
                        ' The list must use mixed numbering, start with the full-width string １.
                        ' and have the value 1.
                        If .ListType <> WdListType.wdListMixedNumbering Then Q2 = False
                        If .ListString <> "１." Then Q2 = False
                        If .ListValue <> 1 Then Q2 = False
                    End With
                    ' The first numbered paragraph must start at character 21 of the document,
                    ' with 2 characters allowed deviation.
                    If ValueCheckWithError(.Lists.Item(1).ListParagraphs.Item(1).Range.Start, 21, 2) <> True Then Q2 = False
                    For i = 1 To 19
                        With .Lists.Item(1).ListParagraphs.Item(i)
                            ' A paragraph whose text starts with Chr(13) has no content before its
                            ' mark, so each of the 19 items must hold text.
                            If .Range.Text.IndexOf(Chr(13)) <> 0 Then Q2 = False
                        End With
                    Next
                End If
            End With
        End With

    End Function

    Private Function CheckQ417() As Boolean
        On Error Resume Next
        Dim strSearch As String
        Dim i As Integer
        Dim Limit As Integer
        Dim str1 As String
        Q1 = False
        strSearch = "利用条件"
        With MyApp.ActiveDocument
            ' Documents of more than 130 paragraphs start the search at paragraph 10, shorter ones
            ' at 5. Paragraphs of 4 characters or fewer are skipped.
            If .Paragraphs.Count > 130 Then
                Limit = 10
            Else
                Limit = 5
            End If
            For i = Limit To .Paragraphs.Count
                If Len(.Paragraphs.Item(i).Range.Text) > 4 Then
                    With .Paragraphs.Item(i).Range.Find
                        If .Execute(strSearch) = True Then
                            Q1 = True
                            Exit For
                        End If
                    End With
                End If
            Next
        End With
        ' Chr(12) is Word's manual page break character. The paragraph just before the heading
        ' must hold one, and so must paragraph i − 2 or i − 3. If the heading was not found, i is
        ' Count + 1 and these reads fall past the end.
        With MyApp.ActiveDocument.Paragraphs.Item(i - 1)
            If .Range.Text.IndexOf(Chr(12)) < 0 Then Q1 = False
        End With
        With MyApp.ActiveDocument
            With .Paragraphs
                If .Item(i - 2).Range.Text.IndexOf(Chr(12)) < 0 And .Item(i - 3).Range.Text.IndexOf(Chr(12)) < 0 Then Q1 = False
            End With
        End With

        With MyApp.ActiveDocument
            Q2 = True
            ' Q2 needs exactly one table of contents. Paragraph 3 must contain 目次, and paragraph 4
            ' must contain the 利用条件 entry followed by a tab.
            If .TablesOfContents.Count <> 1 Then
                Q2 = False
            Else
                str1 = .TablesOfContents.Item(1).Range.Text
                If .Paragraphs.Item(3).Range.Text.IndexOf("目次") < 0 Then Q2 = False
                ' Each heading followed by a tab shows it is listed as an entry with a page
                ' number. The ElseIf chain stops at the first missing heading.
                If str1.IndexOf("利用条件" & Chr(9)) < 0 Then
                    Q2 = False
                ElseIf str1.IndexOf("利用可能日" & Chr(9)) < 0 Then
                    Q2 = False
                ElseIf str1.IndexOf("利用料金" & Chr(9)) < 0 Then
                    Q2 = False
                ElseIf str1.IndexOf("主な施設" & Chr(9)) < 0 Then
                    Q2 = False
                ElseIf str1.IndexOf("利用手続きの流れ" & Chr(9)) < 0 Then
                    Q2 = False
                End If
                ' Any occurrence of 宿泊施設 after the first character of the contents fails Q2.
                If str1.IndexOf("宿泊施設") > 0 Then Q2 = False
                With .TablesOfContents.Item(1)
                    ' The entries must use the middle-dot tab leader.
                    If .TabLeader <> WdTabLeader.wdTabLeaderMiddleDot Then Q2 = False
                End With
                If .Paragraphs(4).Range.Text.IndexOf("利用条件" & Chr(9)) < 0 Then Q2 = False
            End If
        End With
    End Function

    Private Function CheckQ418() As Boolean
        On Error Resume Next
        Q1 = True
        Dim strOpenXML As String
        Dim strFile As String
        '問題1　テーマのフォントと効果
        strOpenXML = ""
        ' strOpenXML is cleared first, so a failed read leaves an empty string that contains
        ' neither scheme name.
        strOpenXML = MyApp.ActiveDocument.WordOpenXML
        ' The theme part names its font scheme and its effect (format) scheme. The galleries
        ' show Angles as アングル and Straw as ストロー.
        If strOpenXML.IndexOf("<a:fontScheme name=""Angles""") < 0 And strOpenXML.IndexOf("<a:fontScheme name=""アングル""") < 0 Then Q1 = False
        If strOpenXML.IndexOf("<a:fmtScheme name=""Straw""") < 0 And strOpenXML.IndexOf("<a:fmtScheme name=""ストロー""") < 0 Then Q1 = False
        Q2 = True
        '問題2　テーマの保存
        ' The default folder for themes is Document Themes under the user templates folder.
        strFile = MyApp.Options.DefaultFilePath(WdDefaultFilePath.wdUserTemplatesPath) & "\Document Themes\チラシ用.thmx"
        ' The theme must have been saved as チラシ用.thmx in that folder.
        If FileExist(strFile) = False Then Q2 = False
    End Function

    Private Function CheckQ419() As Boolean
        On Error Resume Next
        With MyApp
            ' With no document open both questions fail at once, since every later check reads
            ' ActiveDocument.
            If .Documents.Count = 0 Then
                Q1 = False
                Q2 = False
                Exit Function
            End If
        End With
        Q1 = True

        '問題20　データファイルの選択
        With MyApp.ActiveDocument.MailMerge.DataSource
            ' The data source must be the workbook 住所録.xlsx, queried on its Sheet1$ worksheet.
            If .Name.IndexOf("住所録.xlsx") < 0 Then Q1 = False
            If .QueryString.IndexOf("Sheet1$") < 0 Then Q1 = False
        End With
        '問題21　結合フィールドの挿入
        With MyApp.ActiveDocument.MailMerge
            ' There must be exactly 47 merge fields, and the first three must be 郵便番号, 住所 and 氏名
            ' in that order.
            If .Fields.Count <> 47 Then
                Q1 = False
            Else
                If .Fields.Item(1).Type <> WdFieldType.wdFieldMergeField Then Q1 = False
                If .Fields.Item(1).Code.Text.IndexOf("MERGEFIELD") < 0 Then Q1 = False
                If .Fields.Item(1).Code.Text.IndexOf("郵便番号") < 0 Then Q1 = False
                If .Fields.Item(2).Code.Text.IndexOf("住所") < 0 Then Q1 = False
                If .Fields.Item(3).Code.Text.IndexOf("氏名") < 0 Then Q1 = False
            End If
        End With

        ' Q2 starts from the field result, so a failed field step also fails Q2. The checks that
        ' follow clear only Q1, except the last two.
        Q2 = Q1
        With MyApp.ActiveDocument
            ' The page must be A4 and the main document type mailing labels. Paragraph 3 must be
            ' empty, and paragraph 4 must hold a full-width space before 様.
            If .Sections.Item(1).PageSetup.PaperSize <> WdPaperSize.wdPaperA4 Then Q1 = False
            With .MailMerge
                If .MainDocumentType <> WdMailMergeMainDocType.wdMailingLabels Then Q1 = False
                If .Fields.Item(1).Code.Text.IndexOf("MERGEFIELD") < 0 Then Q1 = False
            End With
            If .Paragraphs.Item(3).Range.Text <> Chr(13) Then Q1 = False
            If .Paragraphs.Item(4).Range.Text.IndexOf("　様") < 0 Then Q1 = False
            With .MailMerge
                ' Q2 needs merged results shown instead of field codes and the Mail Merge Panes
                ' command bar visible.
                If .ViewMailMergeFieldCodes <> False Then Q2 = False
            End With
            If MyApp.CommandBars.Item("Mail Merge Panes").Visible <> True Then Q2 = False
        End With
    End Function

    Private Function CheckQ420() As Boolean
        On Error Resume Next
        Q1 = True
        Dim i As Integer
        Dim strFile As String
        With MyApp.ActiveDocument.Tables.Item(1)
            ' For each of the four header cells, the bottom border must be a double 0.5 pt line.
            ' The top, left and right borders of those cells must not be double, and neither may
            ' the bottom border of the cell below in row 2.
            For i = 1 To 4
                If MyApp.ActiveDocument.Tables.Item(1).Rows.Item(1).Cells.Item(i).Range.Borders.Item(WdBorderType.wdBorderBottom).LineStyle <> WdLineStyle.wdLineStyleDouble Then Q1 = False
                If MyApp.ActiveDocument.Tables.Item(1).Rows.Item(1).Cells.Item(i).Range.Borders.Item(WdBorderType.wdBorderBottom).LineWidth <> WdLineWidth.wdLineWidth050pt Then Q1 = False
                If MyApp.ActiveDocument.Tables.Item(1).Rows.Item(1).Cells.Item(i).Range.Borders.Item(WdBorderType.wdBorderTop).LineStyle = WdLineStyle.wdLineStyleDouble Then Q1 = False
                If MyApp.ActiveDocument.Tables.Item(1).Rows.Item(1).Cells.Item(i).Range.Borders.Item(WdBorderType.wdBorderLeft).LineStyle = WdLineStyle.wdLineStyleDouble Then Q1 = False
                If MyApp.ActiveDocument.Tables.Item(1).Rows.Item(1).Cells.Item(i).Range.Borders.Item(WdBorderType.wdBorderRight).LineStyle = WdLineStyle.wdLineStyleDouble Then Q1 = False
                If MyApp.ActiveDocument.Tables.Item(1).Rows.Item(2).Cells.Item(i).Range.Borders.Item(WdBorderType.wdBorderBottom).LineStyle = WdLineStyle.wdLineStyleDouble Then Q1 = False
            Next
            ' Row 8 column 2 must have no diagonal-up line.
            If MyApp.ActiveDocument.Tables.Item(1).Rows.Item(8).Cells.Item(2).Range.Borders.Item(WdBorderType.wdBorderDiagonalUp).LineStyle <> WdLineStyle.wdLineStyleNone Then Q1 = False

            Q2 = True
            '問題6　データの入力
            strFile = GetFolderPath(CSIDL_MYDOCUMENTS) & "\請求書.doc"
            ' The document must be saved under this name, and the file must exist in the folder
            ' returned by GetFolderPath(CSIDL_MYDOCUMENTS).
            If MyApp.ActiveDocument.Name.IndexOf("請求書.") < 0 Then Q2 = False
            If FileExist(strFile) = False Then Q2 = False
        End With
    End Function

End Module
