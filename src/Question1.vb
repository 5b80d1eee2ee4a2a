' Fills the shared ShikenInfo table with the definition of mock examination 1: twenty questions,
' each naming a practice .docx file, a lead sentence and two sub-questions. SetQuestion1 walks the
' questions in order. It holds the examination index at 0 and raises the question index by one per
' block, so 問題１ lands at index 0 and 問題20 at index 19. Each sub-question gets its task text, skill
' code, rank, task count and score, and some also get before and after step codes with string
' parameters, including paths built from SourceDir and the Documents folder. The routine returns
' nothing, so its only effect is what it writes into ShikenInfo.
Option Strict Off
Option Explicit On

Imports Word = Microsoft.Office.Interop.Word

Module Question1

    ''' <summary>
    ''' Assigns every value by plain field writes into ShikenInfo and reads no input of its own.
    ''' Literal values come out the same on every call. The paths built from SourceDir and
    ''' GetFolderPath are evaluated when each line runs, so SourceDir must already hold its intended
    ''' value before this routine is called. A field left unassigned for a sub-question, such as
    ''' AfterQuestion where only BeforeQuestion is set, keeps whatever ShikenInfo held in that slot
    ''' before the call.
    ''' </summary>
    Public Sub SetQuestion1()

        ' Set once to 0 and never changed, so all twenty question blocks write into the first
        ' examination row of ShikenInfo. This single assignment is what ties every entry below to
        ' 模擬試験１; placing the same questions under another examination index means changing only
        ' this value.
        Dim Examination As Short
        ' Starts at 0 and is advanced by Question = Question + 1, which adds an Integer literal to
        ' a Short and yields an Integer. Storing that back into a Short is a narrowing conversion,
        ' which compiles only because Option Strict is Off at the top of the file. Nineteen
        ' increments take it from 0 to 19, far below the Short limit of 32767, so overflow cannot
        ' occur here.
        Dim Question As Short

        '模擬試験１
        Examination = 0

        '問題１
        Question = 0
        ' QuestionFile is a bare file name with no folder, unlike the step parameters further
        ' down, which carry full paths. Names follow w01-NN, where NN is the question index plus
        ' one written with two digits: index 0 gives w01-01.docx and index 19 gives w01-20.docx.
        ShikenInfo(Examination, Question).QuestionFile = "w01-01.docx"
        ' The lead sentence uses the same two-operation wording in all twenty blocks. It is plain
        ' display text, so it has no effect on SetsumonCount, which is set separately and has to
        ' agree with it.
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ' SetsumonCount is 2 in every block, and each block fills exactly QuestionInfo(0) and
        ' QuestionInfo(1). Raising the count for one question therefore also needs a
        ' QuestionInfo(2) block; otherwise that slot keeps whatever it held before this routine
        ' ran.
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　ナビゲーションウィンドウを使用して、見出し「利用手続きの流れ」にジャンプします。" & vbNewLine & "　　　※ナビゲーションウィンドウは閉じずに次の問題に進みます。"
        ' Keyword1 and Keyword2 are set to Nothing, and ContextID1 and ContextID2 to 0, for all
        ' forty sub-questions in this routine, so no entry here carries keywords or context
        ' numbers. The explicit writes also clear any values a previous run may have left in these
        ' slots.
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill is stored as a one-character string rather than a number, using the codes listed
        ' in the trailing comment. Here the heading jump gets 2, and sub-question 2 of this
        ' question gets a different code, so codes are set per sub-question, not per question.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ' Rank is the letter A for all forty sub-questions written here, stored as a string like
        ' Skill.
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ' SyouTask is 1 for every sub-question in this routine; no entry is split into several
        ' tasks.
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ' Point1 is 1 for every sub-question here, so the routine writes forty scores of 1, two
        ' per question across twenty questions.
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Step code 100 is paired with one string parameter. The same code recurs in later
        ' questions with Styles and Clip Art as the parameter, so within this file the parameter,
        ' not the code, is what tells those cases apart.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 100         '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara1 = "Navigation"  '操作前パラメタ1
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterQuestion = 100         '操作後画面
        ' Before and after both name Navigation. The task text asks that the navigation pane stay
        ' open for the next sub-question, and the after setting carries the same parameter as the
        ' before one.
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterPara1 = "Navigation"   '操作後パラメタ1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　見出し「利用手続きの流れ」の下の行に、スクリーンショットを使用して、現在開かれている他の文書から手続きの流れの図を貼り付けます。" & vbNewLine & "　　　※操作後、画面下部にタスクバーが表示された場合は、この問題文の部分をクリックしてください。"
        ' Sub-question 2 works on the same QuestionFile as sub-question 1, and its text relies on
        ' the heading reached there, so the two entries must keep this order within the question.
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Skill 4 here, against 2 for sub-question 1; the figure is pasted from the second
        ' document set up by the before step below.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "4"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ' This entry is the only one in question 1 that uses two before parameters and two after
        ' parameters; the others use one or none.
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1
        ' Step 102 takes two paths here: BeforePara1 is w01-01図.docx in SourceDir, and BeforePara2
        ' is the same name under GetFolderPath(CSIDL_MYDOCUMENTS). That document is the source of the figure the
        ' task pastes from.
        ShikenInfo(Examination, Question).QuestionInfo(1).BeforeQuestion = 102          '操作前画面
        ' SourceDir is joined to the file name with no separator, so it must already end in a path
        ' separator for the result to name a file inside that folder. The Documents path on the
        ' next assignment instead adds its own backslash.
        ShikenInfo(Examination, Question).QuestionInfo(1).BeforePara1 = SourceDir & "w01-01図.docx"   '操作前パラメタ1
        ' The name starts with a backslash because it is appended directly to GetFolderPath(CSIDL_MYDOCUMENTS).
        ShikenInfo(Examination, Question).QuestionInfo(1).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\w01-01図.docx" '操作前パラメタ2
        ' AfterQuestion 114 takes AfterPara1 = "1" and a Documents-folder path in AfterPara2. The
        ' same code with the same first parameter recurs for the second sub-question of questions
        ' 9 and 14, each time with a file under the Documents folder.
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterQuestion = 114          '操作後画面
        ' AfterPara1 is the string "1", not a number; every step parameter assigned in this file
        ' is a string.
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterPara1 = "1"             '操作後パラメタ1
        ' AfterPara2 copies BeforePara2 instead of rebuilding the path, so the two stay equal.
        ' This depends on BeforePara2 being assigned first: if the order were swapped, AfterPara2
        ' would copy whatever BeforePara2 held before, possibly a path left from an earlier run.
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterPara2 = ShikenInfo(Examination, Question).QuestionInfo(1).BeforePara2   '操作後パラメタ2

        '問題２
        Question = Question + 1
        ' Each block from here on starts by adding one to Question, so the order of the blocks
        ' alone fixes each question's index. Moving or deleting a block shifts every later
        ' question into a different slot and out of step with its w01-NN file name.
        ShikenInfo(Examination, Question).QuestionFile = "w01-02.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　ページ全体を「りんご」の絵柄の「20pt」のページ罫線で囲みます。"
        ' Task text here, as in most sub-questions, is a single string with its printed prefix １．
        ' or ２． written in. The prefix is not derived from the QuestionInfo index, so swapping
        ' sub-questions also means editing the text.
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "3"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Only the before step is given for this sub-question, again code 100 with Navigation. Its
        ' AfterQuestion and AfterPara1 are not assigned and keep their prior values.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 100         '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara1 = "Navigation"  '操作前パラメタ1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　イラストのサイズを、縦横比を保ったまま「75%」に縮小します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "4"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ' No step code or parameter is assigned for this sub-question, so all its step fields keep
        ' prior contents; the same holds for every sub-question that ends with Point1.
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題３
        Question = Question + 1
        ' Third block, so Question is 2 after two increments, matching w01-03.docx.
        ShikenInfo(Examination, Question).QuestionFile = "w01-03.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　1行目の段落に「表題」スタイルを適用します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Code 100 with Styles before and after is the only use of that parameter in this routine.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 100         '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara1 = "Styles"  '操作前パラメタ1
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterQuestion = 100         '操作後画面
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterPara1 = "Styles"   '操作後パラメタ1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　段落番号を「Ⅰ．Ⅱ．Ⅲ．」の形式に変更します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Both sub-questions of question 3 carry Skill 2, so one question may repeat a skill code
        ' across its entries.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "2"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題４
        Question = Question + 1
        ' Fourth block, index 3.
        ShikenInfo(Examination, Question).QuestionFile = "w01-04.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　表の最終行の下に1行挿入します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 2 for the table task, while sub-question 2 of the same question uses 4.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　文書の末尾に「学校」で検索されるクリップアート（赤と黒のりんごと本のイラスト）を挿入します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "4"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1
        ' Here only an after step is set: code 100 with Clip Art, with no before step. The first
        ' sub-question of the next question sets the same code and parameter as its before step.
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterQuestion = 100         '操作後画面
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterPara1 = "Clip Art"   '操作後パラメタ1

        '問題５
        Question = Question + 1
        ' Fifth block, index 4.
        ShikenInfo(Examination, Question).QuestionFile = "w01-05.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　最上部にある図形に「社内レター」という文字を挿入し、フォントサイズを「18pt」、文字列の配置を「上」に変更します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "4"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 100         '操作前画面
        ' Before step 100 with Clip Art, the same pair question 4 sets as its after step; no after
        ' step is given here.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara1 = "Clip Art"  '操作前パラメタ1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　文書を最終版として配布するための準備をします。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Skill 1 appears only for the second sub-question of questions 5, 6, 7, 9 and 14, and
        ' never for a first sub-question.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "1"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題６
        Question = Question + 1
        ' Sixth block, index 5.
        ShikenInfo(Examination, Question).QuestionFile = "w01-06.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　24行目の「誤記内容　下表のとおり」を「水色」の蛍光ペンで強調表示します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 2 with no step fields assigned for this sub-question.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　文書をブログの投稿として発行する準備をします。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Skill 1 again for a second sub-question, with no before or after step.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "1"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題７
        Question = Question + 1
        ' Seventh block, index 6.
        ShikenInfo(Examination, Question).QuestionFile = "w01-07.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　2ページ目にある写真に「パステル：滑らか」のアート効果を設定します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "4"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Code 155 is set as the after step with no parameter assigned; sub-question 2 uses code
        ' 137 the same way. Each code appears only once in this routine.
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterQuestion = 155          '操作後画面
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　ウィンドウを水平に分割して、上のウィンドウに1ページ目、下のウィンドウに2ページ目を表示します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "1"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1
        ' After step 137 with no parameters; BeforeQuestion is not assigned for either
        ' sub-question of question 7.
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterQuestion = 137          '操作後画面

        '問題８
        Question = Question + 1
        ' Eighth block, index 7.
        ShikenInfo(Examination, Question).QuestionFile = "w01-08.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　用紙サイズを「B5」、ページの向き（印刷の向き）を「横」、余白を「やや狭い」に変更します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 3, with no step fields assigned for this sub-question.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "3"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　「授業」という文字列をすべて「レッスン」に変更します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "2"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1
        ' Code 100 with Navigation is set both before and after for the second sub-question here,
        ' while the first sub-question has no steps.
        ShikenInfo(Examination, Question).QuestionInfo(1).BeforeQuestion = 100         '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(1).BeforePara1 = "Navigation"  '操作前パラメタ1
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterQuestion = 100         '操作後画面
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterPara1 = "Navigation"   '操作後パラメタ1

        '問題９
        Question = Question + 1
        ' Ninth block, index 8.
        ShikenInfo(Examination, Question).QuestionFile = "w01-09.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　タイトルの下の段落の左右のインデントを「2字」に設定します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Before step 100 with Navigation only; no after step.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 100         '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara1 = "Navigation"  '操作前パラメタ1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　ファイルの種類を「単一ファイルWebページ」に変更して[ドキュメント]フォルダーに保存します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "1"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1
        ' Second use of code 114 with AfterPara1 "1".
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterQuestion = 114         '操作後画面
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterPara1 = "1"   '操作後パラメタ1
        ' Unlike question 1, the expected file is given by the base name w01-09 with the extension
        ' left as *. The task asks for a different file type, so the saved file's extension need
        ' not be .docx.
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterPara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\w01-09.*" '操作後パラメタ2

        '問題10
        Question = Question + 1
        ' Tenth block, index 9.
        ShikenInfo(Examination, Question).QuestionFile = "w01-10.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　12行目の「弊社のWebサイト」に、アドレス「www.meron.xxx.jp」へのハイパーリンクを設定します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 6 is used only here and for the second sub-question of question 19.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "6"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　ヘッダーに「5周年キャンペーン」という文字列を挿入します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Skill 3, with no step fields assigned.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "3"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題11
        Question = Question + 1
        ' Eleventh block, index 10.
        ShikenInfo(Examination, Question).QuestionFile = "w01-11.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　コメントを順番に確認し、「数量を確認すること。」のコメントだけを削除します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "5"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Before code 131 and after code 150, with no parameters, are paired here and again for
        ' the second sub-question of question 16. Those are the only two entries with Skill 5, and
        ' the only places these codes appear.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 131            '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterQuestion = 150             '操作後画面
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　最下部のテキストボックスに「オフセット（斜め左下）」の影効果を設定し、テキストボックス内の文字列を垂直方向の中央に配置します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Skill 4 with no step fields assigned.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "4"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題12
        Question = Question + 1
        ' Twelfth block, index 11.
        ShikenInfo(Examination, Question).QuestionFile = "w01-12.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　表の2～6行目までを商品名の五十音順になるように並べ替えします。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 2, with no step fields assigned for either sub-question of question 12.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　文書に「至急1」という名前の透かしを挿入します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Skill 3 for the second sub-question.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "3"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題13
        Question = Question + 1
        ' Thirteenth block, index 12.
        ShikenInfo(Examination, Question).QuestionFile = "w01-13.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　SmartArtの第1レベルの図形に「インターネット」と入力し、第2レベルの図形を1つ削除します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 4 for the first sub-question and 3 for the second, neither with step fields.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "4"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　文書のテーマを「コンポジット」に変更します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "3"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題14
        Question = Question + 1
        ' Fourteenth block, index 13.
        ShikenInfo(Examination, Question).QuestionFile = "w01-14.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　2つの画像の上に「図 Ⅰ」図 Ⅱ」という図表番号を挿入します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 4 with no step fields.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "4"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　文書に読み込みパスワード「pass」を設定して文書を暗号化します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "1"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1
        ' Third and last use of code 114 with AfterPara1 "1" in this routine.
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterQuestion = 114         '操作後画面
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterPara1 = "1"   '操作後パラメタ1
        ' The check path is the fixed name mostemp114.docx under GetFolderPath(CSIDL_MYDOCUMENTS), not the
        ' question file name w01-14.docx.
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterPara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\mostemp114.docx"   '操作後パラメタ2

        '問題15
        Question = Question + 1
        ' Fifteenth block, index 14.
        ShikenInfo(Examination, Question).QuestionFile = "w01-15.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　6行目「まずは、…」から10行目「出します。」までを「◆」で始まる箇条書きにします。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Both sub-questions of question 15 carry Skill 2 and set no steps.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　7行目「申し込み時に…」の箇条書きのレベルを1つ下げます。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Sub-question 2 works on a line that sub-question 1 turns into a list item, so the two
        ' entries must keep this order.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "2"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題16
        Question = Question + 1
        ' Sixteenth block, index 15.
        ShikenInfo(Examination, Question).QuestionFile = "w01-16.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　ナビゲーションウィンドウを使用して、見出し「ボランティア、やってみました」にジャンプします。" & vbNewLine & "　　　※ナビゲーションウィンドウは閉じずに次の問題に進みます。"
        ' The task text repeats the pattern of question 1: a jump through the navigation pane with
        ' the pane left open, followed by a sub-question that acts on the jump target.
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Code 100 with Navigation before and after, the same setup as the first sub-question of
        ' question 1.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 100         '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara1 = "Navigation"  '操作前パラメタ1
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterQuestion = 100         '操作後画面
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterPara1 = "Navigation"   '操作後パラメタ1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　ジャンプ先の文字列「ボランティア、やってみました」に、「体験談より」とコメントを挿入します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "5"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1
        ' Codes 131 and 150 again, as in question 11, for the second entry with Skill 5.
        ShikenInfo(Examination, Question).QuestionInfo(1).BeforeQuestion = 131            '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(1).AfterQuestion = 150             '操作後画面

        '問題17
        Question = Question + 1
        ' Seventeenth block, index 16.
        ShikenInfo(Examination, Question).QuestionFile = "w01-17.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　トラの写真を電子メール用に圧縮します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "4"     '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Before step 100 with Navigation only, with no after step.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 100         '操作前画面
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara1 = "Navigation"  '操作前パラメタ1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　「■営業時間」の下の3行を、表に変換します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Skill 2 with no step fields.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "2"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題18
        Question = Question + 1
        ' Eighteenth block, index 17.
        ShikenInfo(Examination, Question).QuestionFile = "w01-18.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　5行目の文字列「【所在地】」に、7行目の文字列「【持ち込みの受付】」と同じ幅の均等割り付けを設定します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 2 for both sub-questions of question 18, neither with step fields.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "2"    '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　「お問い合わせ先一覧」の下の段落（11～15行目）に、リーダー線付きの「20字」の左揃えタブを挿入します。リーダー線の種類は任意とします。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' The second sub-question refers to lines of the same document as the first and sets no
        ' steps.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "2"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題19
        Question = Question + 1
        ' Nineteenth block, index 18.
        ShikenInfo(Examination, Question).QuestionFile = "w01-19.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　2ページ目29行目の「（６）有害情報や・・・」から次のページになるように改ページを挿入します。"
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 3 for the page break; sub-question 2 then refers to the text that follows the
        ' moved line, so the order matters.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "3"       '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　「（６）有害情報や・・・」の次の行の「情報モラル」に、「情報社会におけるルールのこと」という文末脚注を挿入します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Skill 6, the second and last use of that code in this routine.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "6"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

        '問題20
        Question = Question + 1
        ' Twentieth and last block, index 18 plus one, so 19.
        ShikenInfo(Examination, Question).QuestionFile = "w01-20.docx"
        ShikenInfo(Examination, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Examination, Question).SetsumonCount = 2
        '設問１
        ShikenInfo(Examination, Question).QuestionInfo(0).Question = "１．　次の設定で差し込み印刷の準備をします。" & vbNewLine _
                        & "　　　・開いている文書をメイン文書として使用する。" & vbNewLine _
                        & "　　　・データファイルとして[ドキュメント]フォルダーのExcellファイル「名簿」の「勤続年数」シートを設定する。" & vbNewLine _
                        & "　　　・3行目の行頭に「氏名」フィールドを挿入する。"
        ' The task text above is one string joined across source lines with & and _, and each
        ' vbNewLine starts a bullet line indented with full-width spaces.
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(0).ContextID2 = 0
        ' Skill 7 appears only in this question, for both sub-questions.
        ShikenInfo(Examination, Question).QuestionInfo(0).Skill = "7"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(0).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(0).SyouTask = 1     'タスク数
        ShikenInfo(Examination, Question).QuestionInfo(0).Point1 = 1      '配点1
        ' Step 101 takes a source path for 名簿.xlsx in SourceDir and a target path under
        ' GetFolderPath(CSIDL_MYDOCUMENTS). 名簿 is the data file the task text names, so the file name here and in
        ' the text must match.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforeQuestion = 101        '操作前画面
        ' SourceDir is joined without a separator here too, so the same trailing-separator
        ' precondition applies.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara1 = SourceDir & "名簿.xlsx"    '操作前パラメタ1
        ' The Documents path adds its own backslash, as in question 1.
        ShikenInfo(Examination, Question).QuestionInfo(0).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\名簿.xlsx"
        ' After code 107 is used only here and takes a single parameter.
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterQuestion = 107         '操作後画面
        ' AfterPara1 repeats the Documents path of BeforePara2 as a new string rather than copying
        ' the field as question 1 does, so renaming the file means editing both strings.
        ShikenInfo(Examination, Question).QuestionInfo(0).AfterPara1 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\名簿.xlsx"  '操作後パラメタ1
        '設問２
        ShikenInfo(Examination, Question).QuestionInfo(1).Question = "２．　データが差し込まれた状態を表示します。"
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Examination, Question).QuestionInfo(1).ContextID2 = 0
        ' Second sub-question with Skill 7 and no step fields.
        ShikenInfo(Examination, Question).QuestionInfo(1).Skill = "7"      '技能	1=設定技能、2=ナビゲーション技能、3=レイアウト技能、4=挿入技能、5=参照・コメント技能、6=校閲技能、7=差し込み印刷技能
        ShikenInfo(Examination, Question).QuestionInfo(1).Rank = "A"       'ランク	3=Bランク、4=Aランク
        ShikenInfo(Examination, Question).QuestionInfo(1).SyouTask = 1     'タスク数
        ' Nothing in this routine records that the examination holds twenty questions; only the
        ' number of blocks sets how far Question advances.
        ShikenInfo(Examination, Question).QuestionInfo(1).Point1 = 1      '配点1

    End Sub

End Module
