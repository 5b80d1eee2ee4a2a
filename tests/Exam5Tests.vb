' Exam 5: each question graded on a document in the state the correct work leaves; then the rules
' the graders rest on (exact counts, tolerance edges, a task that needs both of its halves, wrong
' settings) and the untouched documents, which fail every task.
Public Class Exam5Tests
    Implements IDisposable

    ' Files a test leaves in the Documents folder or the temporary folder, removed afterwards.
    Private ReadOnly made As New List(Of String)

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In made
            If File.Exists(f) Then File.Delete(f)
        Next
    End Sub

    Private Function InFolder(folder As String, name As String) As String
        Directory.CreateDirectory(folder)
        Dim p = Path.Combine(folder, name)
        made.Add(p)
        Return p
    End Function

    Private Function InDocuments(name As String) As String
        Return InFolder(GetFolderPath(CSIDL_MYDOCUMENTS), name)
    End Function

    Private Function InTemp(name As String) As String
        Return InFolder(Path.Combine(Path.GetTempPath(), "word2010-exam5"), name)
    End Function

    ' Grades and gives Q1 to Q3 as one string of T and F, e.g. "TT" for two passed tasks.
    Private Shared Function Marks(question As Integer, tasks As Integer) As String
        Grade(5, question)
        Return Left(If(Q1, "T", "F") & If(Q2, "T", "F") & If(Q3, "T", "F"), tasks)
    End Function

    ' The empty range at the start of paragraph i.
    Private Shared Function At(doc As Word.Document, i As Integer) As Word.Range
        Dim p = doc.Paragraphs(i).Range.Start
        Return doc.Range(p, p)
    End Function

    Private Shared Function Para(doc As Word.Document, text As String) As Word.Paragraph
        For Each p As Word.Paragraph In doc.Paragraphs
            If p.Range.Text.IndexOf(text) >= 0 Then Return p
        Next
        Return Nothing
    End Function

    ' Q01 and Q15: a new document from a template, its title typed, saved in Documents.
    Private Function NewFromTemplate(template As String, title As String, name As String) As Word.Document
        Dim d = NewDoc(title, "本文")
        If template <> "" Then d.AttachedTemplate = "C:\Templates\" & template & ".dotx"
        d.SaveAs(InDocuments(name))
        Return d
    End Function

    Private Shared Sub SetAccents(d As Word.Document, accent1 As Integer, accent2 As Integer)
        d.DocumentTheme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB = accent1
        d.DocumentTheme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB = accent2
    End Sub

    <Fact>
    Public Sub Q501_passes_on_solved_document()
        Dim d = NewFromTemplate("ニュースレター（フォーマル）", "社内ニュース4月号", "社内報.docx")
        Dim colors = InTemp("メトロ.xml")
        File.WriteAllText(colors, "<a:clrScheme xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" name=""メトロ"">" &
                          "<a:accent1><a:srgbClr val=""7FD13B""/></a:accent1><a:accent2><a:srgbClr val=""EA157A""/></a:accent2></a:clrScheme>")
        d.DocumentTheme.ThemeColorScheme.Load(colors)
        Assert.Equal("TT", Marks(1, 2))
    End Sub

    ' Q02: the two headings' character spacing; the other document beside this one.
    Private Function Doc502(kaiseki As Single, okosama As Single, sideBySide As Boolean) As Word.Document
        Dim d2 = NewDoc("別の文書")
        d2.SaveAs(InTemp("w05-02-2.docx"))
        Dim d = MyApp.Documents.Add()
        d.Content.Text = "和食処さくら" & vbCr & "会席コースのお献立　お祝い・ご法事・食事会等に" & vbCr & "松コース" & vbCr &
            "竹コース" & vbCr & "梅コース" & vbCr & "お子様膳もご用意" & vbCr & "" & vbCr & "ご予約" & vbCr & "お電話で" & vbCr &
            "" & vbCr & "お子様膳" & vbCr & "ハンバーグ" & vbCr
        d.SaveAs(InTemp("w05-02.docx"))
        FindRange(d, "会席コースのお献立　お祝い・ご法事・食事会等に").Font.Spacing = kaiseki
        d.Paragraphs(11).Range.Font.Spacing = okosama
        If sideBySide Then
            Place(d.ActiveWindow, 0)
            Place(d2.ActiveWindow, 400)
        End If
        Return d
    End Function

    Private Shared Sub Place(w As Word.Window, left As Integer)
        w.WindowState = Word.WdWindowState.wdWindowStateNormal
        w.Left = left
        w.Top = 0
        w.Width = 400
        w.Height = 600
    End Sub

    <Fact>
    Public Sub Q502_passes_on_solved_document()
        Doc502(-1, 1, True)
        Assert.Equal("TT", Marks(2, 2))
    End Sub

    ' Q03: the picture 80% across the inside margin; a 3 by 6 empty table, window-wide, at the end.
    Private Function Doc503(solved As Boolean, Optional rows As Integer = 6, Optional relative As Single = 80,
                            Optional from As Word.WdRelativeHorizontalPosition = Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionInnerMarginArea) As Word.Document
        Dim d = NewDoc("スポーツクラブのご案内", "写真のとおり新しいプールが完成しました。", "ここに表が入る")
        d.Shapes.AddPicture("pool.jpg", Anchor:=d.Paragraphs(1).Range)
        If solved Then
            d.Shapes(1).RelativeHorizontalPosition = from
            d.Shapes(1).LeftRelative = relative
            Dim t = d.Tables.Add(FindRange(d, "ここに表が入る"), rows, 3)
            t.PreferredWidthType = Word.WdPreferredWidthType.wdPreferredWidthPercent
            t.PreferredWidth = 100
        End If
        Return d
    End Function

    <Fact>
    Public Sub Q503_passes_on_solved_document()
        Doc503(True)
        Assert.Equal("TT", Marks(3, 2))
    End Sub

    ' Q04: the clip art turned 110 degrees; the last text box filled with accent 2, 80% lighter.
    Private Function Doc504(rotation As Single, accent As Word.WdThemeColorIndex, tint As Single) As Word.Document
        Dim d = NewDoc("料理教室", "季節の料理を作ります。", "お問い合わせは事務局まで")
        d.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 0, 0, 100, 40, d.Paragraphs(1).Range)
        d.Shapes.AddPicture("cooking.wmf", Anchor:=d.Paragraphs(2).Range).Rotation = rotation
        Dim box = d.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 0, 0, 200, 40, d.Paragraphs(3).Range)
        box.Fill.ForeColor.ObjectThemeColor = accent
        box.Fill.ForeColor.TintAndShade = tint
        Return d
    End Function

    <Fact>
    Public Sub Q504_passes_on_solved_document()
        Doc504(110, Word.WdThemeColorIndex.wdThemeColorAccent2, 0.8)
        Assert.Equal("TT", Marks(4, 2))
    End Sub

    ' Q05: the ■ list's bullet a picture; ここをクリック in the last text box a link.
    Private Function Doc505(solved As Boolean, Optional links As Integer = 1) As Word.Document
        Dim d = NewDoc("ピアノ教室", "個人レッスン", "グループレッスン", "発表会", "お問い合わせ")
        Dim items = d.Range(d.Paragraphs(2).Range.Start, d.Paragraphs(4).Range.End)
        items.ListFormat.ApplyBulletDefault()
        Dim box = d.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 0, 0, 200, 40, d.Paragraphs(5).Range)
        box.TextFrame.TextRange.Text = "詳しくはここをクリック"
        If solved Then
            d.Lists(1).Range.ListFormat.ListTemplate.ListLevels(1).ApplyPictureBullet(GetFolderPath(CSIDL_MYPICTURES) & "\ト音記号.jpg")
            For i = 1 To links
                Dim r = box.TextFrame.TextRange
                r.Find.Execute(If(i = 1, "ここをクリック", "詳しく"))
                r.Hyperlinks.Add(r, "http://www.piano-xxx.com/")
            Next
        End If
        Return d
    End Function

    <Fact>
    Public Sub Q505_passes_on_solved_document()
        Doc505(True)
        Assert.Equal("TT", Marks(5, 2))
    End Sub

    ' Q06: a table of contents of heading levels 1 and 2 without leader in place of ここに目次が入る,
    ' and the comment 削除 on the heading インターネットの特徴.
    Private Function Doc506(solved As Boolean, Optional leader As Word.WdTabLeader = Word.WdTabLeader.wdTabLeaderSpaces, Optional comments As Integer = 1) As Word.Document
        Dim headings = {"１．インターネットの特徴", "（１）情報の入手", "（２）電子メール", "２．インターネット利用上の注意点",
                        "（１）プライバシーの尊重", "（２）知的所有権・著作権の保護", "（３）ID（利用者番号）とパスワードの管理",
                        "（４）有料情報やショッピングの利用について", "（５）コンピューターウイルスについて",
                        "（６）有害情報や悪質メールについて", "３．インターネット利用上のマナー"}
        Dim texts As New List(Of String) From {"インターネット利用ガイド", "情報教育センター", "目次", "ここに目次が入る"}
        For Each h In headings
            texts.AddRange({h, "本文"})
        Next
        Dim d = NewDoc(texts.ToArray())
        For i = 0 To headings.Length - 1
            d.Paragraphs(5 + 2 * i).Style = "見出し " & If(headings(i).StartsWith("（"), 2, 1)
        Next
        If solved Then
            d.TablesOfContents.Add(d.Paragraphs(4).Range, UpperHeadingLevel:=1, LowerHeadingLevel:=2).TabLeader = leader
            d.Paragraphs(4).Range.Font.Bold = True
            For i = 1 To comments
                Dim heading = Para(d, "１．インターネットの特徴" & vbCr).Range
                heading.Find.Execute("インターネットの特徴")
                d.Comments.Add(heading, "削除")
            Next
        End If
        Return d
    End Function

    <Fact>
    Public Sub Q506_passes_on_solved_document()
        Doc506(True)
        Assert.Equal("TT", Marks(6, 2))
    End Sub

    Private Shared Function Doc507(entries As Boolean, Optional headings As Integer = 1) As Word.Document
        Dim texts As New List(Of String) From {"お茶会のご案内", "日時：5月10日", "場所：公民館", "持ち物：扇子", "参考文献は次のとおりです。"}
        For i = 1 To headings
            texts.Add("文献目録")
        Next
        If entries Then texts.AddRange({"桜塚　洋二郎. (2009). お茶のマナー. 東京: 茶道出版.", "大石　初子. (2010). 礼節入門. 大阪: 礼節社."})
        Return NewDoc(texts.ToArray())
    End Function

    <Fact>
    Public Sub Q507_passes_on_solved_document()
        Doc507(True)
        Assert.Equal("T", Marks(7, 1))
    End Sub

    ' Q08: the photo links to the bookmark; the header 10 mm from the top in every section.
    Private Function Doc508(solved As Boolean, Optional distance As Single = 28.35) As Word.Document
        Dim d = NewDoc("写真サークル会員募集", "", "活動日と活動内容", "毎月第2土曜日")
        Dim pic = d.InlineShapes.AddPicture("photo.jpg", Range:=At(d, 2))
        At(d, 4).InsertBreak(Word.WdBreakType.wdSectionBreakNextPage)
        If solved Then
            d.Content.Hyperlinks.Add(pic, SubAddress:="活動日と活動内容")
            For Each s As Word.Section In d.Sections
                s.PageSetup.HeaderDistance = distance
            Next
        End If
        Return d
    End Function

    <Fact>
    Public Sub Q508_passes_on_solved_document()
        Doc508(True)
        Assert.Equal("TT", Marks(8, 2))
    End Sub

    ' Q09: only AK's (朝比奈香織) comments shown; the document open to comments only.
    Private Function Doc509(hideOthers As Boolean, protection As Word.WdProtectionType) As Word.Document
        Dim d = NewDoc("会議資料", "議題は次のとおりです。", "予算案について")
        Dim authors = {"朝比奈香織", "佐藤　一郎", "朝比奈香織"}
        For i = 1 To 3
            d.Comments.Add(d.Paragraphs(i).Range, "確認").Author = authors(i - 1)
        Next
        MyApp.ActiveWindow.View.Reviewers("佐藤　一郎").Visible = Not hideOthers
        If protection <> Word.WdProtectionType.wdNoProtection Then d.Protect(protection)
        Return d
    End Function

    <Fact>
    Public Sub Q509_passes_on_solved_document()
        Doc509(True, Word.WdProtectionType.wdAllowOnlyComments)
        Assert.Equal("TT", Marks(9, 2))
    End Sub

    ' Q10: an e-mail merge from 合唱団名簿.accdb, the fields 団体名 and 代表者 in lines 1 and 2, the
    ' merged data shown with 渡村 晶子 left out.
    Private Function Doc510(excluded As Boolean, fields As Integer) As Word.Document
        Dim d = NewDoc("団体名称", "氏名　様", "", "合唱祭の打ち合わせについてご連絡します。")
        d.MailMerge.OpenDataSource(GetFolderPath(CSIDL_MYDOCUMENTS) & "\合唱団名簿.accdb")
        d.MailMerge.MainDocumentType = Word.WdMailMergeMainDocType.wdEMail
        Dim names = {"後藤田", "吉田", "堀江", "松尾", "青木", "井上", "上田", "江口", "大野", "加藤", "木村", "工藤",
                     "小林", "斉藤", "杉山", "田中", "渡村", "秋元", "中村"}
        For Each n In names
            d.MailMerge.DataSource.StandInAddRecord("団体名", n & "合唱団", "代表者", n)
        Next
        d.MailMerge.Fields.Add(FindRange(d, "団体名称"), "団体名")
        d.MailMerge.Fields.Add(FindRange(d, "氏名"), "代表者")
        If fields > 2 Then d.MailMerge.Fields.Add(At(d, 3), "団体名")
        If excluded Then
            d.MailMerge.DataSource.ActiveRecord = 17
            d.MailMerge.DataSource.Included = False
        End If
        d.MailMerge.ViewMailMergeFieldCodes = False
        MyApp.CommandBars("Mail Merge Panes").Visible = True
        Return d
    End Function

    <Fact>
    Public Sub Q510_passes_on_solved_document()
        Doc510(True, 2)
        Assert.Equal("TTT", Marks(10, 3))
    End Sub

    ' Q11: spelling not checked while typing; line 1 moved into the ellipse.
    Private Function Doc511(spellingOff As Boolean, intoEllipse As Boolean, leaveLine As Boolean) As Word.Document
        Dim line = "Cooking Circle 『ミルクパン』"
        Dim d = NewDoc(If(leaveLine, line, ""), "親子で楽しむ料理教室です。")
        Dim oval = d.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeOval, 0, 0, 200, 80, d.Paragraphs(1).Range)
        If intoEllipse Then oval.TextFrame.TextRange.Text = line
        MyApp.Options.CheckSpellingAsYouType = Not spellingOff
        Return d
    End Function

    <Fact>
    Public Sub Q511_passes_on_solved_document()
        Doc511(True, True, False)
        Assert.Equal("TT", Marks(11, 2))
    End Sub

    ' Q12: a 0.75 pt shadow page border in every section measured from the text; Momosato left
    ' alone by AutoCorrect.
    Private Function Doc512(solved As Boolean, Optional from As Word.WdBorderDistanceFrom = Word.WdBorderDistanceFrom.wdBorderDistanceFromText) As Word.Document
        Dim d = NewDoc("Momosato ガーデン", "春の花が見頃です。", "イベントのお知らせ")
        At(d, 3).InsertBreak(Word.WdBreakType.wdSectionBreakNextPage)
        If solved Then
            For Each s As Word.Section In d.Sections
                For side = 1 To 4
                    s.Borders(side).LineStyle = Word.WdLineStyle.wdLineStyleSingle
                    s.Borders(side).LineWidth = Word.WdLineWidth.wdLineWidth075pt
                Next
                s.Borders.Shadow = True
                s.Borders.DistanceFrom = from
            Next
            MyApp.AutoCorrect.OtherCorrectionsExceptions.Add("Momosato")
        End If
        Return d
    End Function

    <Fact>
    Public Sub Q512_passes_on_solved_document()
        Doc512(True)
        Assert.Equal("TT", Marks(12, 2))
    End Sub

    ' Q13: bold 山道 replaced by bold コース (8 bold of 10, 2 plain 山道 left); the 5th and 6th of the
    ' closing list at level 2 (63 pt).
    Private Function Doc513(boldCourses As Integer, indent As Single, Optional word As String = "コース") As Word.Document
        Dim texts As New List(Of String) From {"春の山歩きのご案内"}
        For i = 1 To boldCourses
            texts.Add(word & i & "は景色のよい道を歩きます。")
        Next
        texts.AddRange({"雨天時は別のコースになります。", "集合場所とコースの詳細は後日お知らせします。", "山道では足元に注意し、山道を外れないこと。",
                        "持ち物", "弁当", "水筒", "帽子", "タオル", "雨具", "着替え", "以上"})
        Dim d = NewDoc(texts.ToArray())
        For i = 2 To boldCourses + 1
            Dim r = d.Paragraphs(i).Range
            r.Find.Execute(word)
            r.Font.Bold = True
        Next
        Dim rain = d.Paragraphs.Count - 2
        d.Paragraphs(rain).LeftIndent = indent
        d.Paragraphs(rain + 1).LeftIndent = indent
        Return d
    End Function

    <Fact>
    Public Sub Q513_passes_on_solved_document()
        Doc513(8, 63)
        Assert.Equal("TT", Marks(13, 2))
    End Sub

    Private Shared Function Doc514(inline As Boolean, exactly As Integer) As Word.Document
        Dim d = NewDoc("ポイントカード", "お買い物100円ごとに1ポイントが貯まります。", "詳しくは店頭で。")
        If inline Then d.InlineShapes.AddPicture("card.png", Range:=d.Range(0, 0))
        For i = 2 To exactly + 1
            d.Paragraphs(i).LineSpacingRule = Word.WdLineSpacing.wdLineSpaceExactly
            d.Paragraphs(i).LineSpacing = 22
        Next
        Return d
    End Function

    <Fact>
    Public Sub Q514_passes_on_solved_document()
        Doc514(True, 1)
        Assert.Equal("TT", Marks(14, 2))
    End Sub

    ' Q15: the watermark 配布禁止 in ＭＳ 明朝 96 pt, in the automatic colour (silver).
    Private Function Watermark(d As Word.Document, size As Single) As Word.Shape
        Dim mark = d.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes.AddTextEffect(
            Microsoft.Office.Core.MsoPresetTextEffect.msoTextEffect1, "配布禁止", "ＭＳ 明朝", size,
            Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoFalse, 0, 0)
        mark.Fill.ForeColor.RGB = &HC0C0C0
        Return mark
    End Function

    <Fact>
    Public Sub Q515_passes_on_solved_document()
        Watermark(NewFromTemplate("レポート（エッセンシャル）", "企画書", "変更案.docx"), 96)
        Assert.Equal("TT", Marks(15, 2))
    End Sub

    Private Shared Function Doc516(solved As Boolean, first As Integer, last As Integer) As Word.Document
        Dim d = NewDoc("料理教室だより", "おいしくエコ・クッキング", "食材を無駄なく使いましょう。", "皮や茎も工夫次第で一品に。", "今月のレシピ", "大根の皮のきんぴら")
        MyApp.Options.AutoFormatAsYouTypeReplaceHyperlinks = Not solved
        MyApp.Options.AutoFormatReplaceHyperlinks = Not solved
        For i = first To last
            d.Paragraphs(i).CharacterUnitFirstLineIndent = 3
        Next
        Return d
    End Function

    <Fact>
    Public Sub Q516_passes_on_solved_document()
        Doc516(True, 3, 4)
        Assert.Equal("TT", Marks(16, 2))
    End Sub

    ' Q17: the odd-page footer with 情報システム部, closed; the paragraph after （６） kept together.
    Private Function Doc517(oddEven As Boolean, company As String, keepFrom As Integer) As Word.Document
        Dim d = NewDoc("インターネット利用上の注意点", "（５）コンピューターウイルスについて", "ウイルス対策ソフトを使いましょう。",
                       "（６）有害情報や悪質メールについて", "インターネット上には有害な情報もあります。", "３．インターネット利用上のマナー")
        d.Sections(1).PageSetup.OddAndEvenPagesHeaderFooter = oddEven
        d.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = company & " | 1"
        For i = keepFrom To 5
            d.Paragraphs(i).KeepTogether = True
        Next
        Return d
    End Function

    <Fact>
    Public Sub Q517_passes_on_solved_document()
        Doc517(True, "情報システム部", 5)
        Assert.Equal("TT", Marks(17, 2))
    End Sub

    ' Q18: the last table as text split by ＊; the blog post saved as サポーター in Documents.
    Private Function Doc518(converted As Boolean, folder As String, Optional separator As String = "＊") As Word.Document
        Dim d = NewDoc("サポーター募集", "活動一覧", "X")
        Dim t = d.Tables.Add(FindRange(d, "X"), 3, 3)
        Dim cells = {"曜日", "時間", "内容", "月", "10時", "清掃", "木", "14時", "花壇"}
        For i = 0 To 8
            t.Cell(i \ 3 + 1, i Mod 3 + 1).Range.InsertBefore(cells(i))
        Next
        If converted Then t.ConvertToText(separator)
        If folder <> "" Then d.SaveAs(InFolder(folder, "サポーター.docx"))
        Return d
    End Function

    <Fact>
    Public Sub Q518_passes_on_solved_document()
        Doc518(True, GetFolderPath(CSIDL_MYDOCUMENTS))
        Assert.Equal("TT", Marks(18, 2))
    End Sub

    ' Q19: お子様膳 in the gradient text effect (accent 4), double struck; a PDF in Documents.
    Private Function Doc519(solved As Boolean, Optional struck As Integer = 11) As Word.Document
        Dim d = NewDoc("和食処さくら", "会席コース", "松", "竹", "梅", "", "季節のお料理", "天ぷら", "", "ご家族でどうぞ", "お子様膳", "ハンバーグ")
        If solved Then
            With d.Paragraphs(11).Range.Font
                .Fill.TwoColorGradient(Microsoft.Office.Core.MsoGradientStyle.msoGradientHorizontal, 1)
                .Fill.ForeColor.RGB = 25983
                .Fill.ForeColor.ObjectThemeColor = Word.WdThemeColorIndex.wdThemeColorAccent4
                .Bold = True
                .Size = 16
            End With
            d.Range(d.Paragraphs(11).Range.Start, d.Paragraphs(struck).Range.End).Font.DoubleStrikeThrough = True
            File.WriteAllText(InDocuments("w05-19.pdf"), "%PDF-1.4")
        End If
        Return d
    End Function

    <Fact>
    Public Sub Q519_passes_on_solved_document()
        Doc519(True)
        Assert.Equal("TT", Marks(19, 2))
    End Sub

    Private Shared Sub Doc520(folder As String, split As Boolean)
        NewDoc("ポイントカードのご案内", "ポイントを貯める", "お買い物で貯まります。", "ポイントを使う", "500ポイントから使えます。")
        If folder <> "" Then MyApp.Options.DefaultFilePath(Word.WdDefaultFilePath.wdAutoRecoverPath) = GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & folder
        MyApp.ActiveWindow.Split = split
    End Sub

    <Fact>
    Public Sub Q520_passes_on_solved_document()
        Doc520("MOS2010履歴", True)
        Assert.Equal("TT", Marks(20, 2))
    End Sub

    ' One too many or one too few fails where the grader counts.
    <Fact>
    Public Sub Exact_counts_are_required()
        Doc503(True, rows:=7)
        Assert.Equal("TF", Marks(3, 2))                       ' 7 rows, not 6
        Doc505(True, links:=2)
        Assert.Equal("TF", Marks(5, 2))                       ' a second link in the text box
        Doc510(True, 3)
        Assert.Equal("TFT", Marks(10, 3))                     ' a third merge field
        Doc513(9, 63)
        Assert.Equal("FT", Marks(13, 2))                      ' 9 bold コース, not 8
        Doc513(7, 63)
        Assert.Equal("FT", Marks(13, 2))                      ' 7 bold コース
        Doc507(True, 2)
        Assert.Equal("F", Marks(7, 1))                        ' the heading 文献目録 twice
        Doc506(True, comments:=2)
        Assert.Equal("TF", Marks(6, 2))                       ' two comments
    End Sub

    ' A value just inside the allowed error passes; just outside fails.
    <Fact>
    Public Sub Tolerances_end_where_the_graders_set_them()
        Doc508(True, 30.3)
        Assert.Equal("TT", Marks(8, 2))                       ' 10 mm ± 2 pt
        Doc508(True, 30.4)
        Assert.Equal("TF", Marks(8, 2))
        Doc502(-0.92, 1.08, True)
        Assert.Equal("TT", Marks(2, 2))                       ' ±0.1 pt spacing
        Doc502(-1.15, 1, True)
        Assert.Equal("FT", Marks(2, 2))
        Doc503(True, relative:=80.4)
        Assert.Equal("TT", Marks(3, 2))                       ' 80% ± 0.5
        Doc503(True, relative:=80.6)
        Assert.Equal("FT", Marks(3, 2))
        Doc504(110, Word.WdThemeColorIndex.wdThemeColorAccent2, 0.805)
        Assert.Equal("TT", Marks(4, 2))                       ' tint 0.8 ± 0.01
        Doc504(110, Word.WdThemeColorIndex.wdThemeColorAccent2, 0.815)
        Assert.Equal("TF", Marks(4, 2))
        Doc513(8, 66)
        Assert.Equal("TT", Marks(13, 2))                      ' level 2 at 63 ± 3 pt
        Doc513(8, 66.5)
        Assert.Equal("TF", Marks(13, 2))
    End Sub

    ' A task done by halves fails: each of its parts is graded.
    <Fact>
    Public Sub A_task_passes_only_with_both_of_its_parts()
        Doc502(-1, 0, True)
        Assert.Equal("FT", Marks(2, 2))                       ' お子様膳 not widened
        Doc502(-1, 1, False)
        Assert.Equal("TF", Marks(2, 2))                       ' both windows still maximized
        Doc511(True, True, True)
        Assert.Equal("TF", Marks(11, 2))                      ' copied, not moved
        Doc509(False, Word.WdProtectionType.wdAllowOnlyComments)
        Assert.Equal("FT", Marks(9, 2))                       ' the other reviewer still shown
        Doc517(False, "情報システム部", 5)
        Assert.Equal("FT", Marks(17, 2))                      ' the footer on every page
        NewFromTemplate("", "社内ニュース4月号", "社内報.docx")
        Assert.Equal("FF", Marks(1, 2))                       ' a blank document, not the template
        Doc510(True, 2).MailMerge.ViewMailMergeFieldCodes = True
        Assert.Equal("TTF", Marks(10, 3))                     ' field codes still shown
        MyApp.CommandBars("Mail Merge Panes").Visible = False
        MyApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes = False
        Assert.Equal("TTF", Marks(10, 3))                     ' the task pane closed
    End Sub

    ' A different setting in place of the one asked for fails.
    <Fact>
    Public Sub Wrong_settings_fail()
        Doc512(True, Word.WdBorderDistanceFrom.wdBorderDistanceFromPageEdge)
        Assert.Equal("FT", Marks(12, 2))                      ' measured from the page edge
        Doc503(True, from:=Word.WdRelativeHorizontalPosition.wdRelativeHorizontalPositionMargin)
        Assert.Equal("FT", Marks(3, 2))                       ' the margin, not the inside margin
        Doc504(90, Word.WdThemeColorIndex.wdThemeColorAccent1, 0.8)
        Assert.Equal("FF", Marks(4, 2))                       ' 90 degrees; accent 1
        Doc509(True, Word.WdProtectionType.wdAllowOnlyRevisions)
        Assert.Equal("TF", Marks(9, 2))                       ' tracked changes, not comments only
        Doc509(True, Word.WdProtectionType.wdNoProtection).Protect(Word.WdProtectionType.wdAllowOnlyComments, Password:="pass")
        Assert.Equal("TF", Marks(9, 2))                       ' a protection password
        Watermark(NewFromTemplate("レポート（エッセンシャル）", "企画書", "変更案.docx"), 120)
        Assert.Equal("TF", Marks(15, 2))                      ' 120 pt
        Watermark(NewFromTemplate("レポート（エッセンシャル）", "企画書", "変更案.docx"), 96).Fill.ForeColor.RGB = &HFF
        Assert.Equal("TF", Marks(15, 2))                      ' red, not automatic
        SetAccents(NewFromTemplate("ニュースレター（フォーマル）", "社内ニュース4月号", "社内報.docx"), &H3BD17F, &H4D50C0)
        Assert.Equal("TF", Marks(1, 2))                       ' another colour scheme
        Doc518(True, Path.Combine(Path.GetTempPath(), "word2010-exam5"))
        Assert.Equal("TF", Marks(18, 2))                      ' saved outside Documents
        Doc520("MOS2010作業用", True)
        Assert.Equal("FT", Marks(20, 2))                      ' another folder
        Doc506(True, Word.WdTabLeader.wdTabLeaderDots)
        Assert.Equal("FT", Marks(6, 2))                       ' a dotted tab leader
        Doc510(False, 2)
        Assert.Equal("TTF", Marks(10, 3))                     ' 渡村 晶子 still merged
        Doc511(True, False, False).Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 0, 0, 99, 40).TextFrame.TextRange.Text = "Cooking Circle 『ミルクパン』"
        Assert.Equal("TF", Marks(11, 2))                      ' a rectangle, not the ellipse
        Doc514(True, 2)
        Assert.Equal("TF", Marks(14, 2))                      ' the next paragraph at 22 pt too
        Doc516(True, 2, 4)
        Assert.Equal("TF", Marks(16, 2))                      ' the heading indented too
        Doc519(True, 12)
        Assert.Equal("FT", Marks(19, 2))                      ' the next paragraph struck too
        Doc517(True, "情報システム部", 1)
        Assert.Equal("TF", Marks(17, 2))                      ' every paragraph kept together
        Doc518(True, GetFolderPath(CSIDL_MYDOCUMENTS), vbTab)
        Assert.Equal("FT", Marks(18, 2))                      ' columns split by tabs
    End Sub

    ' The question documents as they are opened, before any work: every task fails.
    <Fact>
    Public Sub Untouched_documents_fail_every_task()
        NewDoc()
        Assert.Equal("FF", Marks(1, 2))
        Doc502(0, 0, False)
        Assert.Equal("FF", Marks(2, 2))
        Doc503(False)
        Assert.Equal("FF", Marks(3, 2))
        Doc504(0, Word.WdThemeColorIndex.wdNotThemeColor, 0)
        Assert.Equal("FF", Marks(4, 2))
        Doc505(False)
        Assert.Equal("FF", Marks(5, 2))
        Doc508(False)
        Assert.Equal("FF", Marks(8, 2))
        Doc509(False, Word.WdProtectionType.wdNoProtection)
        Assert.Equal("FF", Marks(9, 2))
        Doc511(False, False, True)
        Assert.Equal("FF", Marks(11, 2))
        Doc512(False)
        Assert.Equal("FF", Marks(12, 2))
        Doc517(False, "[会社名]", 6)
        Assert.Equal("FF", Marks(17, 2))
        Doc518(False, "")
        Assert.Equal("FF", Marks(18, 2))
        Doc520("", False)
        Assert.Equal("FF", Marks(20, 2))
        Doc506(False)
        Assert.Equal("FF", Marks(6, 2))
        Doc507(False)
        Assert.Equal("F", Marks(7, 1))
        Doc513(8, 0, "山道")
        Assert.Equal("FF", Marks(13, 2))
        Doc514(False, 0)
        Assert.Equal("FF", Marks(14, 2))
        Doc516(False, 1, 0)
        Assert.Equal("FF", Marks(16, 2))
        Doc519(False)
        Assert.Equal("FF", Marks(19, 2))
    End Sub
End Class
