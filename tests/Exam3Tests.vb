' Exam 3: each grader on the document that the correct work leaves, then the rules the graders
' rest on (exact counts, tolerance edges, tasks that need each other, wrong settings) and the
' untouched question documents.
Public Class Exam3Tests
    Implements IDisposable

    ' Files the tasks save into the Documents folder, and theme files written for question 13.
    Private Shared ReadOnly Saved As String() = {"自治会.docx", "株主総会.pdf", "ツアー詳細.docx", "お手入れ方法.doc", "お手入れ方法.docx"}
    Private Shared ReadOnly ThemeFiles As New List(Of String)

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each name In Saved
            File.Delete(Local(Docs(name)))
        Next
        For Each f In ThemeFiles
            File.Delete(f)
        Next
        ThemeFiles.Clear()
    End Sub

    Private Shared Function Docs(name As String) As String
        Return GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & name
    End Function

    Private Shared Function Local(path As String) As String
        Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function

    Private Shared Function P(i As Integer) As Word.Paragraph
        Return MyApp.ActiveDocument.Paragraphs(i)
    End Function

    Private Shared Sub AssertTasks(q1 As Boolean, q2 As Boolean)
        Assert.Equal(q1, basCommon.Q1)
        Assert.Equal(q2, basCommon.Q2)
    End Sub

    ' Every occurrence of text in the main text.
    Private Shared Function All(doc As Word.Document, text As String) As List(Of Word.Range)
        Dim found As New List(Of Word.Range)
        Dim r = doc.Content
        While r.Find.Execute(FindText:=text, Forward:=True)
            found.Add(doc.Range(r.Start, r.End))
            r = doc.Range(r.End, doc.Content.End)
        End While
        Return found
    End Function

    ' ---- the documents, untouched or in the state that the correct work leaves ----

    Private Shared Sub Heading(r As Word.Range)
        r.Font.Bold = True
        r.Font.Size = 14
        r.Font.Color = Word.WdColor.wdColorBlue
        r.Font.NameFarEast = "ＭＳ ゴシック"
    End Sub

    Private Shared Function Doc301(solved As Boolean) As Word.Document
        Dim doc = NewDoc("健康通信", "", "第1号", "疲れ目とは？", "目の疲れのことです。", "対処方法は？", "目を休めます。", "疲れ目を予防するには？", "画面から離れます。")
        Heading(FindRange(doc, "疲れ目とは？"))
        If solved Then
            Heading(FindRange(doc, "対処方法は？"))
            Heading(FindRange(doc, "疲れ目を予防するには？"))
            doc.BuiltInDocumentProperties("Title").Value = "健康アドバイス"
            doc.Sections(1).PageSetup.DifferentFirstPageHeaderFooter = True
        End If
        Return doc
    End Function

    Private Shared Function Doc302(solved As Boolean) As Word.Document
        Dim doc = NewDoc("講座日程", "第1回　5月10日", "第2回　5月17日", "第3回　5月24日")
        If solved Then
            MyApp.AutoCorrect.Entries.Add("TGP", "東方グリーンパーク")
            P(2).LineSpacingRule = Word.WdLineSpacing.wdLineSpaceDouble
            P(3).LineSpacingRule = Word.WdLineSpacing.wdLineSpaceDouble
        End If
        Return doc
    End Function

    ' A new document from the newsletter template, its title entered, saved with a password.
    Private Shared Function Doc303(password As String, writePassword As String) As Word.Document
        NewDoc()
        Dim doc = MyApp.Documents.Add(Template:="C:\Templates\ニュースレター（エグゼクティブ）.dotx")
        doc.Content.Text = "発行日" & vbCr & "記事" & vbCr
        doc.BuiltInDocumentProperties("Title").Value = "自治会ニュース"
        doc.SaveAs(Docs("自治会.docx"), Password:=password, WritePassword:=writePassword)
        Return doc
    End Function

    ' Two headings; solved: 目次 and the table of contents on lines 2-3, the checklist a heading.
    Private Shared Function Doc304(toc As Boolean, heading As Boolean) As Word.Document
        Dim doc = NewDoc("引越しガイド", "", "準備", "本文", "手続き", "本文", "引越し手続きチェックリスト", "項目")
        P(3).Style = Word.WdBuiltinStyle.wdStyleHeading1
        P(5).Style = Word.WdBuiltinStyle.wdStyleHeading1
        If heading Then P(7).Style = Word.WdBuiltinStyle.wdStyleHeading1
        If toc Then
            P(2).Range.InsertBefore("目次" & vbCr)
            doc.TablesOfContents.Add(P(3).Range, UpperHeadingLevel:=1, LowerHeadingLevel:=3)
        End If
        Return doc
    End Function

    ' The envelope: postal code, addresses, a blank line and the name with 様; records 1 to 3.
    ' Swapped: 住所1 on line 1 and 郵便番号 on line 2.
    Private Shared Function Doc305(Optional swapped As Boolean = False) As Word.Document
        Dim doc = NewDoc("", "", "", " 様")
        With doc.MailMerge
            .OpenDataSource(Docs("会員名簿.xlsx"), SQLStatement:="SELECT * FROM `Sheet1$`")
            .DataSource.StandInAddRecord("郵便番号", "100-0001", "住所1", "東京都千代田区1-1", "住所2", "", "氏名", "青木 一郎")
            .DataSource.StandInAddRecord("郵便番号", "150-0002", "住所1", "東京都渋谷区2-2", "住所2", "", "氏名", "井上 花子")
            .DataSource.StandInAddRecord("郵便番号", "272-0816", "住所1", "千葉県市川市本北方2-1-X-305", "住所2", "", "氏名", "北河 美咲")
            .Fields.Add(doc.Range(P(1).Range.Start, P(1).Range.Start), If(swapped, "住所1", "郵便番号"))
            .Fields.Add(doc.Range(P(2).Range.Start, P(2).Range.Start), If(swapped, "郵便番号", "住所1"))
            .Fields.Add(doc.Range(P(2).Range.End - 1, P(2).Range.End - 1), "住所2")
            .Fields.Add(doc.Range(P(4).Range.Start, P(4).Range.Start), "氏名")
            .ViewMailMergeFieldCodes = 0
            .DataSource.ActiveRecord = 3
        End With
        doc.PageSetup.PageWidth = 524.45
        doc.PageSetup.PageHeight = 255.15
        Return doc
    End Function

    Private Shared Sub ParaFormat(p As Word.Paragraph)
        p.Style = Word.WdBuiltinStyle.wdStyleHeading2
        p.LeftIndent = 10.5
        p.SpaceBefore = 6
        p.Shading.BackgroundPatternColor = 15652797
    End Sub

    Private Shared Function Doc306(solved As Boolean) As Word.Document
        Dim doc = NewDoc("◆イベント概要", "毎月第2土曜日に開催します。", "◆お問い合わせ先", "市民センター", "◆周辺地図", "駅から徒歩5分")
        ParaFormat(P(1))
        If solved Then
            ParaFormat(P(3))
            ParaFormat(P(5))
            Watermark(doc, Word.WdThemeColorIndex.wdThemeColorAccent5)
        End If
        Return doc
    End Function

    Private Shared Sub Watermark(doc As Word.Document, color As Word.WdThemeColorIndex)
        Dim shape = doc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes.AddTextEffect(
            Microsoft.Office.Core.MsoPresetTextEffect.msoTextEffect1, "回覧", "ＭＳ ゴシック", 1, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoFalse, 0, 0)
        shape.Fill.ForeColor.ObjectThemeColor = color
    End Sub

    ' A shape of width x height; solved: a 7-column table at the end, fitted to the window.
    Private Shared Function Doc307(width As Single, height As Single, Optional columns As Integer = 7) As Word.Document
        Dim doc = NewDoc("カレンダー", "予定", "")
        Dim shape = doc.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 50)
        shape.Width = width
        shape.Height = height
        If columns > 0 Then
            Dim table = doc.Tables.Add(P(3).Range, 6, columns)
            table.PreferredWidthType = Word.WdPreferredWidthType.wdPreferredWidthPercent
            table.PreferredWidth = 100
        End If
        Return doc
    End Function

    ' The page number in the footer, number in dash; solved: also exported as PDF.
    Private Shared Function Doc308(pdf As Boolean) As Word.Document
        Dim doc = NewDoc("株主総会のご案内", "本文")
        Dim footer = doc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary)
        footer.Range.Fields.Add(footer.Range, Word.WdFieldType.wdFieldPage)
        footer.PageNumbers.NumberStyle = Word.WdPageNumberStyle.wdPageNumberStyleNumberInDash
        If pdf Then doc.ExportAsFixedFormat(Docs("株主総会.pdf"), Word.WdExportFormat.wdExportFormatPDF, OpenAfterExport:=False)
        Return doc
    End Function

    Private Shared Function Doc309() As Word.Document
        Dim doc = NewDoc("ボランティア募集", "", "内容", "日時", "場所", "＿プレース代　プレース日", "＊お問い合わせ＊", "電話：000-0000", "＊お申し込み＊", "受付：窓口", "We welcome children and parents.")
        P(7).LineUnitBefore = 0.5
        P(9).LineUnitBefore = 0.5
        Return doc
    End Function

    ' An 11 x 6 label table; rows 2 to lastMerged of column 1 merged; formatting restricted.
    Private Shared Function Doc310(lastMerged As Integer, password As String) As Word.Document
        Dim doc = NewDoc("宛名ラベル", "")
        Dim table = doc.Tables.Add(P(2).Range, 11, 6)
        table.Cell(2, 1).Merge(table.Cell(lastMerged, 1))
        MyApp.ActiveWindow.View.TableGridlines = True
        doc.Protect(Word.WdProtectionType.wdNoProtection, Password:=password, EnforceStyleLock:=True)
        Return doc
    End Function

    ' Both 地震の揺れ marked; the clip art right-aligned against relativeTo.
    Private Shared Function Doc311(mark As Word.WdEmphasisMark, relativeTo As Word.WdRelativeHorizontalPosition) As Word.Document
        Dim doc = NewDoc("防災だより", "地震の揺れを感じたら", "机の下へ", "地震の揺れがおさまったら", "火を消します")
        For Each r In All(doc, "地震の揺れ")
            r.Font.EmphasisMark = mark
        Next
        Dim clip = doc.Shapes.AddPicture("C:\Clip\j0215086.wmf", Anchor:=P(1).Range)
        clip.RelativeHorizontalPosition = relativeTo
        clip.Left = Word.WdShapePosition.wdShapeRight
        Return doc
    End Function

    ' Paragraphs first to last get picture bullets; the bottom text box saved as a building block.
    Private Shared Function Doc312(first As Integer, last As Integer, template As String, type As Word.WdBuildingBlockTypes) As Word.Document
        Dim doc = NewDoc("近隣施設のご案内", "スーパー", "ペットケア", "クリニック", "フィットネスジム＆ゴルフレンジ", "お問い合わせ")
        Dim list = doc.Range(P(first).Range.Start, P(last).Range.End)
        list.ListFormat.ApplyBulletDefault()
        list.ListFormat.ListTemplate.ListLevels(1).ApplyPictureBullet("C:\Bullets\leaf.gif")
        Dim box = doc.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 0, 600, 300, 60, P(6).Range)
        box.TextFrame.TextRange.Text = "お問い合わせ：管理事務所"
        MyApp.Templates.LoadBuildingBlocks()
        MyApp.Templates(template).BuildingBlockEntries.Add("問い合わせ", type, "全般", box.TextFrame.TextRange)
        Return doc
    End Function

    ' ■秋まき植物 to ＊材料費 in a section of their own, two columns with a line between.
    Private Shared Function Doc313(lineBetween As Boolean, fontScheme As String) As Word.Document
        Dim doc = NewDoc("園芸講座のお知らせ", "■秋まき植物の育て方", "種をまきます。", "＊材料費は500円です。", "お申し込みは窓口へ")
        doc.Range(P(5).Range.Start, P(5).Range.Start).InsertBreak(Word.WdBreakType.wdSectionBreakContinuous)
        doc.Range(P(2).Range.Start, P(2).Range.Start).InsertBreak(Word.WdBreakType.wdSectionBreakContinuous)
        doc.Sections(2).PageSetup.TextColumns.SetCount(2)
        doc.Sections(2).PageSetup.TextColumns.LineBetween = lineBetween
        doc.DocumentTheme.ThemeColorScheme.Load(ThemeFile("a:clrScheme", "ウェーブ"))
        doc.DocumentTheme.ThemeFontScheme.Load(ThemeFile("a:fontScheme", fontScheme))
        Return doc
    End Function

    Private Shared Function ThemeFile(tag As String, name As String) As String
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        File.WriteAllText(f, "<?xml version=""1.0""?><" & tag & " xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" name=""" & name & """/>")
        ThemeFiles.Add(f)
        Return f
    End Function

    Private Shared Function Doc315(camera As Microsoft.Office.Core.MsoPresetCamera, sideBySide As Boolean) As Word.Document
        Dim doc = NewDoc("バスツアーのご案内", "日程", "料金")
        Dim box = doc.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 0, 600, 300, 80, P(3).Range)
        box.TextFrame.TextRange.Text = "お申し込み・お問い合わせは観光センターへ"
        box.ThreeD.SetPresetCamera(camera)
        Dim tour = MyApp.Documents.Add()
        tour.Content.Text = "ツアーの詳細" & vbCr
        tour.SaveAs(Docs("ツアー詳細.docx"))
        tour.Close()
        tour = MyApp.Documents.Open(Docs("ツアー詳細.docx"))
        doc.Activate()
        If sideBySide Then MyApp.Windows.CompareSideBySideWith(tour)
        Return doc
    End Function

    Private Shared Function Doc316(anchorParagraph As Integer, name As String, format As Word.WdSaveFormat) As Word.Document
        Dim doc = NewDoc("お手入れ方法", "ブラシで汚れを落とします。")
        doc.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 300, 20, 150, 200, P(anchorParagraph).Range)
        doc.SaveAs(Docs(name), FileFormat:=format)
        Return doc
    End Function

    Private Shared Function Doc317(rows As Integer) As Word.Document
        Dim doc = NewDoc("引越しの手順", "")
        doc.Tables.Add(P(2).Range, rows, 3).Rows(1).HeadingFormat = True
        doc.BuiltInDocumentProperties("Content status").Value = "最終版"
        Return doc
    End Function

    ' The hyperlink on 2行目's ハーブティー; the footnotes lettered and shown.
    Private Shared Function Doc318(style As Word.WdNoteNumberStyle, showNotes As Boolean) As Word.Document
        Dim doc = NewDoc("ハーブの楽しみ方", "ハーブティーの種類を紹介します。", "いれ方", "ハーブティーの表")
        doc.Hyperlinks.Add(FindRange(doc, "ハーブティー"), SubAddress:="ハーブティーの表")
        doc.Footnotes.Add(FindRange(doc, "いれ方"), , "熱湯を使います。")
        doc.Footnotes.NumberStyle = style
        If showNotes Then doc.Footnotes(1).Range.Select()
        Return doc
    End Function

    ' 19 lines, the map note (20), 以上, then page 2 as section 2: Letter, landscape, margins.
    Private Shared Function Doc319(margin As Single) As Word.Document
        Dim lines = Enumerable.Range(1, 19).Select(Function(i) "案内" & i).ToList()
        lines.AddRange({"※会場の地図を裏面に載せています。", "以上", "■PLAZA西河", "地図"})
        Dim doc = NewDoc(lines.ToArray())
        P(20).CharacterUnitFirstLineIndent = -1
        doc.Range(P(22).Range.Start, P(22).Range.Start).InsertBreak(Word.WdBreakType.wdSectionBreakNextPage)
        With doc.Sections(2).PageSetup
            .Orientation = Word.WdOrientation.wdOrientLandscape
            .PaperSize = Word.WdPaperSize.wdPaperLetter
            .TopMargin = margin
            .BottomMargin = 28.35
        End With
        Return doc
    End Function

    Private Shared Function Doc320(solved As Boolean) As Word.Document
        Dim doc = NewDoc("いちご狩りのご案内", "日時", "場所")
        doc.Comments.Add(FindRange(doc, "日時"), "写真を入れる")
        If solved Then
            Dim pic = doc.Shapes.AddPicture(GetFolderPath(CSIDL_MYPICTURES) & "\いちご.jpg", Anchor:=P(1).Range)
            pic.WrapFormat.Type = Word.WdWrapType.wdWrapSquare
            pic.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeOval
            pic.SoftEdge.Radius = 10
            doc.Comments(1).Range.Text = "写真画像を入れました"
        End If
        Return doc
    End Function

    ' ---- one question each, solved ----

    <Fact>
    Public Sub Q301_passes_on_solved_document()
        Doc301(True)
        Grade(3, 1)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q302_passes_on_solved_document()
        Doc302(True)
        Grade(3, 2)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q303_passes_on_solved_document()
        Doc303(Nothing, "news")
        Grade(3, 3)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q304_passes_on_solved_document()
        Doc304(True, True)
        Grade(3, 4)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q305_passes_on_solved_document()
        Doc305()
        Grade(3, 5)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q306_passes_on_solved_document()
        Doc306(True)
        Grade(3, 6)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q307_passes_on_solved_document()
        Doc307(172.9, 90.7)
        Grade(3, 7)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q308_passes_on_solved_document()
        Doc308(True)
        Grade(3, 8)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q309_passes_on_solved_document()
        Doc309()
        Grade(3, 9)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q310_passes_on_solved_document()
        Doc310(11, Nothing)
        Grade(3, 10)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q311_passes_on_solved_document()
        Doc311(Word.WdEmphasisMark.wdEmphasisMarkUnderSolidCircle, Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionMargin)
        Grade(3, 11)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q312_passes_on_solved_document()
        Doc312(3, 5, "Building Blocks.dotx", Word.WdBuildingBlockTypes.wdTypeTextBox)
        Grade(3, 12)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q313_passes_on_solved_document()
        Doc313(True, "アース")
        Grade(3, 13)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q314_passes_on_solved_document()
        NewDoc("引越しのヒント", "荷造り", "手続き", "当日", "あいさつ")
        P(1).Style = Word.WdBuiltinStyle.wdStyleHeading1
        MyApp.ActiveWindow.View.Type = Word.WdViewType.wdOutlineView
        Grade(3, 14)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q315_passes_on_solved_document()
        Doc315(Microsoft.Office.Core.MsoPresetCamera.msoCameraIsometricOffAxis1Right, True)
        Grade(3, 15)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q316_passes_on_solved_document()
        Doc316(1, "お手入れ方法.doc", Word.WdSaveFormat.wdFormatDocument)
        Grade(3, 16)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q317_passes_on_solved_document()
        Doc317(36)
        Grade(3, 17)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q318_passes_on_solved_document()
        Doc318(Word.WdNoteNumberStyle.wdNoteNumberStyleUppercaseLetter, True)
        Grade(3, 18)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q319_passes_on_solved_document()
        Doc319(28.35)
        Grade(3, 19)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Q320_passes_on_solved_document()
        Doc320(True)
        Grade(3, 20)
        AssertTasks(True, True)
    End Sub
    ' ---- the rules the graders rest on ----

    <Fact>
    Public Sub Exact_counts_decide()
        ' 番号のみ: a second field in the footer (ページ X / Y) is not the number alone.
        Dim doc = Doc308(True)
        Dim footer = doc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range
        footer.SetRange(footer.End - 1, footer.End - 1)
        footer.Fields.Add(footer, Text:="NUMPAGES")
        Grade(3, 8)
        AssertTasks(False, True)
        ' The steps table has exactly 36 rows.
        Doc317(35)
        Grade(3, 17)
        Assert.False(Q1)
        Doc317(37)
        Grade(3, 17)
        Assert.False(Q1)
        ' One comment, corrected; a second one fails.
        doc = Doc320(True)
        doc.Comments.Add(FindRange(doc, "場所"), "写真画像を入れました")
        Grade(3, 20)
        AssertTasks(True, False)
        ' カレンダー1 has seven columns.
        Doc307(172.9, 90.7, 6)
        Grade(3, 7)
        AssertTasks(True, False)
        ' Column 1 merged from row 2 to row 10 only leaves three cells.
        Doc310(10, Nothing)
        Grade(3, 10)
        AssertTasks(False, True)
        ' すべて: the second 地震の揺れ unmarked fails.
        doc = Doc311(Word.WdEmphasisMark.wdEmphasisMarkUnderSolidCircle, Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionMargin)
        All(doc, "地震の揺れ")(1).Font.EmphasisMark = Word.WdEmphasisMark.wdEmphasisMarkNone
        Grade(3, 11)
        AssertTasks(False, True)
    End Sub

    <Fact>
    Public Sub Tolerances_have_their_edges()
        ' 61 mm x 32 mm within 1 pt.
        Doc307(173.85, 89.75)
        Grade(3, 7)
        Assert.True(Q1)
        Doc307(173.95, 90.7)
        Grade(3, 7)
        Assert.False(Q1)
        Doc307(172.9, 89.65)
        Grade(3, 7)
        Assert.False(Q1)
        ' 長形5号: the height within 10 pt of 255.15.
        Doc305().PageSetup.PageHeight = 265.1
        Grade(3, 5)
        Assert.True(Q1)
        Doc305().PageSetup.PageHeight = 265.2
        Grade(3, 5)
        AssertTasks(False, True)
        ' Page 2's top margin within 2 pt of 10 mm.
        Doc319(30.3)
        Grade(3, 19)
        Assert.True(Q2)
        Doc319(30.4)
        Grade(3, 19)
        AssertTasks(True, False)
    End Sub

    <Fact>
    Public Sub Updating_the_contents_needs_the_contents()
        ' The checklist made a heading, but no table of contents to update.
        Doc304(False, True)
        Grade(3, 4)
        AssertTasks(False, False)
        ' The table inserted, the heading styled afterwards and the table not updated.
        FindRange(Doc304(True, False), "引越し手続きチェックリスト").Style = Word.WdBuiltinStyle.wdStyleHeading1
        Grade(3, 4)
        AssertTasks(True, False)
        ' Updated, it passes.
        MyApp.ActiveDocument.TablesOfContents(1).Update()
        Grade(3, 4)
        AssertTasks(True, True)
    End Sub

    <Fact>
    Public Sub Wrong_formatting_fails()
        ' 傍点 ・ instead of the period; right-aligned against the page instead of the margin.
        Doc311(Word.WdEmphasisMark.wdEmphasisMarkOverSolidCircle, Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionPage)
        Grade(3, 11)
        AssertTasks(False, False)
        ' An entry with another replacement; 1.5 lines.
        Doc302(True)
        MyApp.AutoCorrect.Entries.Add("TGP", "東方グリーンパーク株式会社")
        P(3).LineSpacingRule = Word.WdLineSpacing.wdLineSpace1pt5
        Grade(3, 2)
        AssertTasks(False, False)
        ' The entry is there but replacing as you type is off.
        Doc302(True)
        MyApp.AutoCorrect.ReplaceText = False
        Grade(3, 2)
        AssertTasks(False, True)
        ' The watermark in Accent 6; the spacing of paragraph 1 not copied to 周辺地図.
        Doc306(True).Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes(1).Fill.ForeColor.ObjectThemeColor = Word.WdThemeColorIndex.wdThemeColorAccent6
        P(5).SpaceBefore = 0
        Grade(3, 6)
        AssertTasks(False, False)
        ' The source's character formats copied to one heading only; the title entered in the
        ' document's properties but no cover page inserted.
        Doc301(True)
        FindRange(MyApp.ActiveDocument, "対処方法は？").Font.Size = 10.5
        MyApp.ActiveDocument.Sections(1).PageSetup.DifferentFirstPageHeaderFooter = False
        Grade(3, 1)
        AssertTasks(False, False)
        ' No line between the columns; the theme fonts left at Office.
        Doc313(False, "Office")
        Grade(3, 13)
        AssertTasks(False, False)
        ' 不等角投影1（左）; the two documents open but not side by side.
        Doc315(Microsoft.Office.Core.MsoPresetCamera.msoCameraIsometricOffAxis1Left, False)
        Grade(3, 15)
        AssertTasks(False, False)
        ' a,b,c instead of A,B,C; A,B,C set but the notes not shown.
        Doc318(Word.WdNoteNumberStyle.wdNoteNumberStyleLowercaseLetter, True)
        Grade(3, 18)
        AssertTasks(True, False)
        Doc318(Word.WdNoteNumberStyle.wdNoteNumberStyleUppercaseLetter, False)
        Grade(3, 18)
        AssertTasks(True, False)
        ' Wrapped tight, not square; an oval without the soft edges.
        Doc320(True).Shapes(1).WrapFormat.Type = Word.WdWrapType.wdWrapTight
        Grade(3, 20)
        AssertTasks(False, True)
        Doc320(True).Shapes(1).SoftEdge.Radius = 0
        Grade(3, 20)
        AssertTasks(False, True)
    End Sub

    <Fact>
    Public Sub Wrong_files_passwords_and_places_fail()
        ' An open password instead of a write password; a write password other than news.
        Doc303("news", Nothing)
        Grade(3, 3)
        AssertTasks(True, False)
        Doc303(Nothing, "new")
        Grade(3, 3)
        AssertTasks(True, False)
        ' Saved as a Word document (.docx); the text box anchored at the second paragraph.
        Doc316(2, "お手入れ方法.docx", Word.WdSaveFormat.wdFormatXMLDocument)
        Grade(3, 16)
        AssertTasks(False, False)
        ' Saved to Normal.dotm; saved to the Quick Parts gallery.
        Doc312(3, 5, "Normal.dotm", Word.WdBuildingBlockTypes.wdTypeTextBox)
        Grade(3, 12)
        AssertTasks(True, False)
        Doc312(3, 5, "Building Blocks.dotx", Word.WdBuildingBlockTypes.wdTypeQuickParts)
        Grade(3, 12)
        AssertTasks(True, False)
        ' Protected with a password although the task says none.
        Doc310(11, "pass")
        Grade(3, 10)
        AssertTasks(True, False)
        ' The page number set, the PDF not saved.
        Doc308(False)
        Grade(3, 8)
        AssertTasks(True, False)
        ' The hyperlink to a web address, not to the bookmark.
        Dim doc = NewDoc("ハーブの楽しみ方", "ハーブティーの種類を紹介します。")
        doc.Hyperlinks.Add(FindRange(doc, "ハーブティー"), Address:="http://example.com/")
        Grade(3, 18)
        Assert.False(Q1)
        ' The third record shown with its postal code and address lines swapped.
        Doc305(True)
        Grade(3, 5)
        AssertTasks(False, False)
    End Sub

    <Fact>
    Public Sub Changes_beyond_the_named_paragraphs_fail()
        ' 第3回 made 2.0 lines too.
        Doc302(True)
        P(4).LineSpacingRule = Word.WdLineSpacing.wdLineSpaceDouble
        Grade(3, 2)
        AssertTasks(True, False)
        ' Picture bullets from スーパー on.
        Doc312(2, 5, "Building Blocks.dotx", Word.WdBuildingBlockTypes.wdTypeTextBox)
        Grade(3, 12)
        AssertTasks(False, True)
        ' The whole document in two columns, with no section of its own.
        Dim doc = NewDoc("園芸講座のお知らせ", "■秋まき植物の育て方", "種をまきます。", "＊材料費は500円です。", "お申し込みは窓口へ")
        doc.Sections(1).PageSetup.TextColumns.SetCount(2)
        doc.Sections(1).PageSetup.TextColumns.LineBetween = True
        Grade(3, 13)
        Assert.False(Q1)
        ' The contents on line 3, below an empty line 2.
        doc = Doc304(False, True)
        P(2).Range.InsertAfter("目次" & vbCr & vbCr)
        doc.TablesOfContents.Add(P(4).Range)
        Grade(3, 4)
        AssertTasks(False, True)
    End Sub

    <Fact>
    Public Sub Untouched_documents_fail_every_task()
        Doc301(False)
        Fails(1)
        Doc302(False)
        Fails(2)
        NewDoc()
        Fails(3)
        Doc304(False, False)
        Fails(4)
        NewDoc()
        Fails(5)
        Doc306(False)
        Fails(6)
        Doc307(100, 50, 0)
        Fails(7)
        NewDoc("株主総会のご案内", "本文")
        Fails(8)
        Dim doc = NewDoc("＊お問い合わせ＊", "", "＊お申し込み＊", "", "", "", "", "", "Our childoren and parents.")
        FindRange(doc, "childoren").StandInMarkSpellingError()
        Fails(9)
        NewDoc("宛名ラベル", "").Tables.Add(P(2).Range, 11, 6)
        MyApp.ActiveWindow.View.TableGridlines = False
        Fails(10)
        doc = Doc311(Word.WdEmphasisMark.wdEmphasisMarkNone, Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionColumn)
        doc.Shapes(1).Left = 0
        Fails(11)
        NewDoc("近隣施設のご案内", "スーパー", "ペットケア", "クリニック", "フィットネスジム＆ゴルフレンジ")
        Fails(12)
        NewDoc("園芸講座のお知らせ", "■秋まき植物の育て方", "種をまきます。", "＊材料費は500円です。", "お申し込みは窓口へ")
        Fails(13)
        NewDoc("引越しのヒント", "荷造り", "手続き", "当日", "あいさつ")
        P(1).Style = Word.WdBuiltinStyle.wdStyleHeading2
        Fails(14)
        doc = NewDoc("バスツアーのご案内")
        doc.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 0, 600, 300, 80).TextFrame.TextRange.Text = "お申し込み・お問い合わせは観光センターへ"
        Fails(15)
        NewDoc("お手入れ方法", "ブラシで汚れを落とします。")
        Fails(16)
        NewDoc("引越しの手順", "").Tables.Add(P(2).Range, 36, 3)
        Fails(17)
        doc = NewDoc("ハーブの楽しみ方", "ハーブティーの種類を紹介します。", "いれ方")
        doc.Footnotes.Add(FindRange(doc, "いれ方"), , "熱湯を使います。")
        Fails(18)
        NewDoc(Enumerable.Range(1, 19).Select(Function(i) "案内" & i).Concat({"※会場の地図を裏面に載せています。", "以上", "■PLAZA西河"}).ToArray())
        Fails(19)
        Doc320(False)
        Fails(20)
    End Sub

    Private Shared Sub Fails(question As Integer)
        Grade(3, question)
        Assert.False(Q1, "question " & question & " task 1")
        Assert.False(Q2, "question " & question & " task 2")
    End Sub
End Class
