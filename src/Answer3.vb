Partial Module Answer3
    Public Function CheckQ3(ByVal QuestionIndex As Short) As Boolean
        ' The caller passes a zero-based index, so 0 runs CheckQ301 and 19 runs CheckQ320. Any
        ' other value matches no case and leaves CheckQ3 at its default of False.
        QuestionIndex = QuestionIndex + 1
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

        Q2 = True
        'フィールドコードの表示を解除しているか (1.0)
        If MyApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes <> 0 Then Q2 = False
        '【ポイント】2. 1. の然るべき場所(1行目右寄せ)に差し込み印刷の結果、7行が作成されているか (2.5) 
        'フィールドコードに「北河」が含まれている段落を取得する (0.5)
        For iTmp = MyApp.ActiveDocument.Paragraphs.Count To 1 Step -1
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Text.IndexOf("北河") >= 0 Then Exit For
        Next
        ' If 北河 is not found, iTmp ends at 0. A match in paragraph 1 also has no address lines
        ' above it. Either case fails Q2, and the offset checks below are skipped.
        If iTmp <= 1 Then Q2 = False
        If Q2 Then
            '	郵便番号：272-0816 (0.5)
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 3).Range.Text.IndexOf("272-0816") < 0 Then Q1 = False
            '	2行目:千葉県市川市本北方2-1-X-305 (0.5)
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp - 2).Range.Text.IndexOf("千葉県市川市本北方2-1-X-305") < 0 Then Q1 = False
        End If
    End Function

    Private Function CheckQ309() As Boolean
        Dim iTmp As Integer, sTmp As String
        Dim bTmp As Boolean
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

    Private Function CheckQ310() As Boolean
        '	2.	宛名ラベルの設定 (4.5)
        On Error Resume Next
        '【ポイント】1. ラベルサイズのパラメーターを設定する (1.0)
        Q1 = True
        'ラベルサイズのパラメーターを設定するには文書を表の表示に切り替え
        With MyApp.ActiveDocument.Tables.Item(MyApp.ActiveDocument.Tables.Count)
            '住所の段数（2）の表を作成する (1.0)
            '  1列目  「郵便番号」、「住所1」、「住所2」が行ごとに含まれるセルの集団
            If 2 <> .Columns.Item(1).Cells.Count Then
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
        MyApp.ActiveDocument.Unprotect()
        ' Returning here keeps the success path from falling into L0.
        Exit Function
L0:
        Q2 = False
    End Function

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
        MyApp.ActiveWindow.View.Type = Microsoft.Office.Interop.Word.WdViewType.wdNormalView
        For iTmp = 1 To MyApp.ActiveDocument.Paragraphs.Count
            If MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range.Find.Execute(sTmp, , , , , , True) Then Exit For
        Next
        'ナビゲーションウィンドウに見出し1が設定されているか (0.5)
        If MyApp.ActiveDocument.Paragraphs.Item(iTmp).OutlineLevel <> Microsoft.Office.Interop.Word.WdOutlineLevel.wdOutlineLevel1 Then Q1 = False
    End Function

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
        '２ページ目の上下の余白は2cm（0.5）
        Q2 = True
        ' Section 2 is checked for paper size, orientation and top and bottom margins, in that
        ' order. The first mismatch stops the chain.
        If MyApp.ActiveDocument.Sections.Count <> 2 Then
            Q2 = False
        ElseIf MyApp.ActiveDocument.Sections(2).PageSetup.PaperSize <> Microsoft.Office.Interop.Word.WdPaperSize.wdPaperLetter Then
            Q2 = False
        ElseIf MyApp.ActiveDocument.Sections(2).PageSetup.Orientation <> Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape Then
            Q2 = False
        ElseIf Not ValueCheckWithError(MyApp.ActiveDocument.Sections(2).PageSetup.TopMargin, 28.35, 2) Then
            Q2 = False
        ElseIf Not ValueCheckWithError(MyApp.ActiveDocument.Sections(2).PageSetup.BottomMargin, 28.35, 2) Then
            Q2 = False
        End If

        Dim sFirstPageHeader As String = "以上"
        Dim sSecondPageHeader As String = "■PLAZA西河"
        Dim iFirstPage As Integer = 0
        Dim iSecondPage As Integer = 0

        '２ページ目のページの向きが「横」である 0.5
        For iTmp As Int32 = 20 To MyApp.ActiveDocument.Paragraphs.Count
            With MyApp.ActiveDocument.Paragraphs.Item(iTmp).Range
                ' iFirstPage keeps the last 以上 paragraph found before the first ■PLAZA西河
                ' paragraph. The loop stops at that heading.
                If .Find.Execute(findText:=sFirstPageHeader, Forward:=True) Then
                    iFirstPage = iTmp
                ElseIf .Find.Execute(findText:=sSecondPageHeader, Forward:=True) Then
                    iSecondPage = iTmp
                    Exit For
                End If
            End With
        Next
        ' 以上 must lie on a portrait page, and the ■PLAZA西河 heading on a landscape page.
        If MyApp.ActiveDocument.Paragraphs(iFirstPage).Range.PageSetup.Orientation <> Microsoft.Office.Interop.Word.WdOrientation.wdOrientPortrait Then Q2 = False

        If MyApp.ActiveDocument.Paragraphs(iSecondPage).Range.PageSetup.Orientation <> Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape Then Q2 = False
        '	印刷プレビューを見ると、２ページが横並び (0.5)
        If MyApp.ActiveWindow.Panes(1).Pages.Count <> 2 Then Q2 = False
    End Function
End Module
