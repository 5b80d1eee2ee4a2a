' Fills row 3 of the shared ShikenInfo table with twenty Word practice questions, each with a
' document to open, a common heading prompt and two numbered steps. For each step it stores the
' display text, a context constant, a skill string, and rank and scoring fields. SetQuestion4
' walks a Question index from 0 to 19 and, inside each question, a Setsumon index of 0 and then 1,
' writing every field by plain assignment, so a block's position fixes the slot it lands in. Some
' steps also carry numeric BeforeQuestion and AfterQuestion codes with string parameters. Several
' of those strings are paths built when the routine runs from Word's options, system folders and
' SourceDir, which is why the Word interop import and an already-set MyApp are needed.
Imports Microsoft.Office.Interop.Word

''' <summary>
''' The module has no fields of its own, and everything it produces is written into ShikenInfo, so
''' its only effect is on that shared table.
''' </summary>
Module Question4

    ''' <summary>
    ''' Each call writes the same slots again with the same literal values. The exception is the
    ''' path fields built from MyApp, GetFolderPath and SourceDir, which take whatever those return
    ''' at call time, so a later call refreshes those paths.
    ''' </summary>
    Public Sub SetQuestion4()

        ' Every assignment in this routine targets row 3 of ShikenInfo, while the documents it
        ' names carry the w04 prefix. The row index is one less than the file prefix, the same
        ' offset the question slots show against the file numbers.
        Dim Section As Short = 3
        ' Question is advanced by one before each new block rather than set outright, so inserting
        ' or removing a block shifts every later block into a different slot. Slot n holds file
        ' w04-(n+1): the first increment makes it 1 for w04-02.docx, and the last makes it 19 for
        ' w04-20.docx.
        Dim Question As Short = 0
        ' Each block sets Setsumon explicitly to 0 and then to 1 before writing a step, so this
        ' initial 0 is overwritten before it is used and no step depends on it.
        Dim Setsumon As Short = 0

        ' Slot (3, 0) takes the first file, w04-01.docx. QuestionFile is a bare file name with no
        ' folder in every block of this routine.
        ShikenInfo(Section, Question).QuestionFile = "w04-01.docx"
        ' Every one of the twenty questions gets this same heading text, so questions differ only
        ' in their file and their two steps.
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ' The count of 2 agrees with the two QuestionInfo entries, indexes 0 and 1, filled below.
        ' Every block here uses 2, so adding a third step means raising this count together with
        ' writing a Setsumon = 2 entry.
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ' The display text starts with a full-width label, １ for Setsumon 0 and ２ for Setsumon 1.
        ' The label is part of the string and is not derived from the index, so reordering steps
        ' requires editing the text as well.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　「♪USGスクール」から「E-mail：music@usg.xxx.com」までの行の2段組みを解除し、段区切りを削除します。"
        ' Keyword1 and Keyword2 are set to Nothing in every step of this routine, so no step
        ' carries keywords. Assigning them explicitly also clears any value the slot held before.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' ContextID1 takes one of eleven cw constants across this routine: cwSelection, cwTable,
        ' cwOtherObject, cwHeaderFooter, cwMenu, cwWordart, cwStyle, cwBlank, cwHyperlink,
        ' cwPicture and cwWizard. ContextID2 is -1 in every step.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ' Skill is stored as a string, not a number, and the values used here run from "1" to "7".
        ' Rank, SyouTask and Point1 are "A", 1 and 1 in every step, so only Skill and ContextID1
        ' vary among these fields.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "1"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　アウトライン表示に切り替えて、「【フルート】」の段落のアウトラインレベルを1つ下げます。" & vbCrLf & "　　　※アウトライン表示のまま次の問題に進みます。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' This moves to slot (3, 1) for w04-02.docx. A field that a step leaves unassigned, such
        ' as BeforeQuestion here, keeps whatever value slot (3, 1) already held, because this
        ' routine never resets it.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-02.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　表の1行目にタイトル行のスタイルを設定します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwTable
        ' ContextID1 is chosen per step, not per question. Here both steps happen to be table
        ' tasks, so both use cwTable.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　表を、「よみ」の五十音順に並べ替えます。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwTable
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 2) holds w04-03.docx. Its second step is the first in this routine to carry
        ' before and after codes.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-03.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　ページ番号の書式を「１,２,３」（全角）に変更し、先頭ページはページ番号を表示せず、" & vbCrLf & "　　　2ページ目からページ番号「１」が始まるように設定します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ' This prompt runs to three display lines, joined by two vbCrLf, each continuation line
        ' indented with three full-width spaces.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　ナビゲーションウィンドウを使用して、「荷造り」という文字列を検索します。" & vbCrLf & "　　　検索結果から「荷造り」の文字列だけの結果に移動し、「荷造り」の文字列を太字に設定します。" & vbCrLf & "　　　※ナビゲーションウィンドウは閉じずに次の問題に進みます。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1
        ' BeforeQuestion and AfterQuestion are both 100 with the parameter "Navigation". The after
        ' pair is repeated as the before pair of the next question's first step, so the code and
        ' string must be edited in both places together.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforeQuestion = 100
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforePara1 = "Navigation"
        ' Code 100 with "Navigation" appears three times in this routine: on both sides of this
        ' step and once more, on the before side only, in the step that follows.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 100
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterPara1 = "Navigation"

        ' Slot (3, 3) holds w04-04.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-04.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　「＊日替わりランチ」から「＊ヘルシーランチ」の段落の左揃えタブを削除し、右揃えタブを「34字」位の位置に移動します。" & vbCrLf & "　　　なお、操作はすべてルーラー上で行います。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1
        ' This before pair matches the after pair of the second step in slot (3, 2), code 100 with
        ' "Navigation". No after pair is set here, so only the entry side is filled for this step.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforeQuestion = 100
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforePara1 = "Navigation"

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　文書の末尾にある「ドリンクは…」のテキストボックスの文字列の折り返しを「上下」に変更します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' cwOtherObject is used for three steps in this routine: the two text box steps and the
        ' table of contents step.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwOtherObject
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "4"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 4) holds w04-05.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-05.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　組み込みのフッター「ピンストライプ」を挿入し、テキストに「自然の家」と入力します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' cwHeaderFooter appears on four steps in this routine, all with Skill "3".
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwHeaderFooter
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　「谷本」という校閲者のコメントだけを表示します。"
        ' This step sets before code 131 and after code 150 with no parameters. The
        ' comment-display step of slot (3, 9) uses the same pair, also with cwMenu and Skill "5".
        ' Here the codes are assigned before the keyword fields, which makes no difference because
        ' each field is a separate assignment.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforeQuestion = 131
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 150
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwMenu
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "5"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 5) holds w04-06.docx, and both of its steps use Skill "4".
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-06.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　最上部にあるワードアートの文字列を「ブルームガーデン」に変更し、ワードアートのスタイルを「塗りつぶし-赤、アクセント2、輪郭（二重線）-アクセント2」に変更します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' cwWordart is used only by this step in the routine.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwWordart
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "4"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　文書の末尾にある「6つのガーデン」のテキストボックスの文字列を縦書きに変更します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwOtherObject
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "4"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 6) holds w04-07.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-07.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　ヘッダーの左に「平成○年○月○日」形式の自動更新される日付を挿入します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwHeaderFooter
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　フォームへのみ入力できる編集の制限を設定して文書を保護します。 " & vbCrLf & "　　　パスワードは設定しません（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ' After code 100 with "Restrict Formatting And Editing" is mirrored as the before pair of
        ' the next question's first step, the same chaining used with "Navigation". Changing the
        ' string in only one of the two places would leave them different.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 100
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterPara1 = "Restrict Formatting And Editing"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' cwBlank is used twice, here and in the save-as step of the last slot, and both of those
        ' steps use Skill "1".
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwBlank
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "1"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 7) holds w04-08.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-08.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　「見出し1」スタイルの段落をすべて選択し、前後の間隔を「0.5行」に変更します。"
        ' This entry pair uses the same code 100 and string that the second step of slot (3, 6)
        ' set as its exit pair.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforeQuestion = 100
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforePara1 = "Restrict Formatting And Editing"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　「アルファベット」という組み込みのフッターを挿入し、下から「10mm」の位置に配置します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwHeaderFooter
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 8) holds w04-09.docx, and neither of its steps sets before or after codes.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-09.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　文書内の「タブ文字」を検索と同時にすべて「段落記号」に置換します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　「見出し1」のスタイルに「◆」の行頭文字が表示されるようにスタイルを変更します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' cwStyle is used only by this step in the routine.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwStyle
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 9) holds w04-10.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-10.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　表を文字列に変換します。その際、文字列の区切り記号は「段落記号」にします。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwTable
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　コメントを本文中に表示します。"
        ' This step repeats the 131/150 pair from the second step of slot (3, 4).
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforeQuestion = 131
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 150
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwMenu
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "5"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 10) holds w04-11.docx. Both steps use cwSelection with Skill "3", and neither
        ' sets before or after codes.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-11.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　文書のハイフネーションを有効にし、自動設定します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　最初の段落のみ、ハイフネーションを無効にします。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 11) holds w04-12.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-12.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　1ページ目の表を行の右揃えに配置し、文字列の折り返しを有効にします。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwTable
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　8行目の「★ポイントカード使用上のご注意はこちら★」に、見出し「ポイントカード使用上の注意」へのハイパーリンクを設定します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' cwHyperlink is used only by this step. Its Skill "6" is shared with the table of
        ' contents step, which uses cwOtherObject, so the Skill value does not determine the
        ' context constant.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwHyperlink
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "6"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 12) holds w04-13.docx, and both of its steps use cwMenu with Skill "5".
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-13.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　スペルチェックですべて大文字の単語が無視されないようにします。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwMenu
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ' This step sets before code 150 and after code 145. The number 150 also serves as the
        ' after code of the two comment-display steps, so in this routine it appears on both
        ' sides.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforeQuestion = 150
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 145
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "5"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　文章校正のダイアログボックスを使用して、「ENJY」を「ENJOY」に修正します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwMenu
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "5"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 13) holds w04-14.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-14.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　文書のヘッダーとフッターを削除します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwHeaderFooter
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　文書の背景色を「テーマの色」の「オレンジ、アクセント6、白+基本色80%」に設定します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' This step pairs cwMenu with Skill "3", whereas other cwMenu steps use "5" or "7".
        ' ContextID1 and Skill are set independently of each other.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwMenu
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 14) holds w04-15.docx. Each of its steps sets only an after code, 155 and 137,
        ' with no parameters.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-15.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　12行目末尾の「k.」の後の空白を改行しないスペースに変更して、「k. 331」までが12行目に表示されるようにします。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 155
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　ピアノの画像の色を「青、アクセント1（淡）」、アート効果を「鉛筆：スケッチ」に変更します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 137
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwPicture
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "4"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 15) holds w04-16.docx, and both of its steps use cwTable with Skill "2".
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-16.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　表の「書籍名」の左側に1列挿入し、列幅を「20mm」に変更します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwTable
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　表の1列目の2行目から最終行のセルに、「１．２．３．」（全角）形式の段落番号を定義して挿入します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwTable
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 16) holds w04-17.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-17.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　2ページ１行目「利用条件」の前にページ区切りを挿入します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwSelection
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　1ページ目の「目次」のすぐ下の行に、目次を挿入します。 " & vbCrLf & "　　　ただし、タブリーダーは「･･････」、アウトラインレベルは「1」の目次にします。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwOtherObject
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "6"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 17) holds w04-18.docx.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-18.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　文書のテーマのフォントを「アングル」、テーマの効果を「ストロー」に変更します。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwMenu
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　現在のテーマに「チラシ用」という名前を付けて既定のフォルダーに保存します。"
        ' Code 114 takes three parameters here: the string "2", the theme file under Word's user
        ' templates folder, and a wildcard path under GetFolderPath(CSIDL_MYDOCUMENTS).
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 114
        ' The theme name in this step's prompt, チラシ用, is also the base name in AfterPara2 and
        ' AfterPara3. Renaming the theme in the text means changing all three strings together.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterPara1 = "2"
        ' The Word option is read now, when SetQuestion4 runs, and stored as a fixed string, so
        ' MyApp must already be set at this point. A later change to that option does not update
        ' this field, and the result has the form <templates folder>\Document Themes\チラシ用.thmx.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterPara2 = MyApp.Options.DefaultFilePath(WdDefaultFilePath.wdUserTemplatesPath) & "\Document Themes\チラシ用.thmx"
        ' Ending the name with ".*" turns this into a pattern on the extension that matches チラシ用
        ' with any extension in the documents folder. It names a pattern rather than a single
        ' file.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterPara3 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\チラシ用.*"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwMenu
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "3"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        ' Slot (3, 18) has the literal "NEW" as its QuestionFile instead of a w04 file name. This
        ' is the one slot where the index-plus-one naming yields no file, and code reading
        ' QuestionFile gets this string rather than a .docx name.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "NEW"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ' The label prompt spans five display lines. The last piece starts with four full-width
        ' spaces instead of three, which indents it under the bullet text of the line above.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　次の設定でウィザードを使用して宛名ラベルを作成します（注：その他はすべて既定の設定を使用します）。 " & vbCrLf & "　　　・ラベルの種類は「A-ONE　26503」にする。" & vbCrLf & "　　　・データファイルとして、［ドキュメント］フォルダーのExcelファイル「住所録」の「Sheet1」シートを設定する。" & vbCrLf & "　　　・ラベルの1行目に「郵便番号」、2行目に「住所」、3行目は空白行を空けて、4行目に「氏名」フィールドをレイアウトする。" & vbCrLf & "　　　　さらに「氏名」の後ろに全角1文字分のスペースを空けて「様」と表示する。"
        ' The before-check takes two paths: a source under SourceDir and a target under
        ' GetFolderPath(CSIDL_MYDOCUMENTS), both for the same address-book file name.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforeQuestion = 101
        ' SourceDir is joined to the file name with no separator, unlike the GetFolderPath(CSIDL_MYDOCUMENTS)
        ' lines, which add "\" themselves. SourceDir must therefore already end in a backslash, or
        ' the path runs the folder and file names together.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforePara1 = SourceDir & "住所録.xlsx"
        ' BeforePara2 here and AfterPara1 below are built the same way from GetFolderPath(CSIDL_MYDOCUMENTS) and
        ' the same file name. Keep the two strings identical so the before and after checks of
        ' this step point at one path.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\住所録.xlsx"
        ' After code 107 takes a single path, the copy in the documents folder, and no SourceDir
        ' path.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 107
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterPara1 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\住所録.xlsx"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ' cwWizard is used only by this step. Its Skill "7" is shared with the next step, which
        ' uses cwMenu.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwWizard
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "7"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　データが差し込まれた状態を表示します。作業ウィンドウは開いたままにします。"
        ' This step sets after code 154 with no parameters. Its before code 134 is assigned at the
        ' end of the block, which has the same effect because each field is a separate assignment.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 154
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwMenu
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "7"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).BeforeQuestion = 134

        ' Slot (3, 19) holds w04-20.docx and is the last slot written. Question ends at 19, so row
        ' 3 of ShikenInfo must have room for question indexes 0 to 19, each with QuestionInfo
        ' entries 0 and 1.
        Question = Question + 1
        ShikenInfo(Section, Question).QuestionFile = "w04-20.docx"
        ShikenInfo(Section, Question).Question = "次の2つの操作を実行してください。"
        ShikenInfo(Section, Question).SetsumonCount = 2

        Setsumon = 0
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "１．　表の1行目の下線を「0.5ptの二重線」に変更し、「送料（税込）」の斜め線を削除します。ただし、マウスのドラッグ操作で行います。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwTable
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "2"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1

        Setsumon = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Question = "２．　文書を「請求書」という名前で、［ドキュメント］フォルダーに「Word 97-2003文書」形式で保存します（注：その他はすべて既定の設定を使用します）。"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword1 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Keyword2 = Nothing
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID1 = cwBlank
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).ContextID2 = -1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Skill = "1"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Rank = "A"
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).SyouTask = 1
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).Point1 = 1
        ' This step stores after code 111 alone, with no AfterPara values. It is assigned after
        ' the scoring fields, and that order has no effect on the result.
        ShikenInfo(Section, Question).QuestionInfo(Setsumon).AfterQuestion = 111

    End Sub
End Module
