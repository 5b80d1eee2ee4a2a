' Exam 2: each question graded on a document built through the Word stand-in in the state the
' correct work leaves, then the rules the graders rest on, then untouched documents.
Imports Core = Microsoft.Office.Core

Public Class Exam2Tests

    ' Folder for files that stand for the practice files and templates of a run.
    Private Shared ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "exam2tests")

    Private Shared Function Temp(name As String) As String
        Directory.CreateDirectory(Work)
        Return Path.Combine(Work, name)
    End Function

    Private Shared Function Docs(name As String) As String
        Return Path.Combine(GetFolderPath(CSIDL_MYDOCUMENTS), name)
    End Function

    Private Shared Sub Gone(name As String)
        If File.Exists(name) Then File.Delete(name)
    End Sub

    ' Grades question q of exam 2 and asserts each of its n tasks.
    Private Shared Sub Expect(q As Integer, expected As Boolean, ParamArray tasks() As Integer)
        Grade(2, q)
        Dim flags = {Q1, Q2, Q3}
        For Each t In tasks
            Assert.True(flags(t - 1) = expected, $"Q2{q:00} task {t} should be {expected}")
        Next
    End Sub

    Private Shared Function Paras(count As Integer, text As String) As String()
        Return Enumerable.Range(1, count).Select(Function(i) text & i).ToArray()
    End Function

    Private Const LeftMarginArea = Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionLeftMarginArea

    Private Shared Function Range(doc As Word.Document, first As Integer, last As Integer) As Word.Range
        Return doc.Range(doc.Paragraphs(first).Range.Start, doc.Paragraphs(last).Range.End)
    End Function

    ' --- documents of the questions --------------------------------------------------------

    ' w02-01: a piano picture and a bulleted list of four pieces under its heading.
    Private Shared Function Doc201(levels As Integer()) As Word.Document
        Dim doc = NewDoc("演奏会のご案内", "主な演奏曲目", "愛の挨拶", "威風堂々", "カノン", "月の光", "ぜひお越しください")
        doc.Shapes.AddPicture(Temp("piano.wmf"))
        Range(doc, 3, 6).ListFormat.ApplyBulletDefault()
        For i = 0 To levels.Length - 1
            doc.Paragraphs(3 + i).Range.ListFormat.ListLevelNumber = levels(i)
        Next
        Return doc
    End Function

    ' w02-02: the photo placed percent of the way across the given area.
    Private Shared Function Doc202(area As Word.WdRelativeHorizontalPosition, percent As Single) As Word.Shape
        Dim photo = NewDoc("新しいスタッフの紹介", "営業部に配属されました").Shapes.AddPicture(Temp("woman.jpg"))
        photo.RelativeHorizontalPosition = area
        photo.LeftRelative = percent
        Return photo
    End Function

    ' w02-03: the two lines after the title spaced by spaced pt, and the picture-bulleted list.
    Private Shared Function Doc203(spaced As Integer) As Word.Document
        Dim doc = NewDoc("おいしくエコ・クッキング", "食材を無駄なく使う", "エネルギーを無駄にしない", "ポイント", "皮まで使う", "まとめて下ごしらえ", "余熱を使う", "ふたをする", "鍋底を拭く")
        Range(doc, 2, 1 + spaced).Font.Spacing = 1
        Dim list = Range(doc, 5, 9)
        list.ListFormat.ApplyBulletDefault()
        list.ListFormat.ListTemplate.ListLevels(1).ApplyPictureBullet(GetFolderPath(CSIDL_MYPICTURES) & "\コーヒーカップ.jpg")
        Return doc
    End Function

    ' w02-05: 12 italic お茶 (replaced) and 2 plain 日本茶 among 22 paragraphs before the heading;
    ' three tables, the second (2 by 4, columns width wide) after the heading.
    Private Shared Function Doc205(width As Single) As Word.Document
        Dim lines = {"茶道の基本"}.Concat(Paras(10, "お茶の話")).Concat({"日本茶の歴史", "日本茶の産地"}).Concat(Paras(2, "お茶の作法")).Concat(Paras(7, "礼法")).ToList()
        lines.AddRange({"座礼の種類", "", "以上"})
        Dim doc = NewDoc(lines.ToArray())
        For i = 1 To 15
            Dim p = doc.Paragraphs(i).Range
            If p.Text.StartsWith("お茶") Then doc.Range(p.Start, p.Start + 2).Font.Italic = True
        Next
        ' Tables from the end, so that the paragraph numbers before them hold.
        doc.Tables.Add(doc.Paragraphs(25).Range, 2, 2)
        Dim seat = doc.Tables.Add(doc.Paragraphs(24).Range, 4, 2)
        seat.Columns(1).Width = width : seat.Columns(2).Width = width
        doc.Tables.Add(doc.Paragraphs(20).Range, 2, 2)
        Return doc
    End Function

    ' w02-07: an e-mail merge with the address field, showing merged data; the commerce
    ' record excluded when asked.
    Private Shared Sub Doc207(exclude As Boolean)
        Dim doc = NewDoc("モリミリア株式会社", "お客様の電子メールアドレス", "", "ニュースレターのご登録に関するご案内")
        With doc.MailMerge
            .MainDocumentType = Word.WdMailMergeMainDocType.wdEMail
            .OpenDataSource(GetFolderPath(CSIDL_MYDOCUMENTS) & "\登録顧客.accdb")
            For Each user In {"user-a", "user-b", "commerce", "user-c", "user-d", "user-e", "user-f", "user-g", "user-h"}
                .DataSource.StandInAddRecord("メールアドレス", user & "@mori-emailxxx.ne.jp")
            Next
            Dim p2 = doc.Paragraphs(2).Range
            p2.SetRange(p2.Start, p2.End - 1)
            .Fields.Add(p2, "メールアドレス")
            .DataSource.ActiveRecord = 3
            .DataSource.Included = Not exclude
            .ViewMailMergeFieldCodes = False
        End With
        MyApp.CommandBars("Mail Merge Panes").Visible = True
    End Sub

    ' w02-10: hyperlink replacement off and a comment 検討 on the scope text.
    Private Shared Function Doc210(scope As String) As Word.Document
        Dim doc = NewDoc("情報の集め方", "ネットでも使える情報源", "図書館も便利")
        MyApp.Options.AutoFormatAsYouTypeReplaceHyperlinks = False
        MyApp.Options.AutoFormatReplaceHyperlinks = False
        doc.Comments.Add(FindRange(doc, scope), "検討")
        Return doc
    End Function

    ' w02-17: the linked picture, widow control off throughout, keep-together on the given
    ' paragraphs.
    Private Shared Sub Doc217(ParamArray kept() As Integer)
        Dim doc = NewDoc(Paras(29, "お茶の種類").Concat({"番茶", "製法は煎茶と同様ですが、硬い葉を使います。", "代表的なハーブティー"}).ToArray())
        doc.InlineShapes.AddPicture(Temp("herb.jpg"), Range:=doc.Range(0, 0))
        doc.Hyperlinks.Add(doc.InlineShapes(1), SubAddress:="_代表的なハーブティー")
        doc.Content.ParagraphFormat.WidowControl = False
        For Each i In kept
            doc.Paragraphs(i).KeepTogether = True
        Next
    End Sub

    ' w02-06: the link text at the end; once done, the link and a 1.5 pt box measured from the
    ' given place.
    Private Shared Function Doc206(linked As Boolean, from As Word.WdBorderDistanceFrom) As Word.Document
        Dim doc = NewDoc("ミルクパン教室", "Webページはここをクリック")
        If Not linked Then Return doc
        doc.Hyperlinks.Add(FindRange(doc, "Webページはここをクリック"), "http://www.milk-pan-xxx.com/")
        With doc.Sections(1).Borders
            .DistanceFrom = from
            For side = Word.WdBorderType.wdBorderRight To Word.WdBorderType.wdBorderTop
                .Item(side).LineStyle = Word.WdLineStyle.wdLineStyleSingle
                .Item(side).LineWidth = Word.WdLineWidth.wdLineWidth150pt
            Next
        End With
        Return doc
    End Function

    ' A template the stand-in saves, standing for a built-in one.
    Private Shared Function Template(name As String) As String
        Dim tpl = MyApp.Documents.Add()
        tpl.Content.Text = "[タイトル]" & vbCr & "[本文]"
        tpl.SaveAs(Temp(name), Word.WdSaveFormat.wdFormatXMLTemplate)
        tpl.Close()
        Return Temp(name)
    End Function

    ' NOFILE: a newsletter made from the template, titled, saved as given, footer at footer pt.
    Private Shared Sub Doc208(saveAs As String, footer As Single)
        NewDoc()
        Dim doc = MyApp.Documents.Add(Template:=Template("ニュースレター（オータム）.dotx"))
        doc.Paragraphs(1).Range.Text = "モリミリア・ニュース"
        doc.SaveAs(Docs(saveAs))
        doc.Sections(1).PageSetup.FooterDistance = footer
    End Sub

    ' w02-09: the title with the gradient fill and double underline; the odd-page header with
    ' title and date, its tools closed unless asked.
    Private Shared Sub Doc209(toolsOpen As Boolean)
        Dim doc = NewDoc("ビジネスマナー基礎編", "あいさつの基本")
        With doc.Paragraphs(1).Range.Font
            .Fill.Visible = Core.MsoTriState.msoTrue
            .Fill.TwoColorGradient(Core.MsoGradientStyle.msoGradientHorizontal, 1)
            .Fill.ForeColor.RGB = 16372670
            .Fill.ForeColor.ObjectThemeColor = Word.WdThemeColorIndex.wdThemeColorAccent1
            .Underline = Word.WdUnderline.wdUnderlineDouble
        End With
        doc.PageSetup.OddAndEvenPagesHeaderFooter = True
        doc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = "ビジネスマナー" & vbTab & "[日付を選択]"
        MyApp.CommandBars("Header and Footer").Visible = toolsOpen
    End Sub

    ' w02-11: two reviewers' comments; the Clarity font scheme when given.
    Private Shared Function Doc211(clarity As Boolean, otherVisible As Boolean) As Word.Document
        Dim doc = NewDoc("打ち合わせメモ", "日程の確認", "会場の手配")
        If clarity Then
            File.WriteAllText(Temp("Clarity.xml"), "<?xml version=""1.0""?><a:fontScheme xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" name=""クラリティ""><a:majorFont><a:latin typeface=""Arial""/></a:majorFont><a:minorFont><a:latin typeface=""Arial""/></a:minorFont></a:fontScheme>")
            doc.DocumentTheme.ThemeFontScheme.Load(Temp("Clarity.xml"))
        End If
        With doc.Comments.Add(FindRange(doc, "日程"), "確認済み")
            .Author = "佐々木ひなこ"
            .Initial = "SH"
        End With
        With doc.Comments.Add(FindRange(doc, "会場"), "要相談")
            .Author = "山本たけし"
            .Initial = "YT"
        End With
        MyApp.ActiveWindow.View.Reviewers("山本たけし").Visible = otherVisible
        Return doc
    End Function

    ' w02-12: headings of three levels; a TOC of the given format and levels in place of the
    ' placeholder, tab leader dashes; the watermark of the given size (0: all left untouched).
    ' Levels "" take heading levels 1 to 3.
    Private Shared Sub Doc212(format As Word.WdTocFormat, levels As String, size As Single)
        Dim doc = NewDoc("研修報告書", "ここに目次が入る", "研修の概要", "目的", "対象者", "研修の成果", "まとめ")
        Dim styles = {"見出し 1", "見出し 2", "見出し 3", "見出し 1", "見出し 3"}
        For i = 0 To 4
            doc.Paragraphs(3 + i).Style = styles(i)
        Next
        If size = 0 Then Return
        Dim placeholder = FindRange(doc, "ここに目次が入る")
        Dim toc = If(levels = "", doc.TablesOfContents.Add(placeholder, True, 1, 3), doc.TablesOfContents.Add(placeholder, UseHeadingStyles:=False, AddedStyles:=levels))
        toc.TabLeader = Word.WdTabLeader.wdTabLeaderDashes
        doc.TablesOfContents.Format = format
        doc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes.AddTextEffect(Core.MsoPresetTextEffect.msoTextEffect1, "校閲専用", "ＭＳ Ｐゴシック", size, Core.MsoTriState.msoFalse, Core.MsoTriState.msoFalse, 0, 0)
    End Sub

    ' w02-14: the picture in line at the top; the post made as a new document, or the practice
    ' file itself saved under the post's name; nothing done when not solved.
    Private Shared Sub Doc214(solved As Boolean, newPost As Boolean)
        Dim doc = NewDoc("", "コーラス発表会のお知らせ", "日時：5月10日")
        If Not solved Then
            doc.Shapes.AddPicture(Temp("chorus.jpg"), Anchor:=doc.Paragraphs(1).Range)
            Return
        End If
        doc.InlineShapes.AddPicture(Temp("chorus.jpg"), Range:=doc.Range(0, 0))
        doc.SaveAs(Temp("w02-14.docx"))
        If newPost Then
            doc = MyApp.Documents.Add()
            doc.Content.Text = "コーラス発表会のお知らせ" & vbCr & "日時：5月10日"
        End If
        doc.SaveAs(Docs("コーラス.docx"))
    End Sub

    ' w02-15: a one-character indent on the given paragraphs; comments-only protection.
    Private Shared Sub Doc215(ParamArray indented() As Integer)
        Dim doc = NewDoc("おじぎの仕方", "背筋を伸ばし、腰から折るようにします。", "会釈")
        For Each i In indented
            doc.Paragraphs(i).CharacterUnitFirstLineIndent = 1
        Next
        doc.Protect(Word.WdProtectionType.wdAllowOnlyComments)
    End Sub

    ' w02-18: the practice file (split when asked) and, when made, the report from the template,
    ' saved; the report is split instead when the practice file is not.
    Private Shared Sub Doc218(made As Boolean, splitPractice As Boolean)
        Dim doc = NewDoc("はじめに", "調査の方法")
        doc.SaveAs(Temp("w02-18.docx"))
        doc.ActiveWindow.Split = splitPractice
        If Not made Then Return
        Dim report = MyApp.Documents.Add(Template:=Template("レポート（スパイス）.dotx"))
        report.Paragraphs(1).Range.Text = "参考資料"
        report.SaveAs(Docs("レポート.docx"))
        report.ActiveWindow.Split = Not splitPractice
    End Sub

    ' w02-13: the closing paragraph with the given line spacing.
    Private Shared Function Doc213(rule As Word.WdLineSpacing) As Word.Document
        Dim doc = NewDoc("Morimiria 合唱団", "練習日程", "お問い合わせは事務局まで", "")
        doc.Paragraphs(3).LineSpacingRule = rule
        doc.Paragraphs(3).LineSpacing = 36
        Return doc
    End Function

    ' w02-16: the heading, a teardrop shape (the heading's text copied or moved into it) and the
    ' bibliography replacing its placeholder (headings: 0 none, 2 placeholder left too).
    Private Shared Function Doc216(copied As Boolean, headings As Integer, Optional moved As Boolean = False) As Word.Document
        Dim doc = NewDoc("足に合った靴で", "靴選びのポイント", "文献目録", "")
        doc.Shapes.AddShape(Core.MsoAutoShapeType.msoShapeTear, 300, 50, 120, 120)
        If copied Or moved Then doc.Shapes(1).TextFrame.TextRange.Text = "足に合った靴で"
        If moved Then FindRange(doc, "足に合った靴で").Delete()
        If headings > 0 Then doc.Fields.Add(doc.Paragraphs(4).Range, Word.WdFieldType.wdFieldBibliography)
        If headings > 1 Then doc.Paragraphs(2).Range.InsertParagraphAfter() : doc.Paragraphs(3).Range.InsertBefore("文献目録")
        Return doc
    End Function

    ' w02-19: when solved, the first table turned into text and the two documents side by side
    ' (or stacked, Arrange All).
    Private Shared Sub Doc219(solved As Boolean, Optional stacked As Boolean = False, Optional separator As String = "；")
        Dim doc = NewDoc("立礼について", "表1 立礼の種類", "", "表2 座礼の種類")
        Dim table = doc.Tables.Add(doc.Paragraphs(3).Range, 2, 2)
        table.Cell(1, 1).Range.InsertBefore("種類") : table.Cell(1, 2).Range.InsertBefore("角度")
        table.Cell(2, 1).Range.InsertBefore("会釈") : table.Cell(2, 2).Range.InsertBefore("15度")
        If solved Then table.ConvertToText(Separator:=separator)
        doc.SaveAs(Temp("w02-19.docx"))
        Dim other = MyApp.Documents.Add()
        other.SaveAs(Temp("w02-19-2.docx"))
        doc.Activate()
        If stacked Then
            Place(doc.ActiveWindow, 0, 0)
            Place(other.ActiveWindow, 0, 600)
        ElseIf solved Then
            MyApp.Windows.CompareSideBySideWith(other)
        End If
    End Sub

    Private Shared Sub Place(window As Word.Window, left As Single, top As Single)
        window.WindowState = Word.WdWindowState.wdWindowStateNormal
        window.Left = left : window.Top = top : window.Width = 400 : window.Height = 600
    End Sub

    ' w02-20: contextual spelling as given, and a text box at the end with the given fill.
    Private Shared Function Doc220(speller As Boolean, color As Word.WdThemeColorIndex) As Word.Document
        Dim doc = NewDoc("ご案内", "会場のご案内", "詳しくは事務局まで")
        MyApp.Options.ContextualSpeller = speller
        doc.Shapes.AddTextbox(Core.MsoTextOrientation.msoTextOrientationHorizontal, 50, 50, 200, 60, doc.Paragraphs(1).Range)
        With doc.Shapes.AddTextbox(Core.MsoTextOrientation.msoTextOrientationHorizontal, 50, 600, 300, 80, doc.Paragraphs(3).Range).Fill
            .Visible = Core.MsoTriState.msoTrue
            .Solid()
            .ForeColor.ObjectThemeColor = color
            .ForeColor.TintAndShade = 0.8
        End With
        Return doc
    End Function

    ' --- one solved document for each question -----------------------------------------------

    <Fact> Public Sub Q201_passes_on_solved_document()
        Doc201({1, 2, 2, 1}).Shapes(1).Rotation = 25
        Expect(1, True, 1, 2)
    End Sub

    <Fact> Public Sub Q202_passes_on_solved_document()
        Doc202(LeftMarginArea, 60)
        MyApp.ActiveDocument.ExportAsFixedFormat(Docs("w02-02.pdf"), Word.WdExportFormat.wdExportFormatPDF)
        Try
            Expect(2, True, 1, 2)
        Finally
            Gone(Docs("w02-02.pdf"))
        End Try
    End Sub

    <Fact> Public Sub Q203_passes_on_solved_document()
        Doc203(2)
        Expect(3, True, 1, 2)
    End Sub

    <Fact> Public Sub Q204_passes_on_solved_document()
        NewDoc("自動回復")
        MyApp.Options.DefaultFilePath(Word.WdDefaultFilePath.wdAutoRecoverPath) = GetFolderPath(CSIDL_MYDOCUMENTS) & "\MOS2010作業用"
        Expect(4, True, 1)
    End Sub

    <Fact> Public Sub Q205_passes_on_solved_document()
        Doc205(141.75)
        Expect(5, True, 1, 2)
    End Sub

    <Fact> Public Sub Q206_passes_on_solved_document()
        Doc206(True, Word.WdBorderDistanceFrom.wdBorderDistanceFromText)
        Expect(6, True, 1, 2)
    End Sub

    <Fact> Public Sub Q207_passes_on_solved_document()
        Doc207(True)
        Expect(7, True, 1, 2, 3)
    End Sub

    <Fact> Public Sub Q208_passes_on_solved_document()
        Try
            Doc208("ニュースレター.docx", 42.52)
            Expect(8, True, 1, 2)
        Finally
            Gone(Docs("ニュースレター.docx"))
        End Try
    End Sub

    <Fact> Public Sub Q209_passes_on_solved_document()
        Doc209(False)
        Expect(9, True, 1, 2)
    End Sub

    <Fact> Public Sub Q210_passes_on_solved_document()
        Doc210("ネットでも使える")
        Expect(10, True, 1, 2)
    End Sub

    <Fact> Public Sub Q211_passes_on_solved_document()
        Doc211(True, False)
        Expect(11, True, 1, 2)
    End Sub

    <Fact> Public Sub Q212_passes_on_solved_document()
        Doc212(Word.WdTocFormat.wdTOCClassic, "見出し 1,1,見出し 3,2", 120)
        Expect(12, True, 1, 2)
    End Sub

    <Fact> Public Sub Q213_passes_on_solved_document()
        Doc213(Word.WdLineSpacing.wdLineSpaceExactly)
        MyApp.AutoCorrect.OtherCorrectionsExceptions.Add("Morimiria")
        Expect(13, True, 1, 2)
    End Sub

    <Fact> Public Sub Q214_passes_on_solved_document()
        Try
            Doc214(True, True)
            Expect(14, True, 1, 2)
        Finally
            Gone(Docs("コーラス.docx"))
        End Try
    End Sub

    <Fact> Public Sub Q215_passes_on_solved_document()
        Doc215(2)
        Expect(15, True, 1, 2)
    End Sub

    <Fact> Public Sub Q216_passes_on_solved_document()
        Doc216(True, 1)
        Expect(16, True, 1, 2)
    End Sub

    <Fact> Public Sub Q217_passes_on_solved_document()
        Doc217(31)
        Expect(17, True, 1, 2)
    End Sub

    <Fact> Public Sub Q218_passes_on_solved_document()
        Try
            Doc218(True, True)
            Expect(18, True, 1, 2)
        Finally
            Gone(Docs("レポート.docx"))
        End Try
    End Sub

    <Fact> Public Sub Q219_passes_on_solved_document()
        Doc219(True)
        Expect(19, True, 1, 2)
    End Sub

    <Fact> Public Sub Q220_passes_on_solved_document()
        Doc220(False, Word.WdThemeColorIndex.wdThemeColorAccent5)
        Expect(20, True, 1, 2)
    End Sub

    ' --- the rules the graders rest on -------------------------------------------------------

    <Fact> Public Sub Exact_counts_decide_the_grade()
        ' List levels: the first item demoted as well, or only one item demoted.
        Doc201({2, 2, 2, 1})
        Expect(1, False, 2)
        Doc201({1, 2, 1, 1})
        Expect(1, False, 2)
        ' Two shapes turned by 25 degrees: the piano is not told apart.
        Dim doc = Doc201({1, 2, 2, 1})
        doc.Shapes(1).Rotation = 25
        doc.Shapes.AddPicture(Temp("note.wmf")).Rotation = 25
        Expect(1, False, 1)
        ' The placeholder 文献目録 left beside the inserted bibliography.
        Doc216(True, 2)
        Expect(16, False, 2)
        ' The commented text may run one character past the heading, not two.
        Doc210("ネットでも使える情")
        Expect(10, True, 2)
        Doc210("ネットでも使える情報")
        Expect(10, False, 2)
    End Sub

    <Fact> Public Sub Neighbouring_paragraphs_must_keep_their_format()
        ' A third line spaced out, a third paragraph indented, the next paragraph kept together.
        Doc203(3)
        Expect(3, False, 1)
        Expect(3, True, 2)
        Doc215(2, 3)
        Expect(15, False, 1)
        Doc217(31, 32)
        Expect(17, True, 1)
        Expect(17, False, 2)
    End Sub

    <Fact> Public Sub Tolerances_end_where_stated()
        Try
            ' Footer 15 mm = 42.52 pt, ±1 pt.
            Doc208("ニュースレター.docx", 43.5)
            Expect(8, True, 2)
            Doc208("ニュースレター.docx", 43.6)
            Expect(8, False, 2)
        Finally
            Gone(Docs("ニュースレター.docx"))
        End Try
        ' Relative position 60%, ±0.5.
        Dim photo = Doc202(LeftMarginArea, 60.5)
        Expect(2, True, 1)
        photo.LeftRelative = 60.6
        Expect(2, False, 1)
        ' Column width 50 mm = 141.75 pt, ±2 pt.
        Doc205(143.75)
        Expect(5, True, 1)
        Doc205(143.8)
        Expect(5, False, 1)
    End Sub

    <Fact> Public Sub Footer_task_needs_the_newsletter_of_task_one()
        ' The footer is right, but the document was saved under another name.
        Try
            Doc208("お知らせ.docx", 42.52)
            Expect(8, False, 1, 2)
        Finally
            Gone(Docs("お知らせ.docx"))
        End Try
    End Sub

    <Fact> Public Sub Wrong_settings_fail_their_task_only()
        ' Page border measured from the page edge.
        Doc206(True, Word.WdBorderDistanceFrom.wdBorderDistanceFromPageEdge)
        Expect(6, True, 1)
        Expect(6, False, 2)
        ' Formal instead of Classic; Heading 2 listed too (levels 1 to 3); a watermark of 100.
        Doc212(Word.WdTocFormat.wdTOCFormal, "見出し 1,1,見出し 3,2", 120)
        Expect(12, False, 1)
        Expect(12, True, 2)
        Doc212(Word.WdTocFormat.wdTOCClassic, "", 120)
        Expect(12, False, 1)
        Doc212(Word.WdTocFormat.wdTOCClassic, "見出し 1,1,見出し 3,2", 100)
        Expect(12, True, 1)
        Expect(12, False, 2)
        ' At least 36 pt instead of exactly.
        Doc213(Word.WdLineSpacing.wdLineSpaceAtLeast)
        Expect(13, False, 2)
        ' The other reviewer still shown.
        Doc211(True, True)
        Expect(11, True, 1)
        Expect(11, False, 2)
        ' Windows stacked one above the other (Arrange All) instead of side by side.
        Doc219(True, stacked:=True)
        Expect(19, True, 1)
        Expect(19, False, 2)
        ' Accent 1 instead of Accent 5.
        Doc220(False, Word.WdThemeColorIndex.wdThemeColorAccent1)
        Expect(20, True, 1)
        Expect(20, False, 2)
        ' 60% of the page instead of the left margin.
        Doc202(Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionPage, 60)
        Expect(2, False, 1)
        ' The heading moved into the teardrop instead of copied.
        Doc216(False, 1, True)
        Expect(16, False, 1)
        Expect(16, True, 2)
        ' Columns separated by tabs.
        Doc219(True, separator:=vbTab)
        Expect(19, False, 1)
        Expect(19, True, 2)
        ' The link on part of the phrase only.
        NewDoc("ミルクパン教室", "Webページはここをクリック").Hyperlinks.Add(FindRange(MyApp.ActiveDocument, "Webページ"), "http://www.milk-pan-xxx.com/")
        Expect(6, False, 1)
    End Sub

    <Fact> Public Sub Work_done_the_wrong_way_fails_that_task()
        ' The commerce address left in the merge.
        Doc207(False)
        Expect(7, True, 1, 2)
        Expect(7, False, 3)
        ' The header tools left open.
        Doc209(True)
        Expect(9, True, 1)
        Expect(9, False, 2)
        ' AutoRecover into the Pictures folder.
        NewDoc("自動回復")
        MyApp.Options.DefaultFilePath(Word.WdDefaultFilePath.wdAutoRecoverPath) = GetFolderPath(CSIDL_MYPICTURES) & "\MOS2010作業用"
        Expect(4, False, 1)
        ' Only the as-you-type replacement of addresses turned off.
        Doc210("ネットでも使える")
        MyApp.Options.AutoFormatReplaceHyperlinks = True
        Expect(10, False, 1)
        Expect(10, True, 2)
        Try
            ' The practice file saved under the post's name instead of a new post.
            Doc214(True, False)
            Expect(14, True, 1)
            Expect(14, False, 2)
            ' The report split instead of the practice file.
            Doc218(True, False)
            Expect(18, True, 1)
            Expect(18, False, 2)
        Finally
            Gone(Docs("コーラス.docx"))
            Gone(Docs("レポート.docx"))
        End Try
    End Sub

    <Fact> Public Sub Untouched_documents_fail_every_task()
        Doc201({1, 1, 1, 1})
        Expect(1, False, 1, 2)
        Gone(Docs("w02-02.pdf"))
        NewDoc("新しいスタッフの紹介").Shapes.AddPicture(Temp("woman.jpg"))
        Expect(2, False, 1, 2)
        Doc206(False, Word.WdBorderDistanceFrom.wdBorderDistanceFromPageEdge)
        Expect(6, False, 1, 2)
        Doc211(False, True)
        Expect(11, False, 1, 2)
        Doc212(Word.WdTocFormat.wdTOCTemplate, "", 0)
        Expect(12, False, 1, 2)
        Doc213(Word.WdLineSpacing.wdLineSpaceSingle)
        Expect(13, False, 1, 2)
        Doc214(False, False)
        Expect(14, False, 1, 2)
        Doc216(False, 0)
        Expect(16, False, 1, 2)
        Doc218(False, False)
        Expect(18, False, 1, 2)
        Doc219(False)
        Expect(19, False, 1, 2)
        ' Setup 155 turns contextual spelling on before the question.
        Dim doc = NewDoc("ご案内", "詳しくは事務局まで")
        MyApp.Options.ContextualSpeller = True
        doc.Shapes.AddTextbox(Core.MsoTextOrientation.msoTextOrientationHorizontal, 50, 600, 300, 80, doc.Paragraphs(2).Range)
        Expect(20, False, 1, 2)
    End Sub

    <Fact> Public Sub Start_grades_questions_1_and_6_from_documents_saved_by_the_stand_in()
        SourceDir = Temp("") & Path.DirectorySeparatorChar
        MyApp = New Word.Application()
        LoadExams()
        Dim console0 = Console.Out
        For Each solved In {True, False}
            Doc201(If(solved, {1, 2, 2, 1}, {1, 1, 1, 1})).Shapes(1).Rotation = If(solved, 25, 0)
            MyApp.ActiveDocument.SaveAs(SourceDir & "w02-01.docx")
            Doc206(solved, Word.WdBorderDistanceFrom.wdBorderDistanceFromText).SaveAs(SourceDir & "w02-06.docx")
            MyApp = New Word.Application()
            Dim output As New StringWriter()
            Dim won As Integer = 0, possible As Integer = 0
            Try
                Console.SetOut(output)
                Console.SetIn(New StringReader(vbLf & vbLf))
                RunQuestion(1, 0, won, possible)
                RunQuestion(1, 5, won, possible)
            Finally
                Console.SetOut(console0)
            End Try
            Assert.Equal(4, possible)
            Assert.Equal(If(solved, 4, 0), won)
            Assert.Equal(If(solved, 0, 4), output.ToString().Split("×"c).Length - 1)
        Next
    End Sub

End Class
