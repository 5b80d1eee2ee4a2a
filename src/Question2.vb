' Fills the shared ShikenInfo table with twenty exam tasks in row 1, one per column index j from 0
' to 19. Each task gets a .docx file name, a lead-in prompt, a subquestion count and up to three
' QuestionInfo entries. The routine only assigns values: it reads SourceDir and GetFolderPath,
' imported from basCommon, and computes no scores. Every subquestion gets rank "A", one small task
' and one point, so a task's total equals its SetsumonCount. Some subquestions also carry numeric
' BeforeQuestion/AfterQuestion codes with string parameters, and folder paths among them are built
' when the routine runs.
Imports WORD2010.basCommon

Module Question2

    ''' <summary>
    ''' The routine has no parameters and no return value; its only effect is writing into
    ''' ShikenInfo(1, 0) through ShikenInfo(1, 19). A field it does not assign for a slot, such as
    ''' BeforeQuestion on most subquestions, keeps whatever the slot already held, so a second run
    ''' leaves those fields untouched. ShikenInfo must already have room for column 19, and each
    ''' QuestionInfo must have room for index 2, before this runs; otherwise the assignments fail at
    ''' run time.
    ''' </summary>
    Public Sub SetQuestion2()
        ' Both names are Short because the As clause applies to every name in the Dim. i stays 1
        ' for the whole routine and selects the row. j is the column, so the order of the blocks
        ' below fixes each task's index, and inserting or removing a block shifts every later task
        ' to a different j.
        Dim i, j As Short

        i = 1                                       'ジャンルごとの２問目
        ' j starts at 0, so the first file lands in column 0. The file number in each name is j+1
        ' for every block except j=7, which names NOFILE.docx.
        j = 0
        ' QuestionFile holds only a bare file name with no directory, unlike the SourceDir and
        ' GetFolderPath paths assigned further down.
        ShikenInfo(i,j).QuestionFile = "w02-01.docx"                  '出題ファイル名
        ' The task-level prompt states how many operations follow, and that count matches
        ' SetsumonCount: "2つ" with 2 here, "3つ" at j=6, and no count at j=3, where SetsumonCount
        ' is 1.
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ' Each block sets SetsumonCount to the number of QuestionInfo slots it writes. Here it is
        ' 2, with indexes 0 and 1 filled. It is 1 at j=3 (index 0 only) and 3 at j=6 (indexes 0 to
        ' 2).
        ShikenInfo(i,j).SetsumonCount = 2
        ' QuestionInfo is addressed from 0, while the visible numbering in the question text
        ' starts at １. So subquestion "１．" is index 0, "２．" is index 1, and "３．" at j=6 is index
        ' 2.
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　ピアノのクリップアートを「25度」回転させます。"    '出題問題（エクセル）
        ' Keyword1, Keyword2, ContextID1 and ContextID2 are set to Nothing on every subquestion in
        ' this routine, so no entry here carries a keyword or context value. Because the
        ' assignment is explicit, it also clears anything an earlier fill left in these fields of
        ' the same slot.
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ' Skill is stored as a String literal, not a number. The values used in this routine run
        ' from "1" to "7", and they are chosen per subquestion, so one task can mix several
        ' skills.
        ShikenInfo(i,j).QuestionInfo(0).Skill = "4"                        'スキルセットID
        ' Rank "A", SyouTask 1 and Point1 1 are the same on every subquestion in this file. A
        ' two-subquestion task therefore totals 2 points and j=6 totals 3; changing one entry's
        ' Point1 changes only that task's total.
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　「主な演奏曲目」の下の箇条書きの2、3番目の項目をそれぞれレベル2に変更します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ' j=0 ends without any BeforeQuestion or AfterQuestion values. The same holds for j=4, 5,
        ' 8, 11 and 16, whose subquestions carry only text, skill, rank and points.
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        ' The increment comes before the first assignment of each block. Without it, the block
        ' would overwrite the previous task's slot instead of filling the next column; here j
        ' becomes 1.
        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-02.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　図（女性の写真）の「水平方向」の位置を変更して、「左余白」を基準に「相対位置」が「60%」になるようにします。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "4"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　文書を、現在のファイル名のままで［ドキュメント］フォルダーに「PDF」ドキュメントとして保存します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "1"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点
        ' BeforeQuestion and AfterQuestion are plain integer codes, and the string parameters that
        ' accompany them vary from code to code. Here BeforePara1 for code 129 is a sentence of
        ' prose rather than a file path.
        ShikenInfo(i,j).QuestionInfo(1).BeforeQuestion = 129
        ShikenInfo(i,j).QuestionInfo(1).BeforePara1 = "この問題の設問2を解答するには、PDF形式の保存に対応したアドインプログラムが必要です。"
        ' Wherever a subquestion in this routine sets both codes, the AfterQuestion value differs
        ' from the BeforeQuestion value; here they are 129 and 116. The two are therefore separate
        ' codes, not one code repeated for both steps.
        ShikenInfo(i,j).QuestionInfo(1).AfterQuestion = 116                               '設定後のデータ解答(行番号:数字)
        ' The code adds the "\" separator itself after GetFolderPath(CSIDL_MYDOCUMENTS), so the
        ' folder path is expected to come back without a trailing backslash. For a Documents
        ' folder D, the result is D\w02-02.*, which fixes the name but leaves the extension open
        ' in wildcard form.
        ShikenInfo(i,j).QuestionInfo(1).AfterPara1 = GetFolderPath(CSIDL_MYDOCUMENTS) + "\w02-02.*"  '設定後の解答データ(パラ1)

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-03.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　表題「おいしくエコ・クッキング」に続く２行の文字の間隔を「広く」に設定します（注：指示された設定を除いて、既定の設定をそのまま使用します）。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　箇条書きリストに、［ピクチャ］フォルダーにある画像「コーヒーカップ.jpg」を使用して、新しい行頭文字を定義します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点
        ' This block and j=6 share the code pair 101 and 107 with the same layout. BeforePara1 and
        ' BeforePara2 name one file in two places, and AfterPara1 repeats the second location.
        ShikenInfo(i,j).QuestionInfo(1).BeforeQuestion = 101
        ' SourceDir is joined to the file name with no separator, unlike the GetFolderPath
        ' results, which get an explicit "\". So SourceDir must already end in a separator for the
        ' result to be a valid path.
        ShikenInfo(i,j).QuestionInfo(1).BeforePara1 = SourceDir + "コーヒーカップ.jpg"
        ' CSIDL_MYPICTURES selects the user's Pictures folder, so this path changes per user and
        ' per machine. It is computed once here, at the moment the routine runs.
        ShikenInfo(i,j).QuestionInfo(1).BeforePara2 = GetFolderPath(CSIDL_MYPICTURES) + "\コーヒーカップ.jpg"
        ShikenInfo(i,j).QuestionInfo(1).AfterQuestion = 107                               '設定後のデータ解答(行番号:数字)
        ' AfterPara1 reads BeforePara2 back from the same entry, so this assignment must stay
        ' after the one that sets BeforePara2. If it came first, it would copy whatever
        ' BeforePara2 held before this routine, not the Pictures path just built.
        ShikenInfo(i,j).QuestionInfo(1).AfterPara1 = ShikenInfo(i,j).QuestionInfo(1).BeforePara2  '設定後の解答データ(パラ1)

        ' j=3 is the only task with SetsumonCount 1. Only QuestionInfo(0) is written for it, and
        ' the other QuestionInfo entries of this slot keep their earlier contents.
        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-04.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 1
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　自動回復用ファイルの場所を［ドキュメント］フォルダーにある「MOS2010作業用」フォルダーに変更します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "1"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ' Codes 117 and 138 appear only in this block.
        ShikenInfo(i,j).QuestionInfo(0).BeforeQuestion = 117
        ShikenInfo(i,j).QuestionInfo(0).BeforePara1 = GetFolderPath(CSIDL_MYDOCUMENTS) + "\MOS2010作業用"
        ShikenInfo(i,j).QuestionInfo(0).AfterQuestion = 138                               '設定後のデータ解答(行番号:数字)
        ' BeforePara1 and AfterPara1 hold the same Documents subfolder path, built by two separate
        ' GetFolderPath calls rather than copied as in j=2. Both calls use the same folder ID, so
        ' the two strings match unless the folder location changes between the calls.
        ShikenInfo(i,j).QuestionInfo(0).AfterPara1 = GetFolderPath(CSIDL_MYDOCUMENTS) + "\MOS2010作業用"                       '設定後の解答データ(パラ1)

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-05.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　1ページの末尾にある文字列「ここに座礼の表が入る」と置き換えるように、列の幅を「50」mmに固定した「2列」「4行」の空の表を挿入します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　「検索と置換」機能を利用して、斜体の文字列「日本茶」をすべて「お茶」に同時に置換します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        ' j=5 sets Skill "6" on one subquestion and "3" on the other. Skill therefore belongs to
        ' each subquestion, and the task-level fields carry no skill at all.
        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-06.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　文書末尾にある文字列「Webページはここをクリック」に「www.milk-pan-xxx.com」へのハイパーリンクを作成します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "6"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　文書全体に線の太さが1.5ptのページ罫線「囲む」を追加します。ページ罫線のオプションを設定し、「本文」を基準として罫線が引かれるようにします。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "3"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        ' j=6 is the only task with three subquestions and the only block that writes
        ' QuestionInfo(2). SetsumonCount is 3 and the task totals 3 points.
        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-07.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の3つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 3
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　ウィザードを使用して、現在の文書を基に差し込み印刷の電子メールメッセージを作成します。宛先リストには、［ドキュメント］フォルダーにあるAccessデータベース「登録顧客」を使用します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "7"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ' This repeats the 101/107 layout used at j=2, but the file is a database placed under
        ' Documents rather than an image under Pictures. As there, BeforePara1 is under SourceDir
        ' and BeforePara2 under the user folder.
        ShikenInfo(i,j).QuestionInfo(0).BeforeQuestion = 101
        ShikenInfo(i,j).QuestionInfo(0).BeforePara1 = SourceDir + "登録顧客.accdb"
        ShikenInfo(i,j).QuestionInfo(0).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) + "\登録顧客.accdb"
        ShikenInfo(i,j).QuestionInfo(0).AfterQuestion = 107                               '設定後のデータ解答(行番号:数字)
        ' As at j=2, AfterPara1 copies BeforePara2 from the same entry, so it depends on the
        ' BeforePara2 assignment running first.
        ShikenInfo(i,j).QuestionInfo(0).AfterPara1 = ShikenInfo(i,j).QuestionInfo(0).BeforePara2  '設定後の解答データ(パラ1)
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　「メールアドレス」フィールドを追加して、文書の送信者「モリミリア株式会社」の下にある文字列「お客様の電子メールアドレス」と置き換えます。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "7"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(2).Question = "３．　データが差し込まれた状態を表示します。メールアドレスが「commerce@mori-emailxxx.ne.jp」の宛先を差し込み印刷から除外します（注：レターを印刷したり、個別に編集しないでください。作業ウィンドウは開いたままにします）。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(2).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(2).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(2).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(2).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ' All three subquestions of j=6 use Skill "7". Only QuestionInfo(0) carries Before/After
        ' codes, so the setup and check values of this task are attached to its first subquestion
        ' alone.
        ShikenInfo(i,j).QuestionInfo(2).Skill = "7"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(2).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(2).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(2).Point1 = 1                                   '配点

        j += 1
        ' j=7 names NOFILE.docx instead of w02-08.docx, the only break in the pattern where the
        ' file number is j+1.
        ShikenInfo(i,j).QuestionFile = "NOFILE.docx"              '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"   '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　「ニュースレター（オータム）」のテンプレートを利用して新しい文書を作成し、タイトルに「モリミリア・ニュース」と入力します。この文書を「ニュースレター」という名前で［ドキュメント］フォルダーに保存します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "1"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ' AfterQuestion 111 is set with no BeforeQuestion and no AfterPara values. j=17 uses the
        ' same code on its first subquestion in the same bare form.
        ShikenInfo(i,j).QuestionInfo(0).AfterQuestion = 111                               '設定後のデータ解答(行番号:数字)
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　文書全体のフッターを下から「15mm」の位置に変更します（注：文書の余白は変更せずに、既定の設定を使用します）。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "3"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        ' j=8 sets only text, skills "2" and "3", ranks and points. Its two subquestions total 2
        ' points, with no codes or parameters.
        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-09.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　1ページ目の「ビジネスマナー基礎編」に、文字の効果「塗りつぶし（グラデーション）-青、アクセント1」と二重下線の書式を設定します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　「エキストラ（奇数ページ）」という組み込みのヘッダーを追加して、奇数ページのみヘッダーが表示されるようにします。文書のタイトルとして「ビジネスマナー」を入力します（注：操作後にヘッダーを閉じます）。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "3"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-10.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　オートコレクトのオプションを設定して、インターネットとネットワークのアドレスがハイパーリンクに自動的に変更されないようにします（注：指示された設定を除いて、既定の設定をそのまま使用します）。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "5"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ' j=9 sets codes on both subquestions with no string parameters at all: 153 and 139 on the
        ' first, 131 and 150 on the second.
        ShikenInfo(i,j).QuestionInfo(0).BeforeQuestion = 153
        ShikenInfo(i,j).QuestionInfo(0).AfterQuestion = 139                               '設定後のデータ解答(行番号:数字)
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　見出し「ネットでも使える」の文字列に「検討」というコメントを追加します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "5"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点
        ' The pair 131 and 150 on QuestionInfo(1) is repeated unchanged in j=10, again on index 1
        ' and again without parameters.
        ShikenInfo(i,j).QuestionInfo(1).BeforeQuestion = 131
        ShikenInfo(i,j).QuestionInfo(1).AfterQuestion = 150                               '設定後のデータ解答(行番号:数字)

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-11.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　テーマのフォントを「クラリティ」に変更します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "3"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　「SH（佐々木ひなこ）」のコメントのみを文書に表示します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "5"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点
        ' This is the same 131/150 pair as j=9's second subquestion. Any change to one block's
        ' pair leaves the two tasks using different codes.
        ShikenInfo(i,j).QuestionInfo(1).BeforeQuestion = 131
        ShikenInfo(i,j).QuestionInfo(1).AfterQuestion = 150                               '設定後のデータ解答(行番号:数字)

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-12.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　新しい目次を挿入して、1ページ目にある文字列「ここに目次が入る」と置き換えます。目次には「クラシック」の書式を適用して、「見出し1」と「見出し3」レベルのみが「目次レベル1」と「目次レベル2」としてハイフンのタブリーダー付きで表示されるようにします。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "6"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　文書に「校閲専用」というユーザー設定の透かしを、フォントを「MSPゴシック」、サイズを「120」で挿入します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "3"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-13.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　単語「Morimiria」がいかなる修正も自動でされないように、オートコレクトの例外処理を設定します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "5"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ' Codes 157 and 160 appear only here. BeforePara1 and AfterPara1 hold the identical
        ' literal word, so the before and after steps carry the same parameter.
        ShikenInfo(i,j).QuestionInfo(0).BeforeQuestion = 157
        ShikenInfo(i,j).QuestionInfo(0).BeforePara1 = "morimiria"
        ShikenInfo(i,j).QuestionInfo(0).AfterQuestion = 160                               '設定後のデータ解答(行番号:数字)
        ShikenInfo(i,j).QuestionInfo(0).AfterPara1 = "morimiria"  '設定後の解答データ(パラ1)
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　文末の段落の行間に「固定値」の「36pt」を設定します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        ' j=13 has no BeforeQuestion on either subquestion. Only the second subquestion gets an
        ' AfterQuestion with parameters.
        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-14.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　文書の先頭にある図の文字列の折り返し方法を「行内」に変更します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "4"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　現在のファイルからブログの投稿を作成します。ファイルを「コーラス」という名前で［ドキュメント］フォルダーに保存して、ファイルを未発行の状態で開いたままにします。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "1"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).AfterQuestion = 114                               '設定後のデータ解答(行番号:数字)
        ' AfterPara1 is the one-character string "1", not a number. Code 114 is used with this
        ' string plus a Documents path at j=13 and again at j=18.
        ShikenInfo(i,j).QuestionInfo(1).AfterPara1 = "1"  '設定後の解答データ(パラ1)
        ' Like the j=1 path, this ends in .* rather than a fixed extension, so only the name part
        ' under Documents is pinned down.
        ShikenInfo(i,j).QuestionInfo(1).AfterPara2 = GetFolderPath(CSIDL_MYDOCUMENTS) + "\コーラス.*"  '設定後の解答データ(パラ2)

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-15.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　見出し「おじぎの仕方」の後ろの段落に、「1字」の字下げを設定します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　ユーザーはコメントのみ追加でき、それ以外の方法ではファイルを編集できないように、ファイルを保護します。ただし、パスワードの設定は行いません（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "1"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点
        ' Code 100 with the text "Restrict Formatting And Editing" appears here as an after step.
        ' At j=15 the same code and identical text appear as a before step on QuestionInfo(0).
        ' Editing the text in only one of the two places makes them differ.
        ShikenInfo(i,j).QuestionInfo(1).AfterQuestion = 100                               '設定後のデータ解答(行番号:数字)
        ShikenInfo(i,j).QuestionInfo(1).AfterPara1 = "Restrict Formatting And Editing"                      '設定後の解答データ(パラ1)

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-16.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　見出し「足に合った靴で」の文字列を涙型の図形の中にコピーします。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "4"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ' In this block code 100 is a BeforeQuestion with no AfterQuestion on the same
        ' subquestion. At j=14 it is the reverse: an AfterQuestion with no BeforeQuestion.
        ShikenInfo(i,j).QuestionInfo(0).BeforeQuestion = 100
        ShikenInfo(i,j).QuestionInfo(0).BeforePara1 = "Restrict Formatting And Editing"
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　文末にある文字列「文献目録」と置き換えるように、組み込みの文献目録を挿入します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "3"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        ' j=16 carries only text and Skill values "6" and "2". Neither subquestion sets any code
        ' or parameter.
        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-17.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　2ページ目の写真にハイパーリンクを設定して、見出し「代表的なハーブティー」にリンクするようにします。"     '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "6"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　見出し「番茶」に続く段落が、段落の途中で改ページされないようにします。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-18.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　「レポート（スパイス）」のテンプレートを利用して新しい文書を作成し、タイトルに「参考資料」と入力します。この文書を「レポート」という名前で［ドキュメント］フォルダーに保存します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "1"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ' This mirrors j=7: a template-based first subquestion with AfterQuestion 111 and no
        ' parameters. Unlike j=7, this task names a numbered file, w02-18.docx.
        ShikenInfo(i,j).QuestionInfo(0).AfterQuestion = 111                               '設定後のデータ解答(行番号:数字)
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　2ページ目の「見出し1」の前で文書を分割します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "1"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-19.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　最初の表「表1 立礼の種類」を文字列に変換して、列が「；」（全角のセミコロン）で区切られるようにします。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "2"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　各文書が左右に並んで表示されるように文書を表示します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーとなる任意のキーワード(1項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーとなる任意のキーワード(2項目)（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(1).Skill = "1"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点
        ' Code 102 appears only here. Its two parameters name a second document, w02-19-2.docx,
        ' once under SourceDir and once under Documents, in the same source-then-user-folder order
        ' as the 101 blocks.
        ShikenInfo(i,j).QuestionInfo(1).BeforeQuestion = 102
        ShikenInfo(i,j).QuestionInfo(1).BeforePara1 = SourceDir + "w02-19-2.docx"
        ShikenInfo(i,j).QuestionInfo(1).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) + "\w02-19-2.docx"
        ShikenInfo(i,j).QuestionInfo(1).AfterQuestion = 114                               '設定後のデータ解答(行番号:数字)
        ShikenInfo(i,j).QuestionInfo(1).AfterPara1 = "1"  '設定後の解答データ(パラ1)
        ' AfterPara2 copies BeforePara2, so it must stay below that assignment. Unlike j=13, the
        ' path checked with code 114 here ends in the exact .docx extension rather than .*.
        ShikenInfo(i,j).QuestionInfo(1).AfterPara2 = ShikenInfo(i,j).QuestionInfo(1).BeforePara2  '設定後の解答データ(パラ2)

        ' j reaches 19 here, so row 1 ends up with 20 filled columns. Another task would need a
        ' further j += 1 block after this one.
        j += 1
        ShikenInfo(i,j).QuestionFile = "w02-20.docx"                  '出題ファイル名
        ShikenInfo(i,j).Question = "次の2つの操作を実行してください。"       '出題問題（エクセル）
        ShikenInfo(i,j).SetsumonCount = 2
        ShikenInfo(i,j).QuestionInfo(0).Question = "１．　「文脈に応じたスペルチェックを行う」を無効にします。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(0).Keyword1 = Nothing                            'キーワード(1項目)
        ShikenInfo(i,j).QuestionInfo(0).Keyword2 = Nothing                            'キーワード(2項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(0).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ShikenInfo(i,j).QuestionInfo(0).Skill = "5"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(0).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(0).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(0).Point1 = 1                                   '配点
        ' Codes 155 and 141 are used only here, with no parameters, in the same bare form as j=9's
        ' first subquestion.
        ShikenInfo(i,j).QuestionInfo(0).BeforeQuestion = 155
        ShikenInfo(i,j).QuestionInfo(0).AfterQuestion = 141                               '設定後のデータ解答(行番号:数字)
        ShikenInfo(i,j).QuestionInfo(1).Question = "２．　文末のテキストボックス全体に「アクア、アクセント5、白+基本色80％」の塗りつぶしの色を設定します。"    '出題問題（エクセル）
        ShikenInfo(i,j).QuestionInfo(1).Keyword1 = Nothing                            'キーワード(1項目)
        ShikenInfo(i,j).QuestionInfo(1).Keyword2 = Nothing                            'キーワード(2項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID1 = Nothing                          'キーとなる文脈ID(1項目)
        ShikenInfo(i,j).QuestionInfo(1).ContextID2 = Nothing                          'キーとなる文脈ID(2項目)
        ' j=19's second subquestion has Skill "4" and no codes. It is the final assignment, and
        ' nothing after it resets i or j.
        ShikenInfo(i,j).QuestionInfo(1).Skill = "4"                        'スキルセットID
        ShikenInfo(i,j).QuestionInfo(1).Rank = "A"                                   '難易度
        ShikenInfo(i,j).QuestionInfo(1).SyouTask = 1                                 '小タスク数
        ShikenInfo(i,j).QuestionInfo(1).Point1 = 1                                   '配点

    End Sub

End Module
