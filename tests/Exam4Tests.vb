' Exam 4: each question graded on the document that the correct work leaves, then the rules the
' graders rest on (exact counts, tolerance edges, tasks tied together, wrong settings), and
' untouched documents.
Public Class Exam4Tests
    Implements IDisposable

    ' Files a test saves where the learner saves them; removed after the test.
    Private ReadOnly made As New List(Of String)

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In made
            If File.Exists(f) Then File.Delete(f)
        Next
    End Sub

    Private Function Keep(file As String) As String
        file = file.Replace("\"c, Path.DirectorySeparatorChar)
        made.Add(file)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Return file
    End Function

    Private Shared Function Para(doc As Word.Document, text As String) As Word.Paragraph
        For Each p As Word.Paragraph In doc.Paragraphs
            If p.Range.Text.Contains(text) Then Return p
        Next
        Return Nothing
    End Function

    ' Grades question q of exam 4 and gives its tasks' results.
    Private Shared Function Results(q As Integer) As String
        Grade(4, q)
        Return If(Q1, "○", "×") & If(Q2, "○", "×")
    End Function

    ' A table in place of the empty paragraph n; each row is its cells joined by "|".
    Private Shared Function AddTable(doc As Word.Document, n As Integer, rows As IList(Of String)) As Word.Table
        Dim r = doc.Paragraphs(n).Range
        r.Collapse()
        Dim t = doc.Tables.Add(r, rows.Count, rows(0).Split("|"c).Length)
        For i = 1 To rows.Count
            Dim cells = rows(i - 1).Split("|"c)
            For c = 1 To cells.Length
                Dim cr = t.Cell(i, c).Range
                doc.Range(cr.Start, cr.End - 2).Text = cells(c - 1)
            Next
        Next
        Return t
    End Function

    ' w04-01: the school block after a section break; 【フルート】 a level down in outline view.
    Private Shared Function Doc401(solved As Boolean) As Word.Document
        Dim doc = NewDoc("音楽教室のご案内", "【ピアノ】", "個人レッスン", "【フルート】", "グループレッスン", "【バイオリン】",
                         "♪USGスクール", "♪USGミュージックサロン", "〒100-0001 東京都", "TEL：03-0000-0000", "E-mail：music@usg.xxx.com")
        Dim r = Para(doc, "♪USGスクール").Range
        r.Collapse()
        r.InsertBreak(Word.WdBreakType.wdSectionBreakContinuous)
        doc.Sections(2).PageSetup.TextColumns.SetCount(If(solved, 1, 2))
        Para(doc, "【ピアノ】").OutlineLevel = Word.WdOutlineLevel.wdOutlineLevel2
        Para(doc, "【バイオリン】").OutlineLevel = Word.WdOutlineLevel.wdOutlineLevel2
        Para(doc, "【フルート】").OutlineLevel = If(solved, Word.WdOutlineLevel.wdOutlineLevel2, Word.WdOutlineLevel.wdOutlineLevel1)
        If solved Then MyApp.ActiveWindow.View.Type = Word.WdViewType.wdOutlineView
        Return doc
    End Function

    ' The book list of w04-02 sorted by よみ: the rows the grader samples and others between them.
    Private Shared Function Books() As List(Of String)
        Dim rows As New List(Of String) From {"書籍名|よみ|著者|発行", "憧れの北欧インテリア|あこがれのほくおういんてりあ|芳川直海|Wing出版",
            "紫陽花|あじさい|浮田尚江|行風社", "インダス文明の謎|いんだすぶんめいのなぞ|霧島喜一郎|大森書店", "宇宙のはじまり|うちゅうのはじまり|横山光三|北窓書房",
            "海からきたグータ|うみからきたぐーた|北村真仲|西井出版", "駅前|えきまえ", "丘のまちから|おかのまちから|秋田はるか|日春社", "風|かぜ",
            "今日からはじめるストレッチ|きょうからはじめるすとれっち|小池晴信|健康出版", "雲|くも", "欅|けやき", "木漏れ日|こもれび", "桜|さくら",
            "とっておきの秘湯|とっておきのひとう|温泉愛好会|旅ブックス", "夏|なつ", "春|はる", "冬|ふゆ", "湖|みずうみ", "優駿ものがたり|ゆうしゅんものがたり|森田秀美|月田書房"}
        Return rows.Select(Function(r) If(r.Split("|"c).Length = 2, r & "|某|某社", r)).ToList()
    End Function

    ' w04-02: the header row styled (its own shading), the rows sorted by よみ. Untouched: no
    ' header row style, 紫陽花 before 憧れの北欧インテリア.
    Private Shared Function Doc402(solved As Boolean) As Word.Table
        Dim rows = Books()
        If Not solved Then rows.Reverse(1, 2)
        Dim t = AddTable(NewDoc("蔵書一覧", ""), 2, rows)
        t.ApplyStyleHeadingRows = solved
        t.ApplyStyleFirstColumn = False
        If solved Then t.Rows(1).Shading.BackgroundPatternColorIndex = Word.WdColorIndex.wdBlue
        Return t
    End Function

    ' w04-03: page numbers restarted so page 2 shows １; the second 荷造り bold.
    Private Shared Function Doc403(solved As Boolean) As Word.Document
        Dim doc = NewDoc("引越しの準備", "荷造りの前に", "荷造り", "荷造りの道具", "当日の荷造り", "荷造りのコツ", "荷造りが終わったら", "荷造り表")
        If solved Then
            With doc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers
                .Add()
                .RestartNumberingAtSection = True
                .StartingNumber = 0
                .NumberStyle = Word.WdPageNumberStyle.wdPageNumberStyleArabicFullWidth
                .ShowFirstPageNumber = False
            End With
            MyApp.CommandBars("Navigation").Visible = True
            doc.Paragraphs(3).Range.Font.Bold = True
        End If
        Return doc
    End Function

    ' w04-04: the lunch menu keeps a right tab at 34 characters (357 pt); the drinks text box wraps
    ' top and bottom. Untouched: a left tab at 10 and a right tab at 30 characters.
    Private Shared Function Doc404(solved As Boolean, Optional rightTab As Single = 357) As Word.Document
        Dim doc = NewDoc("ランチメニュー", "＊日替わりランチ" & vbTab & "スープ付き" & vbTab & "800円", "＊パスタランチ" & vbTab & "サラダ付き" & vbTab & "900円",
                         "＊ヘルシーランチ" & vbTab & "雑穀ご飯" & vbTab & "850円", "営業時間　11:00～14:00")
        With doc.Range(Para(doc, "＊日替わりランチ").Range.Start, Para(doc, "＊ヘルシーランチ").Range.End).ParagraphFormat.TabStops
            If Not solved Then .Add(105, Word.WdTabAlignment.wdAlignTabLeft)
            .Add(If(solved, rightTab, 315), Word.WdTabAlignment.wdAlignTabRight)
        End With
        Dim box = doc.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 50, 600, 300, 40)
        box.TextFrame.TextRange.Text = "ドリンクは＋100円でお付けします"
        If solved Then box.WrapFormat.Type = Word.WdWrapType.wdWrapTopBottom
        Return doc
    End Function

    ' w04-05: 自然の家 typed into the built-in footer; only 谷本's comments shown.
    Private Shared Function Doc405(solved As Boolean) As Word.Document
        Dim doc = NewDoc("自然の家　利用案内", "キャンプ場の予約", "バーベキュー広場")
        doc.Comments.Add(FindRange(doc, "キャンプ場"), "日程を確認").Author = "谷本"
        doc.Comments.Add(FindRange(doc, "広場"), "写真を追加").Author = "佐藤"
        doc.Comments.Add(FindRange(doc, "予約"), "料金も記載").Author = "谷本"
        If solved Then
            doc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = "自然の家"
            MyApp.ActiveWindow.View.Reviewers("佐藤").Visible = False
        End If
        Return doc
    End Function

    ' w04-06: the WordArt reads ブルームガーデン in accent 2 with a double accent 2 outline; the
    ' 6つのガーデン text box is written vertically.
    Private Shared Function Doc406(solved As Boolean) As Word.Document
        Dim doc = NewDoc("ガーデンのご案内", "季節の花をお楽しみください。")
        Dim art = doc.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 100, 20, 300, 60)
        art.TextFrame.TextRange.Text = If(solved, "ブルームガーデン", "タイトル")
        If solved Then
            With art.TextFrame.TextRange.Font
                .Fill.ForeColor.ObjectThemeColor = Word.WdThemeColorIndex.wdThemeColorAccent2
                .Line.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                .Line.ForeColor.ObjectThemeColor = Word.WdThemeColorIndex.wdThemeColorAccent2
                .Line.Style = Microsoft.Office.Core.MsoLineStyle.msoLineThinThin
            End With
        End If
        Dim box = doc.Shapes.AddTextbox(If(solved, Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationVerticalFarEast, Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal), 400, 500, 80, 200)
        box.TextFrame.TextRange.Text = "6つのガーデン"
        Return doc
    End Function

    ' w04-07: an era date field on the left of the header; protected for form fields, no password.
    Private Shared Function Doc407(solved As Boolean) As Word.Document
        Dim doc = NewDoc("申込書", "氏名：", "住所：")
        If solved Then
            doc.Fields.Add(doc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range, Text:="TIME \@ ""ggge年M月d日""")
            doc.Protect(Word.WdProtectionType.wdAllowOnlyFormFields)
        End If
        Return doc
    End Function

    ' w04-08: the three Heading 1 paragraphs 0.5 lines before and after; the Alphabet footer 10 mm up.
    Private Shared Function Doc408(Optional headings As Integer = 3) As Word.Document
        Dim doc = NewDoc("社内報", "総務部より", "本文", "営業部より", "本文", "開発部より", "本文", "編集後記")
        For Each title In {"総務部より", "営業部より", "開発部より", "編集後記"}.Take(headings)
            Dim p = Para(doc, title)
            p.Style = Word.WdBuiltinStyle.wdStyleHeading1
            p.LineUnitBefore = 0.5
            p.LineUnitAfter = 0.5
        Next
        With doc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary)
            .Range.Text = "[テキストを入力]"
            .PageNumbers.Add()
        End With
        doc.Sections(1).PageSetup.FooterDistance = 28.35
        Return doc
    End Function

    ' w04-09: every tab replaced by a paragraph mark; Heading 1 shows the ◆ of the bullet library.
    Private Shared Function Doc409(solved As Boolean, Optional bullet As String = ChrW(&HF075)) As Word.Document
        Dim doc = NewDoc("講座案内", "日時" & vbTab & "5月10日", "会場" & vbTab & "市民会館", "持ち物", "筆記用具" & vbTab & "上履き")
        Para(doc, "講座案内").Style = Word.WdBuiltinStyle.wdStyleHeading1
        Para(doc, "持ち物").Style = Word.WdBuiltinStyle.wdStyleHeading1
        If solved Then
            doc.Content.Find.Execute(FindText:=vbTab, ReplaceWith:=vbCr, Replace:=Word.WdReplace.wdReplaceAll)
            Dim list = MyApp.ListGalleries(Word.WdListGalleryType.wdBulletGallery).ListTemplates(1)
            list.ListLevels(1).NumberFormat = bullet
            list.ListLevels(1).NumberStyle = Word.WdListNumberStyle.wdListNumberStyleBullet
            doc.Styles("見出し 1").LinkToListTemplate(list, 1)
        End If
        Return doc
    End Function

    ' w04-12: the page-1 table right-aligned with wrapping; the ★ line linked to the heading.
    Private Shared Function Doc412(solved As Boolean, Optional address As String = "") As Word.Document
        Dim doc = NewDoc("ポイントカードのご案内", "", "ポイントは次回から使えます。", "★ポイントカード使用上のご注意はこちら★", "ポイントカード使用上の注意", "紛失時は再発行できません。")
        Dim t = AddTable(doc, 2, {"ランク|特典", "ゴールド|10%"})
        If solved Then
            t.Rows.Alignment = Word.WdRowAlignment.wdAlignRowRight
            t.Rows.WrapAroundText = True
            doc.Hyperlinks.Add(FindRange(doc, "★ポイントカード使用上のご注意はこちら★"), address, "_ポイントカード使用上の注意")
        End If
        Return doc
    End Function

    ' w04-14: header and footer removed; page colour orange accent 6 lighter by tint (80% asked;
    ' Word reads its scheme colour as 665). Untouched: a footer with a page number, no colour.
    Private Shared Function Doc414(tint As Single) As Word.Document
        Dim doc = NewDoc("秋の味覚フェア")
        If tint = 0 Then
            doc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add()
            Return doc
        End If
        With doc.Background.Fill.ForeColor
            .ObjectThemeColor = Word.WdThemeColorIndex.wdThemeColorAccent6
            .SchemeColor = 665
            .TintAndShade = tint
        End With
        Return doc
    End Function

    ' w04-16: a numbered first column 20 mm wide before 書籍名; its data cells numbered １. to １９.
    Private Shared Function Doc416(Optional width As Single = 56.7) As Word.Document
        Dim doc = NewDoc("新着図書一覧", "")
        Dim rows = Books().Skip(1).Reverse().Select(Function(r) "|" & r.Split("|"c)(0) & "|" & r.Split("|"c)(2) & "|" & r.Split("|"c)(3)).ToList()
        rows.Insert(0, "|書籍名|著者|発行")
        Dim t = AddTable(doc, 2, rows)
        t.Columns(1).Width = width
        ' A new number format, full-width "１.", on level 1 of a hybrid list (its level 2 a bullet),
        ' continued down the column.
        Dim list = MyApp.ListGalleries(Word.WdListGalleryType.wdOutlineNumberGallery).ListTemplates(1)
        list.ListLevels(1).NumberStyle = Word.WdListNumberStyle.wdListNumberStyleArabicFullWidth
        list.ListLevels(2).NumberStyle = Word.WdListNumberStyle.wdListNumberStyleBullet
        For i = 2 To 20
            t.Cell(i, 1).Range.ListFormat.ApplyListTemplate(list, ContinuePreviousList:=i > 2)
        Next
        Return doc
    End Function

    ' w04-17: a page break (a paragraph of its own) before 利用条件, after the one ending page 1; a
    ' TOC of level 1 with middle-dot leaders under 目次.
    Private Shared Function Doc417(solved As Boolean) As Word.Document
        Dim breaks = If(solved, {vbFormFeed, vbFormFeed}, {vbFormFeed})
        Dim doc = NewDoc({"施設利用のご案内", "", "目次", ""}.Concat(breaks).Concat({"利用条件", "18歳以上", "利用可能日", "毎日", "利用料金", "無料", "主な施設", "宿泊施設", "利用手続きの流れ"}).ToArray())
        For Each h In {"利用条件", "利用可能日", "利用料金", "主な施設", "利用手続きの流れ"}
            Para(doc, h).Style = Word.WdBuiltinStyle.wdStyleHeading1
        Next
        Para(doc, "宿泊施設").Style = Word.WdBuiltinStyle.wdStyleHeading2
        If solved Then
            doc.TablesOfContents.Add(doc.Paragraphs(4).Range, UpperHeadingLevel:=1, LowerHeadingLevel:=1).TabLeader = Word.WdTabLeader.wdTabLeaderMiddleDot
        End If
        Return doc
    End Function

    ' w04-18: theme fonts Angles and effects Straw; the theme saved as チラシ用 in Document Themes.
    Private Function Doc418(solved As Boolean, Optional fonts As String = "Angles") As Word.Document
        Dim doc = NewDoc("春のセール", "全品10%オフ")
        If solved Then
            doc.DocumentTheme.ThemeFontScheme.Load(ThemeFile(fonts & ".xml", "a:fontScheme", fonts))
            doc.DocumentTheme.ThemeEffectScheme.Load(ThemeFile("Straw.eftx", "a:fmtScheme", "Straw"))
            File.WriteAllText(Keep(MyApp.Options.DefaultFilePath(Word.WdDefaultFilePath.wdUserTemplatesPath) & "\Document Themes\チラシ用.thmx"), "theme")
        End If
        Return doc
    End Function

    ' A theme scheme file as Office ships them (Theme Fonts\*.xml, Theme Effects\*.eftx), named in its
    ' scheme element.
    Private Function ThemeFile(name As String, tag As String, scheme As String) As String
        Dim f = Keep(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & "-" & name))
        File.WriteAllText(f, "<" & tag & " xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" name=""" & scheme & """/>")
        Return f
    End Function

    ' w04-19 (a new document): A-ONE 26503 labels, 12 a sheet: 郵便番号, 住所, a blank line and
    ' 氏名　様, each label after the first led by a NEXT field (47 merge fields); merged data shown.
    Private Shared Function Doc419(Optional source As String = "住所録.xlsx") As Word.Document
        Dim label = {"{郵便番号}", "{住所}", "", "{氏名}　様"}
        Dim lines As New List(Of String)(label)
        For i = 2 To 12
            lines.Add("{NEXT}" & label(0))
            lines.AddRange(label.Skip(1))
        Next
        Dim doc = NewDoc(lines.ToArray())
        doc.MailMerge.MainDocumentType = Word.WdMailMergeMainDocType.wdMailingLabels
        doc.MailMerge.OpenDataSource(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & source, SQLStatement:="SELECT * FROM `Sheet1$`")
        doc.MailMerge.DataSource.StandInAddRecord("郵便番号", "100-0001", "住所", "東京都千代田区", "氏名", "山田花子")
        Dim r = FindRange(doc, "{")
        While r IsNot Nothing
            r.SetRange(r.Start, doc.Range(r.Start, doc.Content.End).Text.IndexOf("}") + r.Start + 1)
            Dim name = r.Text.Trim("{"c, "}"c)
            If name = "NEXT" Then doc.Fields.Add(r, Word.WdFieldType.wdFieldNext) Else doc.MailMerge.Fields.Add(r, name)
            r = FindRange(doc, "{")
        End While
        doc.MailMerge.ViewMailMergeFieldCodes = False
        MyApp.CommandBars("Mail Merge Panes").Visible = True
        Return doc
    End Function

    ' w04-20: the header row's bottom border a 0.5 pt double line, no diagonal in 送料; saved as
    ' 請求書.doc (Word 97-2003) in Documents. Untouched: single borders, a diagonal, not saved.
    Private Function Doc420(solved As Boolean, Optional width As Word.WdLineWidth = Word.WdLineWidth.wdLineWidth050pt, Optional file As String = "請求書.doc") As Word.Document
        Dim doc = NewDoc("請求書", "")
        Dim rows = Enumerable.Range(1, 8).Select(Function(i) "品目" & i & "|数量|単価|金額").ToList()
        rows(7) = "|送料（税込）||500"
        Dim t = AddTable(doc, 2, rows)
        For c = 1 To 4
            With t.Rows(1).Cells(c).Range.Borders(Word.WdBorderType.wdBorderBottom)
                .LineStyle = If(solved, Word.WdLineStyle.wdLineStyleDouble, Word.WdLineStyle.wdLineStyleSingle)
                .LineWidth = width
            End With
        Next
        If Not solved Then t.Cell(8, 2).Range.Borders(Word.WdBorderType.wdBorderDiagonalUp).LineStyle = Word.WdLineStyle.wdLineStyleSingle
        If solved Then doc.SaveAs(Keep(GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & file), Word.WdSaveFormat.wdFormatDocument97)
        Return doc
    End Function

    <Fact>
    Public Sub Q401_passes_on_solved_document()
        Doc401(True)
        Assert.Equal("○○", Results(1))
    End Sub

    <Fact>
    Public Sub Q402_passes_on_solved_document()
        Doc402(True)
        Assert.Equal("○○", Results(2))
    End Sub

    <Fact>
    Public Sub Q403_passes_on_solved_document()
        Doc403(True)
        Assert.Equal("○○", Results(3))
    End Sub

    <Fact>
    Public Sub Q404_passes_on_solved_document()
        Doc404(True)
        Assert.Equal("○○", Results(4))
    End Sub

    <Fact>
    Public Sub Q405_passes_on_solved_document()
        Doc405(True)
        Assert.Equal("○○", Results(5))
    End Sub

    <Fact>
    Public Sub Q406_passes_on_solved_document()
        Doc406(True)
        Assert.Equal("○○", Results(6))
    End Sub

    <Fact>
    Public Sub Q407_passes_on_solved_document()
        Doc407(True)
        Assert.Equal("○○", Results(7))
    End Sub

    <Fact>
    Public Sub Q408_passes_on_solved_document()
        Doc408()
        Assert.Equal("○○", Results(8))
    End Sub

    <Fact>
    Public Sub Q409_passes_on_solved_document()
        Doc409(True)
        Assert.Equal("○○", Results(9))
    End Sub

    ' w04-10: the course table converted to one paragraph a cell (48); comments shown inline.
    <Fact>
    Public Sub Q410_passes_on_solved_document()
        Dim ps As New List(Of String) From {"日帰りバスツアー", "コース一覧", "コード", "コース名", "料金", "行き先", "SP0701", "会松の歴史と文化に触れる",
            "･･･会松史跡巡り", "（歴史）", "4,000円", "会松城跡公園", "町並保存地区", "ふるさと玩具館"}
        For i = 2 To 4
            ps.AddRange({"SP070" & i, "コース" & i, "･･･", "（" & i & "）", i & ",000円", "行き先A", "行き先B", "行き先C"})
        Next
        ps.AddRange({"SP0705", "花めぐり", "･･･", "（果物）", "5,500円", "西角グリーンパーク", "（イチゴ狩り体験）", "にしなハーブガーデン",
            "※料金は大人一名様（入場料、見学料等込み）", "※全コース昼食付き"})
        NewDoc(ps.ToArray())
        MyApp.ActiveWindow.View.RevisionsMode = Word.WdRevisionsMode.wdInLineRevisions
        Assert.Equal("○○", Results(10))
    End Sub

    <Fact>
    Public Sub Q411_passes_on_solved_document()
        Dim doc = NewDoc("Recycling is one of the easiest ways to help the environment.", "Please separate your waste.")
        doc.AutoHyphenation = True
        doc.Paragraphs(1).Hyphenation = False
        Assert.Equal("○○", Results(11))
    End Sub

    <Fact>
    Public Sub Q412_passes_on_solved_document()
        Doc412(True)
        Assert.Equal("○○", Results(12))
    End Sub

    ' w04-13: uppercase words spell-checked; ENJY corrected through the proofing dialog.
    <Fact>
    Public Sub Q413_passes_on_solved_document()
        Dim doc = NewDoc("SUMMER CAMP", "Come and join us.", "Let's ENJOY the summer together!")
        MyApp.Options.IgnoreUppercase = False
        doc.SpellingChecked = True
        Assert.Equal("○○", Results(13))
    End Sub

    <Fact>
    Public Sub Q414_passes_on_solved_document()
        Doc414(0.8)
        Assert.Equal("○○", Results(14))
    End Sub

    ' w04-15: a non-breaking space keeps "k. 331" on line 12; the piano picture recoloured accent 1
    ' light with the pencil sketch effect.
    <Fact>
    Public Sub Q415_passes_on_solved_document()
        Dim doc = NewDoc("ピアノ発表会", "1", "2", "3", "4", "5", "6", "7", "8", "9", "11. モーツァルト：ピアノ・ソナタ第11番 k." & ChrW(160) & "331", "")
        Dim piano = doc.Paragraphs(12).Range.InlineShapes.AddPicture("piano.jpg")
        piano.Fill.PictureEffects.Insert(Microsoft.Office.Core.MsoPictureEffectType.msoEffectPencilSketch)
        piano.StandInRecolor(Word.WdThemeColorIndex.wdThemeColorAccent1, True)
        doc.SaveAs(Keep(Path.Combine(Path.GetTempPath(), "w04-15-" & Guid.NewGuid().ToString("N") & ".docx")))
        Assert.Equal("○○", Results(15))
    End Sub

    <Fact>
    Public Sub Q416_passes_on_solved_document()
        Doc416()
        Assert.Equal("○○", Results(16))
    End Sub

    <Fact>
    Public Sub Q417_passes_on_solved_document()
        Doc417(True)
        Assert.Equal("○○", Results(17))
    End Sub

    <Fact>
    Public Sub Q418_passes_on_solved_document()
        Doc418(True)
        Assert.Equal("○○", Results(18))
    End Sub

    <Fact>
    Public Sub Q419_passes_on_solved_document()
        Doc419()
        Assert.Equal("○○", Results(19))
    End Sub

    <Fact>
    Public Sub Q420_passes_on_solved_document()
        Doc420(True)
        Assert.Equal("○○", Results(20))
    End Sub

    ' One too many or too few fails: 荷造り in exactly 7 paragraphs, exactly 3 Heading 1
    ' paragraphs, a single (right) tab stop, a single reviewer shown, exactly 47 merge fields.
    <Fact>
    Public Sub Exact_counts_decide()
        Doc403(True).Content.InsertAfter("荷造り完了" & vbCr)
        Assert.Equal("○×", Results(3))
        Doc408(4)
        Assert.Equal("×○", Results(8))
        Dim doc = Doc404(True)
        Para(doc, "＊パスタランチ").TabStops.Add(420, Word.WdTabAlignment.wdAlignTabRight)
        Assert.Equal("×○", Results(4))
        Doc405(True)
        MyApp.ActiveWindow.View.Reviewers("佐藤").Visible = True
        Assert.Equal("○×", Results(5))
        Doc416().Tables(1).Cell(20, 1).Range.ListFormat.RemoveNumbers()
        Assert.Equal("○×", Results(16))
        doc = Doc419()
        doc.Fields(doc.Fields.Count).Delete()
        Assert.Equal("××", Results(19))
    End Sub

    ' Just inside the tolerance passes and just outside fails: the 34-character tab within half a
    ' character (5.25 pt) each way, the 20 mm column within 2 pt, the 80% tint within 0.01, the
    ' footer 10 mm up within 2 pt.
    <Fact>
    Public Sub Tolerance_edges()
        For Each at In {351.75!, 362.25!}
            Doc404(True, at)
            Assert.Equal("○○", Results(4))
        Next
        For Each at In {351.5!, 362.5!}
            Doc404(True, at)
            Assert.Equal("×○", Results(4))
        Next
        Doc416(58.6)
        Assert.Equal("○○", Results(16))
        Doc416(58.8)
        Assert.Equal("×○", Results(16))
        Doc414(0.791)
        Assert.Equal("○○", Results(14))
        Doc414(0.789)
        Assert.Equal("○×", Results(14))
        Doc408().Sections(1).PageSetup.FooterDistance = 30.34
        Assert.Equal("○○", Results(8))
        MyApp.ActiveDocument.Sections(1).PageSetup.FooterDistance = 30.36
        Assert.Equal("○×", Results(8))
    End Sub

    ' A task that can pass only with the other: paragraph 1 kept out of hyphenation counts only
    ' with automatic hyphenation on; ENJOY counts only with uppercase words checked; the merged
    ' view counts only with the right data source.
    <Fact>
    Public Sub Tasks_that_rest_on_the_other()
        Dim doc = NewDoc("First paragraph.", "Second paragraph.")
        doc.Paragraphs(1).Hyphenation = False
        Assert.Equal("××", Results(11))
        doc = NewDoc("SUMMER CAMP", "Let's ENJOY the summer together!")
        doc.SpellingChecked = True
        Assert.Equal("××", Results(13))
        Doc419("名簿.xlsx")
        Assert.Equal("××", Results(19))
    End Sub

    ' A wrong setting fails its task only.
    <Fact>
    Public Sub Wrong_settings_fail()
        Doc404(True).Shapes(1).WrapFormat.Type = Word.WdWrapType.wdWrapSquare
        Assert.Equal("○×", Results(4))
        Dim doc = Doc406(True)
        doc.Shapes(1).TextFrame.TextRange.Font.Line.Style = Microsoft.Office.Core.MsoLineStyle.msoLineSingle
        doc.Shapes(2).TextFrame.Orientation = Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationDownward
        Assert.Equal("××", Results(6))
        Doc406(True).Shapes(1).TextFrame.TextRange.Text = "ブルームガーデン２"
        Assert.Equal("×○", Results(6))
        Doc405(True)
        MyApp.ActiveWindow.View.Reviewers("谷本").Visible = False
        MyApp.ActiveWindow.View.Reviewers("佐藤").Visible = True
        Assert.Equal("○×", Results(5))
        Doc405(True).Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.InsertAfter("[テキストを入力]")
        MyApp.ActiveWindow.View.ShowComments = False
        Assert.Equal("××", Results(5))
        Doc406(True).Shapes(1).TextFrame.TextRange.Font.Fill.ForeColor.ObjectThemeColor = Word.WdThemeColorIndex.wdThemeColorAccent1
        Assert.Equal("×○", Results(6))
        Doc409(True, "●")
        Assert.Equal("○×", Results(9))
        Doc412(True).Tables(1).Rows.Alignment = Word.WdRowAlignment.wdAlignRowCenter
        Assert.Equal("×○", Results(12))
        Doc412(True).Tables(1).Rows.WrapAroundText = False
        Assert.Equal("×○", Results(12))
        Doc412(True, "規約.docx")
        Assert.Equal("○×", Results(12))
        Doc418(True, "Apex")
        Assert.Equal("×○", Results(18))
        Doc418(True).DocumentTheme.ThemeEffectScheme.Load(ThemeFile("Paper.eftx", "a:fmtScheme", "Paper"))
        Assert.Equal("×○", Results(18))
        Doc407(True).Protect(Word.WdProtectionType.wdAllowOnlyFormFields, Password:="pass")
        Assert.Equal("○×", Results(7))
        doc = Doc407(False)
        doc.Fields.Add(doc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range, Text:="TIME \@ ""ggge年M月d日(aaa)""")
        Assert.Equal("××", Results(7))
        Doc403(True).Paragraphs(2).Range.Font.Bold = True
        Assert.Equal("○×", Results(3))
        Doc420(True, Word.WdLineWidth.wdLineWidth075pt, "請求書.docx")
        Assert.Equal("××", Results(20))
        Doc417(True).TablesOfContents(1).LowerHeadingLevel = 2
        MyApp.ActiveDocument.TablesOfContents(1).Update()
        Assert.Equal("○×", Results(17))
        Doc419()
        MyApp.CommandBars("Mail Merge Panes").Visible = False
        Assert.Equal("○×", Results(19))
    End Sub

    ' The question documents as they are before the work fail every task.
    <Fact>
    Public Sub Untouched_documents_fail()
        Doc401(False)
        Assert.Equal("××", Results(1))
        Doc402(False)
        Assert.Equal("××", Results(2))
        Doc403(False)
        Assert.Equal("××", Results(3))
        Doc404(False)
        Assert.Equal("××", Results(4))
        Doc405(False)
        Assert.Equal("××", Results(5))
        Doc406(False)
        Assert.Equal("××", Results(6))
        Doc407(False)
        Assert.Equal("××", Results(7))
        Doc409(False)
        Assert.Equal("××", Results(9))
        Doc412(False)
        Assert.Equal("××", Results(12))
        Doc417(False)
        Assert.Equal("××", Results(17))
        Doc418(False)
        Assert.Equal("××", Results(18))
        NewDoc("First paragraph.", "Second paragraph.")
        Assert.Equal("××", Results(11))
        NewDoc("Let's ENJY the summer!")
        Assert.Equal("××", Results(13))
        Doc414(0)
        Assert.Equal("××", Results(14))
        Doc420(False)
        Assert.Equal("××", Results(20))
    End Sub

End Class
