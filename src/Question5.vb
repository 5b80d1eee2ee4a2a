''' <summary>
''' Fills row 4 of the ShikenInfo table, which is indexed by question number and sub-number, with
''' twenty exam entries at sub-numbers 0 through 19. Each entry gives a practice file name, a prompt
''' and one to three step records in QuestionInfo. The only state kept is in the two Short counters:
''' nQuestionNo stays 4, and nQuestionSubNo is raised before every block after the first, so entries
''' land in the order they are written. Every step gets its text, Skill, Rank, SyouTask and Point1.
''' Some steps also carry BeforeQuestion/AfterQuestion codes with string parameters, mostly paths
''' built from SourceDir or GetFolderPath. Those paths are built when this runs, so SourceDir must
''' already hold its value before SetQuestion5 is called.
''' </summary>
Module Question5

    ''' <summary>
    ''' Fields that a step does not mention, such as BeforeQuestion on most steps, keep whatever
    ''' value the slot already holds. Running this again rewrites the same values, except paths,
    ''' which take the current SourceDir and folder locations.
    ''' </summary>
    Public Sub SetQuestion5()
        Dim nQuestionNo As Short
        Dim nQuestionSubNo As Short

        ' This value is fixed for the whole procedure, so every block below writes into row 4 and
        ' only nQuestionSubNo changes.
        nQuestionNo = 4
        ' Starting at 0 lets the first block fill slot 0 without an increment. Each later block
        ' adds 1 first, which gives slots 1 through 19.
        nQuestionSubNo = 0
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            ' The step text asks for a new document built from a template, and this entry names
            ' NOFILE.docx in place of a w05 practice file. Every later block names w05-NN.docx,
            ' where NN is its slot plus one; for example, slot 1 uses w05-02.docx.
            .QuestionFile = "NOFILE.docx"
            ' The prompt states the step count in Japanese: 2つ here, 3つ for slot 9, and no count
            ' for the single-step slot 6. It has to be edited together with SetsumonCount.
            .Question = "次の2つの操作を実行してください。"
            ' Each block sets SetsumonCount to exactly the number of QuestionInfo indexes it
            ' fills, counting from 0; here those are indexes 0 and 1.
            .SetsumonCount = 2
            ' Step texts start with a full-width numeral equal to the QuestionInfo index plus one,
            ' followed by a full-width space.
            .QuestionInfo(0).Question = "１．　「ニュースレター（フォーマル）」のテンプレートを利用して新しい文書を作成し、タイトルに「社内ニュース4月号」と入力します。この文書を「社内報」という名前で［ドキュメント］フォルダーに保存します。"
            ' Every step in this module assigns Nothing to Keyword1, Keyword2, ContextID1 and
            ' ContextID2, which clears whatever the slot held before.
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            ' Skill holds a digit as a string, from "1" to "7" across this module. On every step
            ' here, Rank is "A", SyouTask is 1 and Point1 is 1.
            .QuestionInfo(0).Skill = "1"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            ' AfterQuestion 114 appears on four steps (slots 0, 1, 14 and 17), each with
            ' AfterPara1 "1" and a .docx path in the documents folder as AfterPara2. In slots 0,
            ' 14 and 17 that file name is the one the step text asks the user to save under, here
            ' 社内報, so the two must be changed together.
            .QuestionInfo(0).AfterQuestion = 114
            .QuestionInfo(0).AfterPara1 = "1"
            .QuestionInfo(0).AfterPara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\社内報.docx"
            ' Step 2 carries no Before/After codes, so only its text and scoring fields are set.
            .QuestionInfo(1).Question = "２．　テーマの色を「メトロ」に変更します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "3"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        ' The increment comes before the With, so this block fills slot 1. Moving, inserting or
        ' deleting a block shifts every later slot, and each QuestionFile number would then no
        ' longer equal its slot plus one.
        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            ' This is the entry's own practice file. Step 2 names a second file, w05-02-2.docx,
            ' through its Before parameters.
            .QuestionFile = "w05-02.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　見出し「会席コースのお献立　お祝い・ご法事・食事会等に」の文字の間隔を「狭く」、見出し「お子様膳」の文字の間隔を「広く」に設定します（注：指示された設定を除いて、既定の設定をそのまま使用します）。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "2"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　各文書が左右に並んで表示されるように文書を表示します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "2"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1

            ' Step 2, which arranges documents side by side, is the only step here with codes. It
            ' uses BeforeQuestion 102, which appears nowhere else in this module, with two paths
            ' to w05-02-2.docx.
            .QuestionInfo(1).BeforeQuestion = 102
            ' SourceDir is joined with no separator, so it has to end in one for this to name a
            ' file inside it. BeforePara2 keeps the same file name under the documents folder.
            .QuestionInfo(1).BeforePara1 = SourceDir & "w05-02-2.docx"
            .QuestionInfo(1).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\w05-02-2.docx"
            .QuestionInfo(1).AfterQuestion = 114
            .QuestionInfo(1).AfterPara1 = "1"
            ' This copies the path just stored in BeforePara2, so the two stay identical. The line
            ' must stay after the BeforePara2 assignment, or it would read the value the slot held
            ' earlier.
            .QuestionInfo(1).AfterPara2 = .QuestionInfo(1).BeforePara2
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            ' This is a plain two-step entry: neither step sets any Before or After field.
            .QuestionFile = "w05-03.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　図の「水平方向」の位置を変更して、「内部の余白」を基準に「相対位置」が「80%」になるようにします。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "4"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　文末にある文字列「ここに表が入る」と置き換えるように、ウィンドウのサイズに合わせた「3列」「6行」の空の表を挿入します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "2"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            ' As in slot 2, no step sets Before/After fields, so the entry depends only on its
            ' practice file and step records.
            .QuestionFile = "w05-04.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　料理のクリップアートを「110度」回転させます。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "4"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　文末のテキストボックス全体に「赤、アクセント2、白+基本色80％」の塗りつぶしの色を設定します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "4"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-05.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　「■」の箇条書きリストに、［ピクチャ］フォルダーにある画像「ト音記号.jpg」を使用して、新しい行頭文字を定義します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "2"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            ' BeforeQuestion 101 with AfterQuestion 107 is the pair used again in slot 9 for the
            ' .accdb list. In both places, BeforePara1 is a SourceDir path and AfterPara1 repeats
            ' BeforePara2.
            .QuestionInfo(0).BeforeQuestion = 101
            ' The file name must match ト音記号.jpg as written in the step text. It is copied from
            ' SourceDir into the GetFolderPath(CSIDL_MYPICTURES) folder under the same name.
            .QuestionInfo(0).BeforePara1 = SourceDir & "ト音記号.jpg"
            ' Unlike the GetFolderPath(CSIDL_MYDOCUMENTS) paths elsewhere in this exam, this destination uses
            ' GetFolderPath(CSIDL_MYPICTURES). The backslash is added here as in the other paths.
            .QuestionInfo(0).BeforePara2 = GetFolderPath(CSIDL_MYPICTURES) & "\ト音記号.jpg"
            .QuestionInfo(0).AfterQuestion = 107
            ' This reads the BeforePara2 assigned just above, so AfterPara1 holds the same
            ' GetFolderPath(CSIDL_MYPICTURES) path. It must follow that assignment.
            .QuestionInfo(0).AfterPara1 = .QuestionInfo(0).BeforePara2
            .QuestionInfo(1).Question = "２．　文末にあるテキストボックス内の文字列「ここをクリック」に「www.piano-xxx.com」へのハイパーリンクを作成します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "6"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-06.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　新しい目次を挿入して、1ページ目にある文字列「ここに目次が入る」と置き換えます。目次には「フォーマル」の書式を適用して、「見出し1」と「見出し2」レベルのみがタブリーダーなしで表示されるようにします。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "6"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　見出し「インターネットの特徴」の文字列に「削除」というコメントを追加します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "5"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
            ' BeforeQuestion 131 with AfterQuestion 150, both without parameters, appears on two
            ' steps: this one and step 2 of slot 8. The text of each of those steps involves
            ' comments.
            .QuestionInfo(1).BeforeQuestion = 131
            .QuestionInfo(1).AfterQuestion = 150
        End With


        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-07.docx"
            ' This is the only single-step entry: the prompt omits a count, and only
            ' QuestionInfo(0) is filled.
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "１．　文末にある文字列「文献目録」と置き換えるように、組み込みの文献目録を挿入します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "3"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-08.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　写真にハイパーリンクを設定して、ブックマーク「活動日と活動内容」にリンクするようにします。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "6"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　文書全体のヘッダーの位置を上から「10mm」の位置に変更します（注：文書の余白は変更せずに、既定の設定を使用します）。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "3"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-09.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　「AK（朝比奈香織）」のコメントのみを文書に表示します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "5"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　ユーザーはコメントのみ追加でき、それ以外の方法ではファイルを編集できないように、ファイルを保護します。ただし、パスワードの設定は行いません（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "1"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
            ' This is the same parameterless 131/150 pair as on step 2 of slot 5.
            .QuestionInfo(1).BeforeQuestion = 131
            .QuestionInfo(1).AfterQuestion = 150
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-10.docx"
            ' This is the only three-step entry, so QuestionInfo must allow index 2. SetsumonCount
            ' 3 and the 3つ in the prompt match it.
            .Question = "次の3つの操作を実行してください。"
            .SetsumonCount = 3
            .QuestionInfo(0).Question = "１．　ウィザードを使用して、現在の文書を基に差し込み印刷の電子メールメッセージを作成します。宛先リストには、［ドキュメント］フォルダーにあるAccessファイル「合唱団名簿」を使用します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "7"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(0).BeforeQuestion = 101
            ' The .accdb list is given as a path pair: BeforePara1 under SourceDir and BeforePara2
            ' in the documents folder, which is where the step text tells the user to find 合唱団名簿.
            .QuestionInfo(0).BeforePara1 = SourceDir & "合唱団名簿.accdb"
            .QuestionInfo(0).BeforePara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\合唱団名簿.accdb"
            .QuestionInfo(0).AfterQuestion = 107
            ' As in slot 4, this reuses BeforePara2, so the After path cannot drift from the
            ' Before path.
            .QuestionInfo(0).AfterPara1 = .QuestionInfo(0).BeforePara2
            .QuestionInfo(1).Question = "２．　「団体名」フィールドを追加して、1行目の文字列「団体名称」と置き換えます。さらに、「代表者」フィールドを追加して、2行目の文字列「氏名」と置き換えます。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "7"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
            ' BeforeQuestion 100 is used only here. Unlike the path parameters elsewhere, its
            ' BeforePara1 is an English phrase, stored exactly as written, including its
            ' capitalisation.
            .QuestionInfo(1).BeforeQuestion = 100
            .QuestionInfo(1).BeforePara1 = "Restrict Formatting And Editing"
            .QuestionInfo(2).Question = "３．　データが差し込まれた状態を表示します。「第一小学校コーラス部　渡村　晶子」の宛先を差し込み印刷から除外します（注：レターを印刷したり、個別に編集しないでください。作業ウィンドウは開いたままにします）。"
            .QuestionInfo(2).Keyword1 = Nothing
            .QuestionInfo(2).Keyword2 = Nothing
            .QuestionInfo(2).ContextID1 = Nothing
            .QuestionInfo(2).ContextID2 = Nothing
            .QuestionInfo(2).Skill = "7"
            .QuestionInfo(2).Rank = "A"
            .QuestionInfo(2).SyouTask = 1
            .QuestionInfo(2).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-11.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　「入力時にスペルチェックを行う」を無効にします。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "5"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            ' BeforeQuestion 154 with AfterQuestion 140 takes no parameters. Slot 15 uses a
            ' similar parameterless pair, 153 and 139.
            .QuestionInfo(0).BeforeQuestion = 154
            .QuestionInfo(0).AfterQuestion = 140
            .QuestionInfo(1).Question = "２．　1行目の「Cooking Circle 『ミルクパン』」の文字列を楕円の図形の中に移動します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "4"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-12.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　文書全体に線の太さが「0.75pt」のページ罫線「影」を追加します。ページ罫線のオプションを設定し、「本文」を基準として罫線が引かれるようにします。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "3"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　単語「Momosato」がいかなる修正も自動でされないように、オートコレクトの例外処理を設定します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "5"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
            ' BeforeQuestion 157 and AfterQuestion 160 both take the same literal. If the word
            ' changes, both parameters must be changed together.
            .QuestionInfo(1).BeforeQuestion = 157
            .QuestionInfo(1).BeforePara1 = "momosato"
            .QuestionInfo(1).AfterQuestion = 160
            .QuestionInfo(1).AfterPara1 = "momosato"

        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-13.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　「検索と置換」機能を利用して、太字の文字列「山道」をすべて「コース」に同時に置換します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "2"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　文末にある箇条書きの5、6番目の項目をそれぞれレベル2に変更します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "2"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-14.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　文書の先頭にある図の文字列の折り返し方法を「行内」に変更します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "4"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　表題「ポイントカード」のすぐ下の段落の行間に「固定値」の「22pt」を設定します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "2"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            ' As in slot 0, step 1 creates a document from a template and carries the 114 codes;
            ' unlike slot 0, QuestionFile still names a practice file, w05-15.docx.
            .QuestionFile = "w05-15.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　「レポート（エッセンシャル）」のテンプレートを利用して新しい文書を作成し、タイトルに「企画書」と入力します。この文書を「変更案」という名前で［ドキュメント］フォルダーに保存します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "1"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            ' This follows the same 114 pattern as slot 0: AfterPara1 "1" and a documents-folder
            ' path whose name, 変更案, is the one the step text asks the user to save under.
            .QuestionInfo(0).AfterQuestion = 114
            .QuestionInfo(0).AfterPara1 = "1"
            .QuestionInfo(0).AfterPara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\変更案.docx"
            .QuestionInfo(1).Question = "２．　文書に「配布禁止」というユーザー設定の透かしを、フォントを「ＭＳ 明朝」、サイズを「96」、色を［自動］で挿入します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "3"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-16.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　オートコレクトのオプションを設定して、インターネットとネットワークのアドレスがハイパーリンクに自動的に変更されないようにします（注：指示された設定を除いて、既定の設定をそのまま使用します）。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "5"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            ' This is the parameterless 153/139 pair, the counterpart of 154/140 in slot 10. No
            ' BeforePara or AfterPara is set.
            .QuestionInfo(0).BeforeQuestion = 153
            .QuestionInfo(0).AfterQuestion = 139
            .QuestionInfo(1).Question = "２．　「おいしくエコ・クッキング」のすぐ下の2つの段落に、「3字」の字下げを設定します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "2"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-17.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　「パズル（奇数ページ）」という組み込みのフッターを追加して、奇数ページのみフッターが表示されるようにします。会社の欄を「情報システム部」に修正します（注：操作後にフッターを閉じます）。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "3"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　見出し「（６）有害情報や悪質メールについて」に続く段落が、段落の途中で改ページされないようにします。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "2"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-18.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　文末の表を文字列に変換して、列が「＊」（全角のアスタリスク）で区切られるようにします。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "2"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　現在のファイルからブログの投稿を作成します。ファイルを「サポーター」という名前で［ドキュメント］フォルダーに保存して、ファイルを未発行の状態で開いたままにします。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "1"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
            ' This is the third use of the 114 pattern for a file named in the step text, here
            ' サポーター, saved with a .docx path in the documents folder.
            .QuestionInfo(1).AfterQuestion = 114
            .QuestionInfo(1).AfterPara1 = "1"
            .QuestionInfo(1).AfterPara2 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\サポーター.docx"
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-19.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　見出し「お子様膳」に、文字の効果「塗りつぶし（グラデーション）-ベージュ、アクセント4、反射」と二重取り消し線の書式を設定します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "2"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            .QuestionInfo(1).Question = "２．　文書を、現在のファイル名のままで［ドキュメント］フォルダーに「PDF」ドキュメントとして保存します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "1"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
            ' BeforeQuestion 129 is used only here. Its BeforePara1 is a full Japanese sentence
            ' rather than a path, stating that step 2 needs an add-in that can save PDF.
            .QuestionInfo(1).BeforeQuestion = 129
            .QuestionInfo(1).BeforePara1 = "この問題の設問2を解答するには、PDF形式の保存に対応したアドインプログラムが必要です。"
            .QuestionInfo(1).AfterQuestion = 116
            ' The name is built from two literals and ends in *, which leaves the extension open.
            ' The base name w05-19 matches this block's QuestionFile, since the step keeps the
            ' current file name, so renaming the practice file means changing both places.
            .QuestionInfo(1).AfterPara1 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\" & "w05-19.*"
        End With

        nQuestionSubNo = nQuestionSubNo + 1
        With ShikenInfo(nQuestionNo, nQuestionSubNo)
            .QuestionFile = "w05-20.docx"
            .Question = "次の2つの操作を実行してください。"
            .SetsumonCount = 2
            .QuestionInfo(0).Question = "１．　自動回復用ファイルの場所を［ドキュメント］フォルダーにある「MOS2010履歴」フォルダーに変更します。"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = Nothing
            .QuestionInfo(0).ContextID2 = Nothing
            .QuestionInfo(0).Skill = "1"
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
            ' BeforePara1 and AfterPara1 name the same folder, but each is built by its own
            ' GetFolderPath call rather than by copying, so any edit to one path has to be
            ' repeated in the other. Codes 117 and 138 appear nowhere else here.
            .QuestionInfo(0).BeforeQuestion = 117
            .QuestionInfo(0).BeforePara1 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\MOS2010履歴"
            .QuestionInfo(0).AfterQuestion = 138
            .QuestionInfo(0).AfterPara1 = GetFolderPath(CSIDL_MYDOCUMENTS) & "\MOS2010履歴"
            ' Step 2 has no codes, and this entry is the last in the row, at slot 19.
            .QuestionInfo(1).Question = "２．　見出し「ポイントを使う」の前で文書を分割します。"
            .QuestionInfo(1).Keyword1 = Nothing
            .QuestionInfo(1).Keyword2 = Nothing
            .QuestionInfo(1).ContextID1 = Nothing
            .QuestionInfo(1).ContextID2 = Nothing
            .QuestionInfo(1).Skill = "1"
            .QuestionInfo(1).Rank = "A"
            .QuestionInfo(1).SyouTask = 1
            .QuestionInfo(1).Point1 = 1
        End With

    End Sub
End Module
