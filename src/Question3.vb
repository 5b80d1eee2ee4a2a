''' <summary>
''' Fills row 2 of ShikenInfo with the twenty tasks of this exam set. Each task takes one slot
''' holding the document to open, the shared instruction and two steps. Some steps also carry before
''' and after codes with string parameters.
''' </summary>
Module Question3

    '***********************************************************************************************************
    '関数名 : SetQuestion3
    '機能   : 問題３の内容を設定する
    '
    '引数   : なし
    '
    '戻り値 : なし
    '
    '***********************************************************************************************************
    Public Sub SetQuestion3()
        '問題３の内容
        Dim objDest As Short                                                    'コピー先問題文書ID
        ' objSetting counts tasks from 0 and reaches 19 at task 20. ShikenInfo must therefore
        ' accept second indices 0 through 19.
        Dim objSetting As Short                                                 '対象テーブルID

        'コピー先問題文書ID設定
        objDest = 2

        '第１問の設定
        objSetting = 0

        ' Only the fields assigned here are written. BeforeQuestion, AfterQuestion and their
        ' parameters are set for some steps only. Any step that skips them keeps whatever that
        ' ShikenInfo slot already contained.
        ShikenInfo(objDest, objSetting).QuestionFile = "w03-01.docx"
        ' The same instruction literal is written out again in all twenty tasks instead of being
        ' shared. Rewording it, or changing the count of operations it states, means editing each
        ' of the twenty copies together with each task's SetsumonCount.
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ' SetsumonCount must equal the number of QuestionInfo entries filled, here indices 0 and
        ' 1. The shared instruction 「次の2つの操作」 states the same count to the user.
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ' Step texts are numbered from 1 (「１．」), while QuestionInfo is indexed from 0.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　4行目「疲れ目とは？」の文字書式を、「対処方法は？」と「疲れ目を予防するには？」にコピーします。"
        ' Keyword and ContextID fields are set explicitly to Nothing and 0 for every step. This
        ' clears any value left in the slot.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ' Skill is stored as a string, not a number. In this file its values run from "1" to "7".
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "1"
        ' Rank is "A" and SyouTask is 1 on all forty steps in this set. Neither field tells one
        ' step from another here, and a step added with other values would be the only exception
        ' in row 2.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ' Each step is worth one point. With 20 tasks of 2 steps each, this set totals 40 points.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' QuestionInfo(1) is filled with the same field sequence as QuestionInfo(0). Task 1
        ' assigns no BeforeQuestion or AfterQuestion on either step. The same holds for tasks 4,
        ' 6, 7, 13, 14, 17, 18 and 19, nine tasks in all.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　「グリッド」という組み込みの表紙を挿入し、タイトルに「健康アドバイス」と入力します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ' Across the forty steps the Skill strings are "1" ten times, "2" nine times, "3" seven,
        ' "4" five, "5" three, "6" four and "7" twice, which adds up to 40. Any tally that groups
        ' steps by Skill shifts when one of these strings changes.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "3"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第２問の設定
        objSetting = objSetting + 1

        ' File names follow w03-NN, where NN is the 1-based task number. For example, task 2 sits
        ' in slot 1 and opens w03-02.docx.
        ShikenInfo(objDest, objSetting).QuestionFile = "w03-02.docx"
        ' Task 2 is the first slot whose step carries both a BeforeQuestion and an AfterQuestion
        ' code, each with its own parameters. The second step of this task carries neither.
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ' The replacement text 「東方グリーンパーク」 appears only in this string. No parameter passes it to
        ' either code, so it can be reworded without touching the fields below, but the key 「TGP」
        ' cannot.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　「TGP」と入力すると、自動的に文字列「東方グリーンパーク」と修正されるように、オートコレクトのオプションを設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "5"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' BeforePara1 holds the half-width "TGP" and BeforePara2 the full-width "ＴＧＰ". These are
        ' different strings, so keep each character width exactly as written.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforeQuestion = 156
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforePara1 = "TGP"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforePara2 = "ＴＧＰ"
        ' AfterPara1 repeats the half-width key from BeforePara1 and from the step text above. All
        ' three must change together.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).AfterQuestion = 159
        ShikenInfo(objDest, objSetting).QuestionInfo(0).AfterPara1 = "TGP"
        ' The half-width digits in 「第1回」, 「第2回」 and 「2.0行」 are part of the text shown to the user.
        ' They differ from the full-width step number 「２．」 at the start.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　「第1回」と「第2回」の段落の行間を「2.0行」に設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第３問の設定
        objSetting = objSetting + 1

        ' There is no prepared w03-03 file. Step 1 creates the document from a template, as its
        ' text says.
        ShikenInfo(objDest, objSetting).QuestionFile = "NOFILE.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ' The template name and the title 「自治会ニュース」 exist only in this string. Neither the
        ' QuestionFile marker nor the code on this step receives them as a parameter.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　「ニュースレター（エグゼクティブ）」のテンプレートを利用して新しい文書を作成し、タイトルに「自治会ニュース」と入力します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforeQuestion = 156
        ' Code 156 is used again here, but with only the full-width form. BeforePara2 and the
        ' After fields are not assigned for this slot, so they keep the slot's earlier contents.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforePara1 = "ＴＧＰ"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　文書に「news」という書き込みパスワードを設定して、［ドキュメント］フォルダーに「自治会」という名前で保存します（注：その他はすべて既定の設定を使用します）。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1
        ' This is the same AfterQuestion code, 111, as task 16 step 2. Both steps save a file into
        ' Documents under a name given in the step text, and neither passes a parameter.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterQuestion = 111

        '第４問の設定
        objSetting = objSetting + 1

        ' The w03-NN naming resumes here. Across the set, QuestionFile takes three forms: a
        ' numbered w03 file, "NOFILE.docx" for task 3, and the "NEW" marker for task 5.
        ShikenInfo(objDest, objSetting).QuestionFile = "w03-04.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　1ページ2行目に「自動作成の目次1」の目次を挿入します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "6"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' Step 2 updates the table of contents that step 1 inserts, so the two steps must stay in
        ' this order within QuestionInfo. If indices 0 and 1 were swapped, the update would be
        ' asked for before the insert.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　4ページ1行目「引越し手続きチェックリスト」に「見出し 1」スタイルを適用し、目次をすべて更新します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "6"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第５問の設定
        objSetting = objSetting + 1

        ' A marker is used here instead of a file name. Step 1 begins a mail merge from a new
        ' document rather than from a prepared file.
        ShikenInfo(objDest, objSetting).QuestionFile = "NEW"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ' Multi-line step texts join their lines with vbCrLf. Each continuation line starts with
        ' three full-width spaces so it lines up under 「１．」. Tasks 8, 10, 12 and 20 use the same
        ' layout.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　次の設定で封筒に宛名を差し込み印刷する準備をします。" & vbCrLf & "　　　・データファイルとして、［ドキュメント］フォルダー内のExcelファイル「会員名簿」の「Sheet1」シートを設定する。" & vbCrLf & "　　　・封筒のサイズは「長形5号」を選択する。 " & vbCrLf & "　　　・中央の宛先の1行目に「郵便番号」、2行目に「住所1」「住所2」、3行目を空白行とし、4行目に「氏名」フィールドをレイアウトし、「氏名」の後ろに1文字分のスペースを空けて「様」と表示する。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "7"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' The file name 会員名簿.xlsx appears in BeforePara1, BeforePara2 and AfterPara1, and the step
        ' text calls the same file 「会員名簿」 in ［ドキュメント］. Renaming it means changing all four places
        ' together.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforeQuestion = 101
        ' SourceDir is joined to the file name with no separator, while the GetFolderPath results
        ' below get "\" added. So SourceDir must already end in a separator, and GetFolderPath's
        ' result must not.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforePara1 = SourceDir & "会員名簿.xlsx"
        ' GetFolderPath is called each time SetQuestion3 runs, and its result is stored as a
        ' finished string. The path kept in this slot is therefore the folder as resolved at that
        ' moment.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\会員名簿.xlsx"
        ' Code 107 appears twice, here and on task 20 step 1. Both times it follows code 101 on
        ' the same step, and its AfterPara1 equals that step's BeforePara2. Here, for example,
        ' both are the Documents path plus "\会員名簿.xlsx".
        ShikenInfo(objDest, objSetting).QuestionInfo(0).AfterQuestion = 107
        ' This must stay the same string as BeforePara2 two lines up, so change both together.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).AfterPara1 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\会員名簿.xlsx"
        ' Step 2 displays the third merged record of the merge that step 1 sets up, so it relies
        ' on step 1 being done first. It carries no codes of its own.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　3件目のデータが差し込まれた状態を表示します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "7"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第６問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-06.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　1行目の段落の書式を、「◆お問い合わせ先」の段落と「◆周辺地図」の段落にコピーします。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　文書に「回覧」という透かしを、テーマの色の「オレンジ、アクセント5」で挿入します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "3"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第７問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-07.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ' The sizes 61mm and 32mm exist only in this text. No parameter on this step repeats them.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　図形のサイズを、幅「61mm」、高さ「32mm」に設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "4"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　文末に組み込みの表「カレンダー1」を挿入し、表のサイズをウィンドウのサイズに合わせます。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第８問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-08.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　ページの下部に「番号のみ」の任意のページ番号を挿入し、書式を「‐1‐,‐2‐,‐3‐」に変更します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "3"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' The second line of this text is joined with vbCrLf and indented with full-width spaces,
        ' like the other multi-line steps. The name 「株主総会」 here is the base name used in
        ' AfterPara1 below.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　文書を「株主総会」という名前で、［ドキュメント］フォルダーに「PDF」形式で保存します。" & vbCrLf & "　　　なお、発行後にファイルを開かないように設定し、その他はすべて既定の設定をそのまま使用します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1
        ' On this task the codes sit on QuestionInfo(1), the PDF-saving step, not on step 1. Step
        ' 1 of task 8 carries no codes at all.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).BeforeQuestion = 129
        ' This parameter is a sentence, not a path or a key. It says that step 2 needs an add-in
        ' able to save in PDF format.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).BeforePara1 = _
            "この問題の設問2を解答するには、PDF形式の保存に対応したアドインプログラムが必要です。"
        ' Code 116 is used only here in this set. Its AfterPara1 is a folder path joined to a name
        ' pattern, not a single complete file path.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterQuestion = 116
        ' The pattern ends in ".*" rather than ".pdf", so the extension is left open. The base
        ' name 株主総会 must match the name given in the step text.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterPara1 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\株主総会.*"

        '第９問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-09.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　「＊お問い合わせ＊」の段落と、「＊お申し込み＊」の段落の段落前の間隔を「0.5行」に設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　スペルチェックを実行して、辞書にない単語が見つかった場合は、修正候補に修正します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "5"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1
        ' Only a before code is set here, with no parameters and no AfterQuestion.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).BeforeQuestion = 147

        '第１０問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-10.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ' The range 「2～11行目」 covers ten rows, since 11 − 2 + 1 = 10. Codes 135 and 154 are
        ' attached to this step, while step 2 of the same task gets code 100.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　表のグリット線を表示して、1列目の2～11行目のセルを結合します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' Codes 135 and 154 are set for this step without any parameters.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforeQuestion = 135
        ShikenInfo(objDest, objSetting).QuestionInfo(0).AfterQuestion = 154
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　利用可能な書式を制限して、文書を保護します。" & vbCrLf & "　　　ただし、パスワードの設定は行いません（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1
        ' Code 100 appears as the AfterQuestion of task 10's last step and as the BeforeQuestion
        ' of task 11's first step. No other code in this set is used on both the After side and
        ' the Before side.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterQuestion = 100
        ' This literal is passed again with code 100 as task 11's BeforePara1. The two strings
        ' must stay identical.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterPara1 = "Restrict Formatting And Editing"

        '第１１問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-11.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　「地震の揺れ」という文字列を検索し、すべて「傍点（ピリオド）」を設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforeQuestion = 100
        ' This must equal task 10's AfterPara1 string, which goes with the same code 100.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforePara1 = "Restrict Formatting And Editing"
        ' Task 11 step 2 carries no codes. Only step 1 of this task, through code 100, has a
        ' parameter.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　1ページ目のクリップアートの水平方向の位置を「余白」を基準に「右揃え」に設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "4"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第１２問の設定
        objSetting = objSetting + 1

        ' Step 1 of task 12 gets no codes. Only step 2 has a code, AfterQuestion 158.
        ShikenInfo(objDest, objSetting).QuestionFile = "w03-12.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　「ペットケア」、「クリニック」、「フィットネスジム＆ゴルフレンジ」の段落に、任意の画像の行頭文字を設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' The save location 「Building Blocks」 appears only in this text. AfterPara1 below passes
        ' the entry name alone, with no gallery or location.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　最下部のテキストボックスを「問い合わせ」という名前でテキストボックスギャラリーに登録します。" & vbCrLf & "　　　なお、保存先は「Building Blocks」にします。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "4"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1
        ' Code 158 is used only on this step in this set.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterQuestion = 158
        ' This must match the name 「問い合わせ」 given for the building block in the step text above.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterPara1 = "問い合わせ"

        '第１３問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-13.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　「■秋まき植物…」から「＊材料費…」までの行を2段組みにし、段と段の間に境界線を引きます。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "3"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　文書のテーマの色を「ウェーブ」、テーマのフォントを「アース」に変更します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "3"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第１４問の設定
        objSetting = objSetting + 1

        ' Step 2 shows outline levels in the outline view that step 1 switches to. The two steps
        ' must therefore keep this order.
        ShikenInfo(objDest, objSetting).QuestionFile = "w03-14.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　アウトライン表示に切り替えて、見出しの「引越しのヒント」をレベル上げします。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　レベル2までの見出しだけを表示します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第１５問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-15.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　文書の末尾にある「お申し込み・お問い合わせは」のテキストボックスに「3-D回転」の「不等角投影1（右）」の効果を適用します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "4"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' The document name 「ツアー詳細」 in this text is the file name used in BeforePara1 and
        ' BeforePara2 below, given here without its .docx extension.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　［ドキュメント］フォルダーにある「ツアー詳細」の文書を開き、この文書と並べて表示して比較します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).BeforeQuestion = 101
        ' This follows the same pattern as tasks 5 and 20: code 101 takes a path under SourceDir
        ' first and a path under a user folder second.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).BeforePara1 = SourceDir & "ツアー詳細.docx"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\ツアー詳細.docx"
        ' AfterPara1 is the string "1", not a number. Every Before and After parameter in this set
        ' is assigned as a string.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterQuestion = 114
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterPara1 = "1"
        ' AfterPara2 reads the BeforePara2 value already stored in this same slot instead of
        ' calling GetFolderPath again. This line must therefore stay after the BeforePara2
        ' assignment, or it would copy whatever the slot held before. It ends up as the Documents
        ' path plus "\ツアー詳細.docx". This is the only parameter in the set copied from another
        ' field.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterPara2 = _
            ShikenInfo(objDest, objSetting).QuestionInfo(1).BeforePara2

        '第１６問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-16.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　文頭に「パースペクティブ－抜粋」という文書パーツを挿入します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "3"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' The " & _ " continuation joins two literals with no vbCrLf between them. Unlike the
        ' multi-line texts, this step therefore shows as a single line.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = _
            "２．　文書を「お手入れ方法」という名前で、［ドキュメント］フォルダーに「Word97-2003文書」形式で保存します" & _
            "（注：その他はすべて既定の設定を使用します）。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1
        ' This step has no BeforeQuestion, so code 111 is set alone, as on task 3 step 2.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).AfterQuestion = 111

        '第１７問の設定
        objSetting = objSetting + 1

        ' Task 17 sets no codes on either step, including step 2, which marks the document as
        ' final.
        ShikenInfo(objDest, objSetting).QuestionFile = "w03-17.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　表のタイトル行を各ページに表示します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　文書を最終版として配布するための準備をします。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "1"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第１８問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-18.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　1ページ2行目「ハーブティー」の文字列に、ブックマーク「ハーブティーの表」へのハイパーリンクを設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "6"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　脚注の箇所を表示して、脚注の番号書式を「A,B,C,…」に変更します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "6"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第１９問の設定
        objSetting = objSetting + 1

        ShikenInfo(objDest, objSetting).QuestionFile = "w03-19.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　「※会場の地図を…」の段落に1字分のぶら下げインデントを設定します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "2"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ' The new section and its three page settings (paper size, orientation and top and bottom
        ' margins) exist only in this text, since task 19 carries no codes.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = _
            "２．　2ページ目を別のセクションに変更し、用紙サイズを「Letter」、印刷の向きを「横」、上下の余白を「10mm」に変更します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "3"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1

        '第２０問の設定
        objSetting = objSetting + 1

        ' Task 20 fills the last slot, where objSetting reaches 19. Adding a task 21 would need
        ' index 20 in ShikenInfo's second dimension and one more objSetting increment.
        ShikenInfo(objDest, objSetting).QuestionFile = "w03-20.docx"
        ShikenInfo(objDest, objSetting).Question = "次の2つの操作を実行してください。"
        ShikenInfo(objDest, objSetting).SetsumonCount = 2
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Question = "１．　1行目の左側に［ピクチャ］フォルダー内の画像「いちご」を挿入して、" & vbCrLf & _
                                                                "　　　文字の折り返しは「四角」、図のスタイルは「楕円、ぼかし」を適用します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Skill = "4"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).Point1 = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforeQuestion = 101
        ' The source picture いちご.jpg under SourceDir has the same file name as the copy in the
        ' Pictures folder on the next line. The step text refers to it as 「いちご」 without its
        ' extension.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforePara1 = SourceDir & "いちご.jpg"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).BeforePara2 = GetFolderPath(CSIDL_MYPICTURES) & "\いちご.jpg"
        ShikenInfo(objDest, objSetting).QuestionInfo(0).AfterQuestion = 107
        ' This must equal BeforePara2 above. The picture path uses CSIDL_MYPICTURES rather than
        ' Documents because the step text names the ［ピクチャ］ folder.
        ShikenInfo(objDest, objSetting).QuestionInfo(0).AfterPara1 = GetFolderPath(CSIDL_MYPICTURES) & "\いちご.jpg"
        ' Step 2 of task 20 carries no codes. Its scoring fields are the last values SetQuestion3
        ' writes, and the procedure ends without reading back or checking any of the twenty slots
        ' it filled.
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Question = "２．　コメントを「写真画像を入れました」に修正します。"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Skill = "5"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Rank = "A"
        ShikenInfo(objDest, objSetting).QuestionInfo(1).SyouTask = 1
        ShikenInfo(objDest, objSetting).QuestionInfo(1).Point1 = 1
    End Sub
End Module
