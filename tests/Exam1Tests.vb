' Exam 1: each question graded on the document that the correct work leaves, then the rules the
' graders rest on, each broken once, and the untouched documents.
Imports Microsoft.Office.Core

Public Class Exam1Tests

    ' ---- documents in the state the learner's work leaves (solved:=False: the question as given)

    ' The names differ from the globals Q1 and Q2, which VB would not tell apart by case.
    Private Shared Sub Expect(task1 As Boolean, task2 As Boolean, what As String)
        ' Q1 and Q2 hold the two part results after Grade. The message carries the actual value,
        ' so "108 one left: Q2 is True" shows which part went against the expectation.
        Assert.True(task1 = Q1, what & ": Q1 is " & Q1)
        Assert.True(task2 = Q2, what & ": Q2 is " & Q2)
    End Sub

    Private Shared Function Filler(count As Integer, text As String) As String()
        ' Builds count numbered sentences, each ending in 。; Filler(2, "x") gives {"x1。", "x2。"}.
        ' Doc115, Doc118 and Doc119 use them to push the paragraphs under test to fixed positions.
        Return Enumerable.Range(1, count).Select(Function(i) text & i & "。").ToArray()
    End Function

    Private Shared Function Local(windowsPath As String) As String
        ' Paths here are joined with \ after GetFolderPath. Swapping it for the platform separator
        ' lets File.Delete reach the same file where the separator is /; on Windows the string is
        ' unchanged.
        Return windowsPath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ' A theme file as the stand-in reads it: its theme XML.
    Private Shared Function ThemeFile(name As String) As String
        ' The name is repeated in the color, font and format schemes, so Composite and Civic
        ' differ in every scheme name. The file is rewritten in the temp folder on each call.
        Dim file = Path.Combine(Path.GetTempPath(), name & ".thmx")
        IO.File.WriteAllText(file, "<a:theme xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" name=""" & name & """><a:themeElements><a:clrScheme name=""" & name &
                             """/><a:fontScheme name=""" & name & """/><a:fmtScheme name=""" & name & """/></a:themeElements></a:theme>")
        Return file
    End Function

    Private Shared Sub Caret(doc As Word.Document, position As Integer)
        ' Collapses the active window's selection to a single point, which becomes the insertion
        ' point the graders read.
        doc.ActiveWindow.Selection.SetRange(position, position)
    End Sub

    Private Shared Function Doc101(Optional solved As Boolean = True) As Word.Document
        ' Paragraph 2 is the heading and paragraph 3 the empty line under it. The solved form puts
        ' the picture there, shows the Navigation pane and leaves the caret one character into
        ' paragraph 3.
        Dim d = NewDoc("施設の利用について", "利用手続きの流れ", "", "申込書を窓口に提出してください。")
        If solved Then
            d.Paragraphs(3).Range.InlineShapes.AddPicture("flow.png")
            MyApp.CommandBars("Navigation").Visible = True
            Caret(d, d.Paragraphs(3).Range.Start + 1)
        End If
        Return d
    End Function

    Private Shared Function Doc102() As Word.Document
        ' There is no question form. The picture in paragraph 7 is scaled to 75 and set 224.95 pt
        ' wide, and each of section 1's four borders gets apple art 20 wide.
        Dim d = NewDoc("ボランティア募集", "清掃活動", "", "日時", "場所", "持ち物", "", "以上")
        d.Paragraphs(3).Range.InlineShapes.AddPicture("a.png")
        Dim pic = d.Paragraphs(7).Range.InlineShapes.AddPicture("apple.png")
        pic.ScaleHeight = 75
        pic.ScaleWidth = 75
        pic.Width = 224.95
        For i = 1 To 4
            d.Sections(1).Borders(i).ArtStyle = Word.WdPageBorderArt.wdArtApples
            d.Sections(1).Borders(i).ArtWidth = 20
        Next
        Return d
    End Function

    Private Shared Function Doc103(Optional solved As Boolean = True, Optional style As Word.WdListNumberStyle = Word.WdListNumberStyle.wdListNumberStyleUppercaseRoman) As Word.Document
        Dim d = NewDoc("防災訓練のお知らせ", "日時", "集合場所", "持ち物", "以上")
        ' The solved form changes the first level's number style before the template is applied to
        ' paragraphs 2 to 4. That lets Wrong_settings_fail pass lowercase Roman through style.
        Dim t = MyApp.ListGalleries(Word.WdListGalleryType.wdNumberGallery).ListTemplates(1)
        If solved Then
            d.Paragraphs(1).Style = "表題"
            t.ListLevels(1).NumberStyle = style
        End If
        d.Range(d.Paragraphs(2).Range.Start, d.Paragraphs(4).Range.End).ListFormat.ApplyListTemplate(t)
        Return d
    End Function

    Private Shared Function Doc104() As Word.Document
        Dim d = NewDoc("今月の行事", "", "以上")
        ' This is a 7-by-6 table in the empty paragraph 2. Rows 6 and 7 are each merged across all
        ' six columns, and row 6 holds the note. A picture follows in a new last paragraph, with
        ' its file name as alternative text.
        Dim t = d.Tables.Add(d.Paragraphs(2).Range, 7, 6)
        t.Cell(6, 1).Range.InsertBefore("給食費は月末に集金します。")
        t.Cell(6, 1).Merge(t.Cell(6, 6))
        t.Cell(7, 1).Merge(t.Cell(7, 6))
        d.Content.InsertParagraphAfter()
        Dim pic = d.Paragraphs(d.Paragraphs.Count).Range.InlineShapes.AddPicture("j0217698.wmf")
        pic.AlternativeText = "j0217698.wmf"
        Return d
    End Function

    Private Shared Function Doc105(Optional solved As Boolean = True) As Word.Document
        Dim d = NewDoc("各位", "社員旅行の行き先が決まりました。")
        ' The first shape sits low (top 500) and the second high (top 20). So Shapes(1) is the
        ' lower rectangle and Shapes(2) the topmost one the tests change.
        d.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 40, 500, 300, 60)
        Dim top = d.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 40, 20, 300, 60)
        If solved Then
            top.TextFrame.TextRange.Text = "社内レター"
            top.TextFrame.TextRange.Font.Size = 18
            top.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorTop
            d.Final = True
        End If
        Return d
    End Function

    ' The question document, and (solved) the blog post made from it: a new document in Web
    ' Layout that carries the text, highlight included.
    Private Shared Function Doc106(Optional solved As Boolean = True) As Word.Document
        Dim text = "訂正のお知らせ" & vbCr & "先日お送りした資料に誤りがありました。" & vbCr & "誤記内容　下表のとおり" & vbCr & "ご迷惑をおかけしました。"
        Dim d = NewDoc(text)
        If Not solved Then Return d
        Dim post = MyApp.Documents.Add()
        post.Content.Text = text
        ' Only the third line of the post is highlighted. The tests later highlight paragraph 4
        ' (the line after) or paragraph 2 (the line before) to break this.
        FindRange(post, "誤記内容　下表のとおり").HighlightColorIndex = Word.WdColorIndex.wdTurquoise
        post.ActiveWindow.View.Type = Word.WdViewType.wdWebView
        Return post
    End Function

    Private Shared Function Doc107(Optional solved As Boolean = True) As Word.Document
        ' Chr(12) at the start of paragraph 3 begins page 2, so the map (paragraph 2) is on page 1
        ' and the photo (paragraph 4) on page 2. The solved form puts the effect on that photo and
        ' leaves the lower pane's caret at 四季.
        Dim d = NewDoc("公園の紹介", "", Chr(12) & "四季の花", "", "春には桜が咲きます。")
        d.Paragraphs(2).Range.InlineShapes.AddPicture("map.jpg")
        Dim photo = d.Paragraphs(4).Range.InlineShapes.AddPicture("flower.jpg")
        If solved Then
            photo.Fill.PictureEffects.Insert(MsoPictureEffectType.msoEffectPastelsSmooth)
            d.ActiveWindow.Split = True
            d.ActiveWindow.Panes(2).Selection.SetRange(FindRange(d, "四季").Start, FindRange(d, "四季").Start)
        End If
        Return d
    End Function

    Private Shared Function Doc108() As Word.Document
        Dim d = NewDoc("授業のご案内", "授業は毎週土曜日です。", "授業料は月額3,000円です。")
        ' There is no question form: B5 landscape, left margin 54 pt, and every 授業 replaced. That
        ' makes three replacements, in the title, in paragraph 2 and in 授業料.
        d.PageSetup.PaperSize = Word.WdPaperSize.wdPaperB5
        d.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
        d.PageSetup.LeftMargin = 54
        d.Content.Find.Execute(FindText:="授業", ReplaceWith:="レッスン", Replace:=Word.WdReplace.wdReplaceAll)
        Return d
    End Function

    ''' <summary>
    ''' Tests delete this file through Local once graded, inside Finally, so no web page is left for
    ''' the next test.
    ''' </summary>
    Private Shared ReadOnly WebPage As String = GetFolderPath(CSIDL_MYDOCUMENTS) & "\w01-09.mht"

    Private Shared Function Doc109(Optional solved As Boolean = True) As Word.Document
        Dim d = NewDoc("ボランティア募集", "", "地域の清掃活動に参加しませんか。", "日時　5月10日")
        If solved Then
            ' Paragraph 3 is the body text under the title, since paragraph 2 is empty. The
            ' Documents folder is created first so the save has a folder to go into.
            d.Paragraphs(3).CharacterUnitLeftIndent = 2
            d.Paragraphs(3).CharacterUnitRightIndent = 2
            Directory.CreateDirectory(GetFolderPath(CSIDL_MYDOCUMENTS))
            d.SaveAs(WebPage, Word.WdSaveFormat.wdFormatWebArchive)
        End If
        Return d
    End Function

    Private Shared Function Doc110(Optional solved As Boolean = True) As Word.Document
        Dim d = NewDoc("5周年のご挨拶", "新商品をご用意しました。", "詳しくは弊社のWebサイトをご覧ください。")
        If solved Then
            ' The link sits on 弊社のWebサイト only, and the primary header gets the campaign text. The
            ' tests move the link, widen it by one character or change the address.
            d.Hyperlinks.Add(FindRange(d, "弊社のWebサイト"), "http://www.meron.xxx.jp/")
            d.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = "5周年キャンペーン"
        End If
        Return d
    End Function

    Private Shared Function Doc111(Optional solved As Boolean = True) As Word.Document
        Dim d = NewDoc("発注書", "コピー用紙　10箱", "トナー　2本", "封筒　500枚")
        ' There are three comments, and the second one (トナー) is kept as target. The bottom box
        ' (top 600) is added before the top box (top 80). The solved form deletes only that
        ' comment and gives the bottom box a shadow 2.1 left and 2.1 down, with its text centered
        ' vertically.
        d.Comments.Add(FindRange(d, "コピー用紙"), "単価を確認すること。")
        Dim target = d.Comments.Add(FindRange(d, "トナー"), "数量を確認すること。")
        d.Comments.Add(FindRange(d, "封筒"), "納期を確認すること。")
        Dim bottom = d.Shapes.AddTextbox(MsoTextOrientation.msoTextOrientationHorizontal, 40, 600, 300, 60)
        d.Shapes.AddTextbox(MsoTextOrientation.msoTextOrientationHorizontal, 40, 80, 300, 60)
        If solved Then
            target.Delete()
            bottom.Shadow.Visible = MsoTriState.msoTrue
            bottom.Shadow.OffsetX = -2.1
            bottom.Shadow.OffsetY = 2.1
            bottom.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
        End If
        Return d
    End Function

    Private Shared Function Doc112(Optional solved As Boolean = True) As Word.Document
        Dim d = NewDoc("商品一覧", "", "以上")
        ' The solved order is the sorted list of names; the question order is shuffled. Row 1 is
        ' the heading, rows 2 to 6 hold items numbered 1 to 5, and row 7 holds 合計.
        Dim names = If(solved, {"アップルパイ", "シュークリーム", "チーズケーキ", "プリン", "モンブラン"}, {"プリン", "アップルパイ", "モンブラン", "チーズケーキ", "シュークリーム"})
        Dim t = d.Tables.Add(d.Paragraphs(2).Range, 7, 2)
        t.Cell(1, 1).Range.InsertBefore("No.")
        t.Cell(1, 2).Range.InsertBefore("商品名")
        For r = 2 To 6
            t.Cell(r, 1).Range.InsertBefore(CStr(r - 1))
            t.Cell(r, 2).Range.InsertBefore(names(r - 2))
        Next
        t.Cell(7, 2).Range.InsertBefore("合計")
        If solved Then
            ' This is a text-effect shape in the primary header, named PowerPlusWaterMarkObject1
            ' and turned to 315. Wrong_settings_fail sets Rotation to 0 to lay it flat.
            Dim mark = d.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes.AddTextEffect(MsoPresetTextEffect.msoTextEffect1, "至急", "ＭＳ ゴシック", 1, MsoTriState.msoFalse, MsoTriState.msoFalse, 0, 0)
            mark.Name = "PowerPlusWaterMarkObject1"
            mark.Rotation = 315
        End If
        Return d
    End Function

    Private Shared Function Doc113(Optional solved As Boolean = True, Optional secondLevel As Integer = 3) As Word.Document
        Dim d = NewDoc("インターネットの活用", "", "用途を図にまとめました。")
        ' One top node gets second-level nodes under it: 4 in the question, or secondLevel when
        ' solved (default 3, one fewer). The solved form also names the top node インターネット and
        ' applies the Composite theme.
        Dim art = d.Shapes.AddSmartArt(MyApp.SmartArtLayouts(1), 40, 40, 300, 200).SmartArt
        Dim top = art.AllNodes.Add()
        For i = 1 To If(solved, secondLevel, 4)
            top.AddNode(MsoSmartArtNodePosition.msoSmartArtNodeBelow).TextFrame2.TextRange.Text = "用途" & i
        Next
        If solved Then
            top.TextFrame2.TextRange.Text = "インターネット"
            d.ApplyDocumentTheme(ThemeFile("Composite"))
        End If
        Return d
    End Function

    Private Shared Function Doc114() As Word.Document
        ' Paragraphs 5 and 7 hold 図 and get a SEQ field just before their paragraph mark (End -
        ' 1), giving two captions. The document is saved to the temp folder with a password; there
        ' is no question form.
        Dim d = NewDoc("動物園の人気者", "", "パンダ", "", "図 ", "/", "図 ", "/")
        For Each p In {5, 7}
            Dim at = d.Paragraphs(p).Range.End - 1
            d.Fields.Add(d.Range(at, at), Word.WdFieldType.wdFieldEmpty, "SEQ 図 \* ROMAN")
        Next
        d.SaveAs(Path.Combine(Path.GetTempPath(), "w01-14.docx"), Password:="pass")
        Return d
    End Function

    Private Shared Function Doc115() As Word.Document
        ' Paragraphs 1 to 5 are filler, 6 to 9 the four steps and 10 is 以上. The bullet list covers
        ' 6 to 9, and only the second item is indented 42 pt, against 21 pt for the others.
        Dim d = NewDoc(Filler(5, "粗大ごみの出し方").Concat({"まずは、電話で申し込みます。", "申し込み時に料金をお知らせします。", "大型ごみ処理券を購入します。", "当日朝8時までに出します。", "以上"}).ToArray())
        Dim t = MyApp.ListGalleries(Word.WdListGalleryType.wdBulletGallery).ListTemplates(1)
        t.ListLevels(1).NumberFormat = ChrW(&HF075)
        d.Range(d.Paragraphs(6).Range.Start, d.Paragraphs(9).Range.End).ListFormat.ApplyListTemplate(t)
        For i = 1 To 4
            d.Lists(1).ListParagraphs(i).LeftIndent = If(i = 2, 42, 21)
        Next
        Return d
    End Function

    Private Shared Function Doc116() As Word.Document
        ' Chr(12) starts each of the two later headings on a new page. The comment sits on the
        ' last heading, the caret is at its start, and the Navigation pane is shown.
        Dim d = NewDoc("活動報告", Chr(12) & "参加者の声", Chr(12) & "ボランティア、やってみました", "楽しく活動できました。")
        MyApp.CommandBars("Navigation").Visible = True
        Dim heading = FindRange(d, "ボランティア、やってみました")
        d.Comments.Add(heading, "体験談より")
        Caret(d, heading.Start)
        Return d
    End Function

    ' One of the three shapes is the tiger photo; a saved picture counts its file's bytes, and
    ' the saved document may not pass 80000 bytes (the untouched photo is larger).
    Private Shared Function Doc117(Optional solved As Boolean = True) As Word.Document
        Dim d = NewDoc("ご案内", "", "■営業時間", "")
        Dim photo = Path.Combine(Path.GetTempPath(), "tiger.jpg")
        ' The file holds 20000 zero bytes when solved, under 80000, and 90000 in the question,
        ' over it. The other two shapes are rectangles at top 200 and 300.
        File.WriteAllBytes(photo, New Byte(If(solved, 20000, 90000) - 1) {})
        d.Shapes.AddPicture(photo, Left:=40, Top:=100, Width:=100, Height:=80)
        For i = 2 To 3
            d.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 40, 100 * i, 100, 80)
        Next
        d.Tables.Add(d.Paragraphs(2).Range, 1, 1)
        If solved Then
            Dim t = d.Tables.Add(d.Paragraphs(d.Paragraphs.Count).Range, 3, 2)
            Dim cells = {"３月", "９：００", "４月", "９：００", "１月", "１０：００"}
            For k = 0 To 5
                ' k \ 2 + 1 gives the row and k Mod 2 + 1 the column, so the six values fill the
                ' 3-by-2 table row by row; for example, k = 3 puts ９：００ in cell (2, 2).
                t.Cell(k \ 2 + 1, k Mod 2 + 1).Range.InsertBefore(cells(k))
            Next
        End If
        d.SaveAs(Path.Combine(Path.GetTempPath(), "w01-17.docx"))
        Return d
    End Function

    Private Shared Function Doc118(Optional solved As Boolean = True) As Word.Document
        ' Paragraph 10 is the heading お問い合わせ先一覧, 11 to 15 are the five filler lines with a tab,
        ' and 16 is 以上.
        Dim d = NewDoc(New String() {"粗大ごみ受付センター", "", "ご案内", "", "【所在地】中央区1-2-3", "", "【持ち込みの受付】平日9時～17時", "", "", "お問い合わせ先一覧"}.Concat(Filler(5, "受付窓口" & vbTab & "03-0000-000")).Concat({"以上"}).ToArray())
        If solved Then
            FindRange(d, "【所在地】").FitTextWidth = 9 * 10.5
            For p = 11 To 15
                ' 210 pt is 20 characters of 10.5 pt; each of the five lines gets a left tab there
                ' with a dotted leader.
                d.Paragraphs(p).TabStops.Add(210, Word.WdTabAlignment.wdAlignTabLeft, Word.WdTabLeader.wdTabLeaderDots)
            Next
        End If
        Return d
    End Function

    Private Shared Function Doc119() As Word.Document
        ' Thirty filler paragraphs come first. A page break and an empty paragraph go before (６),
        ' and the endnote sits on 情報モラル in the last paragraph.
        Dim d = NewDoc(Filler(30, "インターネットの注意点").Concat({"（６）有害情報や悪質メールについて", "情報モラルの欠如が原因です。"}).ToArray())
        FindRange(d, "（６）有害情報").InsertBefore(Chr(12) & vbCr)
        d.Endnotes.Add(FindRange(d, "情報モラル"), , "情報社会におけるルールのこと")
        Return d
    End Function

    Private Shared Function Doc120() As Word.Document
        Dim d = NewDoc("感謝状", "", "殿", "長年のご尽力に感謝します。")
        d.MailMerge.OpenDataSource(GetFolderPath(CSIDL_MYDOCUMENTS) & "\名簿.xlsx", SQLStatement:="SELECT * FROM `勤続年数$`")
        d.MailMerge.DataSource.StandInAddRecord("氏名", "山田　花子")
        d.MailMerge.Fields.Add(d.Range(d.Paragraphs(3).Range.Start, d.Paragraphs(3).Range.Start), "氏名")
        d.MailMerge.ViewMailMergeFieldCodes = 0
        Return d
    End Function

    ' ---- each question passes on its solved document

    <Fact>
    Public Sub Q101_passes_on_solved_document()
        Doc101()
        Grade(1, 1)
        Expect(True, True, "101")
    End Sub

    <Fact>
    Public Sub Q102_passes_on_solved_document()
        Doc102()
        Grade(1, 2)
        Expect(True, True, "102")
    End Sub

    <Fact>
    Public Sub Q103_passes_on_solved_document()
        Doc103()
        Grade(1, 3)
        Expect(True, True, "103")
    End Sub

    <Fact>
    Public Sub Q104_passes_on_solved_document()
        Doc104()
        Grade(1, 4)
        Expect(True, True, "104")
    End Sub

    <Fact>
    Public Sub Q105_passes_on_solved_document()
        Doc105()
        Grade(1, 5)
        Expect(True, True, "105")
    End Sub

    <Fact>
    Public Sub Q106_passes_on_solved_document()
        Doc106()
        Grade(1, 6)
        Expect(True, True, "106")
    End Sub

    <Fact>
    Public Sub Q107_passes_on_solved_document()
        Doc107()
        Grade(1, 7)
        Expect(True, True, "107")
    End Sub

    <Fact>
    Public Sub Q108_passes_on_solved_document()
        Doc108()
        Grade(1, 8)
        Expect(True, True, "108")
    End Sub

    <Fact>
    Public Sub Q109_passes_on_solved_document()
        Try
            Doc109()
            Grade(1, 9)
            Expect(True, True, "109")
        Finally
            ' This runs in Finally, so a failed assertion still leaves no web page behind.
            File.Delete(Local(WebPage))
        End Try
    End Sub

    <Fact>
    Public Sub Q110_passes_on_solved_document()
        Doc110()
        Grade(1, 10)
        Expect(True, True, "110")
    End Sub

    <Fact>
    Public Sub Q111_passes_on_solved_document()
        Doc111()
        Grade(1, 11)
        Expect(True, True, "111")
    End Sub

    <Fact>
    Public Sub Q112_passes_on_solved_document()
        Doc112()
        Grade(1, 12)
        Expect(True, True, "112")
    End Sub

    <Fact>
    Public Sub Q113_passes_on_solved_document()
        Doc113()
        Grade(1, 13)
        Expect(True, True, "113")
    End Sub

    <Fact>
    Public Sub Q114_passes_on_solved_document()
        ' The test itself never writes this file; it is removed in case grading leaves it. The
        ' folder is created first, so File.Delete has a folder to look in even when the file is
        ' absent.
        Dim copy = GetFolderPath(CSIDL_MYDOCUMENTS) & "\mostemp114.docx"
        Try
            Directory.CreateDirectory(GetFolderPath(CSIDL_MYDOCUMENTS))
            Doc114()
            Grade(1, 14)
            Expect(True, True, "114")
            ' Besides the two parts, the active document must still carry its password after
            ' grading.
            Assert.True(MyApp.ActiveDocument.HasPassword)
        Finally
            File.Delete(Local(copy))
        End Try
    End Sub

    <Fact>
    Public Sub Q115_passes_on_solved_document()
        Doc115()
        Grade(1, 15)
        Expect(True, True, "115")
    End Sub

    <Fact>
    Public Sub Q116_passes_on_solved_document()
        Doc116()
        Grade(1, 16)
        Expect(True, True, "116")
    End Sub

    <Fact>
    Public Sub Q117_passes_on_solved_document()
        Doc117()
        Grade(1, 17)
        Expect(True, True, "117")
    End Sub

    <Fact>
    Public Sub Q118_passes_on_solved_document()
        Doc118()
        Grade(1, 18)
        Expect(True, True, "118")
    End Sub

    <Fact>
    Public Sub Q119_passes_on_solved_document()
        Doc119()
        Grade(1, 19)
        Expect(True, True, "119")
    End Sub

    <Fact>
    Public Sub Q120_passes_on_solved_document()
        Doc120()
        Grade(1, 20)
        Expect(True, True, "120")
    End Sub

    ' ---- the rules the graders rest on

    <Fact>
    Public Sub Counts_are_exact()
        ' レッスン three times: a fourth, or one left as 授業, fails.
        Doc108().Content.InsertAfter("レッスンの持ち物" & vbCr)
        ' InsertAfter adds a fourth レッスン to the three replacements, so only part 2 fails.
        Grade(1, 8)
        Expect(True, False, "108 four")
        ' Turning レッスン料 back into 授業料 leaves two レッスン and one 授業.
        FindRange(Doc108(), "レッスン料").Text = "授業料"
        Grade(1, 8)
        Expect(True, False, "108 one left")
        ' Four second-level shapes less one: none or two deleted fails.
        Doc113(secondLevel:=4)
        Grade(1, 13)
        Expect(False, True, "113 none deleted")
        Doc113(secondLevel:=2)
        Grade(1, 13)
        Expect(False, True, "113 two deleted")
        Dim d = Doc113()
        ' Adding a node After the top node makes a second first-level node, also named インターネット.
        d.Shapes(1).SmartArt.AllNodes(1).AddNode(MsoSmartArtNodePosition.msoSmartArtNodeAfter).TextFrame2.TextRange.Text = "インターネット"
        Grade(1, 13)
        Expect(False, True, "113 two first-level shapes")
        ' The art effect on one picture only.
        d = Doc107()
        ' InlineShapes(1) is the page-1 map, so together with the solved photo two pictures carry
        ' the effect.
        d.InlineShapes(1).Fill.PictureEffects.Insert(MsoPictureEffectType.msoEffectPastelsSmooth)
        Grade(1, 7)
        Expect(False, True, "107 two pictures")
        ' Deleting every comment is not deleting one.
        d = Doc111()
        ' The solved form already removed the second comment, so Comments(2) is now the 封筒 one.
        ' After it and Comments(1) are deleted, no comment is left.
        d.Comments(2).Delete()
        d.Comments(1).Delete()
        Grade(1, 11)
        Expect(False, True, "111 all deleted")
        ' One caption too many.
        d = Doc114()
        d.Content.InsertAfter("図 ")
        ' This adds a third caption with its own field, placed at the end of the content.
        d.Fields.Add(d.Range(d.Content.End - 1, d.Content.End - 1), Word.WdFieldType.wdFieldEmpty, "SEQ 図 \* ROMAN")
        Directory.CreateDirectory(GetFolderPath(CSIDL_MYDOCUMENTS))
        Grade(1, 14)
        ' The file is removed before Expect, so a failing assertion cannot leave it in the
        ' Documents folder.
        File.Delete(Local(GetFolderPath(CSIDL_MYDOCUMENTS) & "\mostemp114.docx"))
        Expect(False, True, "114 three captions")
    End Sub

    <Fact>
    Public Sub Tolerances_end_at_their_edge()
        ' Left margin 54 pt ± 1.
        Doc108().PageSetup.LeftMargin = 55
        Grade(1, 8)
        Expect(True, True, "108 55 pt")
        ' 55.1 is 1.1 above 54, just past the tolerance.
        Doc108().PageSetup.LeftMargin = 55.1
        Grade(1, 8)
        Expect(False, True, "108 55.1 pt")
        ' Fit-text width: 9 characters of 10.5 pt ± 1.
        FindRange(Doc118(), "【所在地】").FitTextWidth = 95.5
        Grade(1, 18)
        Expect(True, True, "118 95.5 pt")
        FindRange(Doc118(), "【所在地】").FitTextWidth = 95.6
        Grade(1, 18)
        Expect(False, True, "118 95.6 pt")
        ' The tab at 20 characters (210 pt) ± 1.
        Dim d = Doc118()
        For p = 11 To 15
            ' Paragraphs 11 to 14 at 209 and paragraph 15 at 211 sit on either edge of 210 ± 1.
            d.Paragraphs(p).TabStops(1).Position = If(p = 15, 211, 209)
        Next
        Grade(1, 18)
        Expect(True, True, "118 tab 209/211 pt")
        ' One line past the edge is enough to fail part 2.
        d.Paragraphs(13).TabStops(1).Position = 211.1
        Grade(1, 18)
        Expect(True, False, "118 tab 211.1 pt")
        ' The picture 224.95 pt wide ± 4.
        Doc102().InlineShapes(2).Width = 228.95
        Grade(1, 2)
        Expect(True, True, "102 228.95 pt")
        Doc102().InlineShapes(2).Width = 228.96
        Grade(1, 2)
        Expect(True, False, "102 228.96 pt")
    End Sub

    <Fact>
    Public Sub A_task_that_rests_on_the_other_fails_without_it()
        ' Showing merged data counts only with the merge set up.
        Dim d = Doc120()
        ' With no 氏名 field, part 2 fails as well, even though field codes stay off.
        d.MailMerge.Fields(1).Delete()
        Grade(1, 20)
        Expect(False, False, "120 no field")
        ' The level of the second item counts only when the list holds the four items.
        d = Doc115()
        ' Paragraph 9 is the fourth step; taking it out of the list leaves three items.
        d.Paragraphs(9).Range.ListFormat.RemoveNumbers()
        Grade(1, 15)
        Expect(False, False, "115 three items")
        ' The picture goes under the heading that part 1 jumps to.
        d = Doc101()
        ' With the heading renamed, the caret and the picture have nothing to be judged against.
        FindRange(d, "利用手続きの流れ").Text = "利用の流れ"
        Grade(1, 1)
        Expect(False, False, "101 no heading")
    End Sub

    <Fact>
    Public Sub Work_in_the_wrong_place_fails()
        ' Part 1 needs the insertion point at the heading; part 2 the picture below, not in, it.
        Dim d = Doc101()
        ' Paragraph 4 is the body text below the heading, and position 0 lies in the title.
        Caret(d, d.Paragraphs(4).Range.Start + 2)
        Grade(1, 1)
        Expect(False, True, "101 caret below")
        Caret(d, 0)
        Grade(1, 1)
        Expect(False, True, "101 caret above")
        d = Doc101()
        ' Paragraph 2 is the heading itself; part 2 fails even though the solved picture in
        ' paragraph 3 remains.
        d.Paragraphs(2).Range.InlineShapes.AddPicture("flow.png")
        Grade(1, 1)
        Expect(True, False, "101 picture in heading")
        ' Only the first paragraph is the title.
        d = Doc103()
        ' Paragraph 2 is the first list item, so two paragraphs now have the title style.
        d.Paragraphs(2).Style = "表題"
        Grade(1, 3)
        Expect(False, True, "103 title twice")
        ' The text goes into the topmost shape.
        d = Doc105(False)
        ' Shapes(1) is the lower rectangle at top 500.
        d.Shapes(1).TextFrame.TextRange.Text = "社内レター"
        d.Shapes(1).TextFrame.TextRange.Font.Size = 18
        d.Shapes(1).TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorTop
        Grade(1, 5)
        Expect(False, False, "105 lower shape")
        ' Only that line is highlighted; Web Layout on the question document is no blog post.
        d = Doc106()
        ' In the post, paragraph 4 is the line after the highlighted one and paragraph 2 the line
        ' before it.
        d.Paragraphs(4).Range.HighlightColorIndex = Word.WdColorIndex.wdTurquoise
        Grade(1, 6)
        Expect(False, True, "106 next line too")
        d.Paragraphs(4).Range.HighlightColorIndex = Word.WdColorIndex.wdNoHighlight
        d.Paragraphs(2).Range.HighlightColorIndex = Word.WdColorIndex.wdTurquoise
        Grade(1, 6)
        Expect(False, True, "106 line before too")
        d = Doc106(False)
        ' The question document itself, highlighted, renamed and put in Web Layout, passes part 1
        ' but not part 2.
        FindRange(d, "誤記内容　下表のとおり").HighlightColorIndex = Word.WdColorIndex.wdTurquoise
        d.SaveAs(Path.Combine(Path.GetTempPath(), "w01-06.docx"))
        d.ActiveWindow.View.Type = Word.WdViewType.wdWebView
        Grade(1, 6)
        Expect(True, False, "106 question in web view")
        ' The effect on the page-2 photo; the lower pane on page 2.
        d = Doc107(False)
        ' InlineShapes(1) is the page-1 map, and position 2 also lies on page 1.
        d.InlineShapes(1).Fill.PictureEffects.Insert(MsoPictureEffectType.msoEffectPastelsSmooth)
        d.ActiveWindow.Split = True
        d.ActiveWindow.Panes(2).Selection.SetRange(2, 2)
        Grade(1, 7)
        Expect(False, False, "107 page 1")
        d = Doc107()
        ' With the upper pane's caret also moved to page 2, part 2 fails.
        d.ActiveWindow.Panes(1).Selection.SetRange(FindRange(d, "春").Start, FindRange(d, "春").Start)
        Grade(1, 7)
        Expect(True, False, "107 upper pane on page 2")
        ' A floating photo counts by the page of its anchor.
        d = Doc107(False)
        ' Anchored to paragraph 1 the photo counts as page 1; anchored to paragraph 5, after the
        ' page break, it counts as page 2.
        Dim floating = d.Shapes.AddPicture("flower.jpg", Anchor:=d.Paragraphs(1).Range)
        floating.Fill.PictureEffects.Insert(MsoPictureEffectType.msoEffectPastelsSmooth)
        Grade(1, 7)
        Expect(False, False, "107 floating photo on page 1")
        d = Doc107(False)
        floating = d.Shapes.AddPicture("flower.jpg", Anchor:=d.Paragraphs(5).Range)
        floating.Fill.PictureEffects.Insert(MsoPictureEffectType.msoEffectPastelsSmooth)
        Grade(1, 7)
        Expect(True, False, "107 floating photo on page 2")
        ' The paragraph under the title; the web page in the Documents folder.
        d = Doc109(False)
        ' Paragraph 4 is the date line, and the temp folder is not the Documents folder.
        d.Paragraphs(4).CharacterUnitLeftIndent = 2
        d.Paragraphs(4).CharacterUnitRightIndent = 2
        d.SaveAs(Path.Combine(Path.GetTempPath(), "w01-09.mht"), Word.WdSaveFormat.wdFormatWebArchive)
        Grade(1, 9)
        Expect(False, False, "109 wrong paragraph and folder")
        Try
            d = Doc109()
            ' Both parts fail here: the title gets an indent too, and the page is saved under
            ' another name.
            d.Paragraphs(1).CharacterUnitLeftIndent = 2
            d.SaveAs(GetFolderPath(CSIDL_MYDOCUMENTS) & "\w01-09a.mht", Word.WdSaveFormat.wdFormatWebArchive)
            Grade(1, 9)
            Expect(False, False, "109 title indented, other name")
        Finally
            File.Delete(Local(WebPage))
            File.Delete(Local(GetFolderPath(CSIDL_MYDOCUMENTS) & "\w01-09a.mht"))
        End Try
        ' The link on 弊社のWebサイト only.
        d = Doc110()
        d.Hyperlinks(1).Delete()
        ' The link is moved to 新商品 after the solved link is deleted.
        d.Hyperlinks.Add(FindRange(d, "新商品"), "http://www.meron.xxx.jp/")
        Grade(1, 10)
        Expect(False, True, "110 other text")
        d = Doc110(False)
        ' 弊社のWebサイトを runs one character past the text. Part 2 fails too, because the question form
        ' has no header.
        d.Hyperlinks.Add(FindRange(d, "弊社のWebサイトを"), "http://www.meron.xxx.jp/")
        Grade(1, 10)
        Expect(False, False, "110 link beyond the text")
        ' The shadow on the bottom text box.
        d = Doc111(False)
        d.Comments(2).Delete()
        ' Shapes(2) is the top text box at 80; the solved bottom box is Shapes(1).
        d.Shapes(2).Shadow.Visible = MsoTriState.msoTrue
        d.Shapes(2).Shadow.OffsetX = -2.1
        d.Shapes(2).Shadow.OffsetY = 2.1
        d.Shapes(2).TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
        Grade(1, 11)
        Expect(True, False, "111 top box")
        ' The sort leaves the heading row on top.
        d = Doc112()
        ' The heading word is swapped with an item's text, so 商品名 ends up among the items.
        FindRange(d, "商品名").Text = "アイス"
        FindRange(d, "チーズケーキ").Text = "商品名"
        Grade(1, 12)
        Expect(False, True, "112 heading row sorted in")
        ' The tab in the five lines, not in the heading.
        d = Doc118()
        ' Paragraph 10 is the heading; the five lines keep their tabs, so only part 2 fails.
        d.Paragraphs(10).TabStops.Add(210, Word.WdTabAlignment.wdAlignTabLeft, Word.WdTabLeader.wdTabLeaderDots)
        Grade(1, 18)
        Expect(True, False, "118 heading")
    End Sub

    <Fact>
    Public Sub Wrong_settings_fail()
        ' Lowercase Roman numbering fails part 2, where uppercase is wanted.
        Doc103(style:=Word.WdListNumberStyle.wdListNumberStyleLowercaseRoman)
        Grade(1, 3)
        Expect(True, False, "103 i. ii. iii.")
        Dim d = Doc105()
        ' Shapes(2) is the top rectangle; 16 pt instead of 18 pt fails part 1.
        d.Shapes(2).TextFrame.TextRange.Font.Size = 16
        Grade(1, 5)
        Expect(False, True, "105 16 pt")
        d.Shapes(2).TextFrame.TextRange.Font.Size = 18
        d.Shapes(2).TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
        Grade(1, 5)
        Expect(False, True, "105 middle")
        d = Doc106()
        FindRange(d, "誤記内容　下表のとおり").HighlightColorIndex = Word.WdColorIndex.wdYellow
        Grade(1, 6)
        Expect(False, True, "106 yellow")
        Try
            d = Doc109()
            ' Saving again as an HTML page after the .mht fails part 2.
            d.SaveAs(GetFolderPath(CSIDL_MYDOCUMENTS) & "\w01-09.htm", Word.WdSaveFormat.wdFormatHTML)
            Grade(1, 9)
            Expect(True, False, "109 web page, not single file")
        Finally
            File.Delete(Local(WebPage))
            File.Delete(Local(GetFolderPath(CSIDL_MYDOCUMENTS) & "\w01-09.htm"))
        End Try
        d = Doc110()
        ' The address is changed from the one given, so part 1 fails.
        d.Hyperlinks(1).Address = "http://www.meron.xxx.com/"
        Grade(1, 10)
        Expect(False, True, "110 address")
        d = Doc111()
        ' A positive OffsetX moves the bottom box's shadow to the right.
        d.Shapes(1).Shadow.OffsetX = 2.1
        Grade(1, 11)
        Expect(True, False, "111 bottom right")
        d = Doc112()
        ' Rotation 0 lays the mark flat.
        d.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes(1).Rotation = 0
        Grade(1, 12)
        Expect(True, False, "112 至急 2")
        d = Doc113()
        ' Civic replaces Composite.
        d.ApplyDocumentTheme(ThemeFile("Civic"))
        Grade(1, 13)
        Expect(True, False, "113 Civic")
        d = Doc118()
        ' Paragraph 12's tab is first made right-aligned, then made left-aligned again with a
        ' spaces leader.
        d.Paragraphs(12).TabStops(1).Alignment = Word.WdTabAlignment.wdAlignTabRight
        Grade(1, 18)
        Expect(True, False, "118 right tab")
        d.Paragraphs(12).TabStops(1).Alignment = Word.WdTabAlignment.wdAlignTabLeft
        d.Paragraphs(12).TabStops(1).Leader = Word.WdTabLeader.wdTabLeaderSpaces
        Grade(1, 18)
        Expect(True, False, "118 no leader")
        d = Doc107()
        ' Position 0 is on page 1.
        d.ActiveWindow.Panes(2).Selection.SetRange(0, 0)
        Grade(1, 7)
        Expect(True, False, "107 lower pane on page 1")
    End Sub

    <Fact>
    Public Sub Half_done_tasks_fail()
        Dim d = Doc101()
        ' The pane is hidden after the solved steps.
        MyApp.CommandBars("Navigation").Visible = False
        Grade(1, 1)
        Expect(False, True, "101 pane closed")
        d = Doc105(False)
        ' The top shape is formatted but given no text.
        d.Shapes(2).TextFrame.TextRange.Font.Size = 18
        d.Shapes(2).TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorTop
        Grade(1, 5)
        Expect(False, False, "105 no text")
        d = Doc106()
        ' Doc106 returns the post, so Print Layout here applies to the post.
        d.ActiveWindow.View.Type = Word.WdViewType.wdPrintView
        Grade(1, 6)
        Expect(True, False, "106 post not in Web Layout")
        ' A new empty document in Web Layout counts as no post at all.
        d = MyApp.Documents.Add()
        d.ActiveWindow.View.Type = Word.WdViewType.wdWebView
        Grade(1, 6)
        Expect(False, False, "106 empty post")
        Try
            d = Doc109()
            d.Paragraphs(3).CharacterUnitRightIndent = 0
            ' The file is deleted here, so the second check also runs without the web page.
            File.Delete(Local(WebPage))
            Grade(1, 9)
            Expect(False, False, "109 left indent only, file gone")
            d.Paragraphs(3).CharacterUnitRightIndent = 2
            d.Paragraphs(3).CharacterUnitLeftIndent = 0
            Grade(1, 9)
            Expect(False, False, "109 right indent only")
        Finally
            File.Delete(Local(WebPage))
        End Try
        d = Doc111()
        ' Shapes(1) is the bottom box carrying the solved shadow.
        d.Shapes(1).Shadow.Visible = MsoTriState.msoFalse
        Grade(1, 11)
        Expect(True, False, "111 shadow hidden")
        d.Shapes(1).Shadow.Visible = MsoTriState.msoTrue
        ' A negative OffsetY moves the shadow up.
        d.Shapes(1).Shadow.OffsetY = -2.1
        Grade(1, 11)
        Expect(True, False, "111 shadow up left")
        d.Shapes(1).Shadow.OffsetY = 2.1
        d.Shapes(1).TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorTop
        Grade(1, 11)
        Expect(True, False, "111 text at the top")
        d = Doc112()
        ' 社外秘 replaces 至急.
        d.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes(1).TextEffect.Text = "社外秘"
        Grade(1, 12)
        Expect(True, False, "112 社外秘 1")
        d = Doc113()
        ' AllNodes(1) is the top node.
        d.Shapes(1).SmartArt.AllNodes(1).TextFrame2.TextRange.Text = "ネットワーク"
        Grade(1, 13)
        Expect(False, True, "113 other text")
    End Sub

    <Fact>
    Public Sub Untouched_documents_fail_every_task()
        ' Only questions whose helper has a question form are listed. Each is saved under one temp
        ' name before grading, and key 9 gives the label 109.
        Dim cases As New Dictionary(Of Integer, Func(Of Word.Document)) From {
            {1, Function() Doc101(False)}, {3, Function() Doc103(False)}, {5, Function() Doc105(False)},
            {6, Function() Doc106(False)}, {7, Function() Doc107(False)}, {9, Function() Doc109(False)},
            {10, Function() Doc110(False)}, {11, Function() Doc111(False)}, {12, Function() Doc112(False)},
            {13, Function() Doc113(False)}, {17, Function() Doc117(False)}, {18, Function() Doc118(False)}}
        For Each c In cases
            c.Value.Invoke().SaveAs(Path.Combine(Path.GetTempPath(), "w01-untouched.docx"))
            Grade(1, c.Key)
            Expect(False, False, "1" & c.Key.ToString("00") & " untouched")
        Next
    End Sub

End Class
