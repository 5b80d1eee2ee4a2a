Option Strict Off
Option Explicit On

''' <summary>
''' Holds only the loader for one question set. It reads nothing and keeps no state of its own;
''' every value it sets goes into ShikenInfo.
''' </summary>
Module QuestionX

    ''' <summary>
    ''' Fills twenty entries, ShikenInfo(9998, 0) through ShikenInfo(9998, 19), all with the same
    ''' shape: a practice document name, a prompt, a sub-task count of 2 and two sub-task records.
    ''' No array is allocated here. ShikenInfo must already reach second index 19, and each entry's
    ''' QuestionInfo must already hold elements 0 and 1. Otherwise the first out-of-range write
    ''' throws, leaving the earlier entries filled and the rest untouched. Every value is a
    ''' constant, so calling this again rewrites the same slots with the same data.
    ''' </summary>
    Public Sub SetQuestionX()

        ' Int16 covers both indices, since 9998 and the top second index of 19 lie well inside its
        ' range of -32768 to 32767.
        Dim Index1 As Int16
        ' Index2 is the only local that changes while the routine runs. Nineteen increments move
        ' it from 0 up to 19, and every write uses its current value as the second index.
        Dim Index2 As Int16

        ' Stays fixed for the whole routine, so every entry below lands under this one first
        ' index.
        Index1 = 9998
        ' Starts at 0 and advances once after each entry, so file w0X-nn sits at second index nn -
        ' 1. For example, w0X-01 is at 0 and w0X-20 is at 19.
        Index2 = 0

        ' The file name's two-digit number tracks Index2 + 1. When adding, removing or reordering
        ' entries, move the name, the increment and the remaining fields together, or a prompt
        ' ends up paired with the wrong document.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-01.docx"
        ' The prompt asks for two operations, which matches SetsumonCount and the two QuestionInfo
        ' records set below. Change all three together.
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ' Number of sub-tasks in this entry. Only QuestionInfo(0) and QuestionInfo(1) are filled
        ' here, so a larger count would refer to records this routine never sets.
        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ' Only the full-width numbering prefix is set. The sub-task wording after it is empty in
        ' all twenty entries.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ' Both keywords are left Nothing rather than an empty string as Skill is, so anything
        ' reading these two fields has to allow for Nothing.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ' Assigning Nothing in Visual Basic gives a field its type's default value. If the keyword
        ' fields are String, that is a null reference: VB's own = "" comparison and Len treat it
        ' as empty, but calling a String member such as Length on it throws.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ' Both context IDs are 0 for every sub-task in this set.
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ' The 0 is written explicitly, so a slot that held a different ID from an earlier load is
        ' reset rather than keeping the old value.
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ' Empty string here, not Nothing, unlike the two keyword fields above.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ' Every sub-task in the set has rank "A", task category 1 and a Point1 of 1, so all forty
        ' sub-tasks score the same.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ' Under Option Strict Off the literal 1 converts implicitly to whatever type the field is
        ' declared with. These lines therefore keep compiling if that type is changed to another
        ' numeric type.
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ' Both sub-tasks have Point1 = 1, so one entry's points add up to 2, and the twenty
        ' entries add up to 40.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ' Second sub-task. It sets the same fields as the first; only the numbering prefix
        ' differs.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ' The second record's Question field has already been written by the time this runs, so
        ' index 1 exists. None of the remaining fields of this record can fail on array bounds.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ' The second record mirrors the first field for field, so a value changed in one record
        ' and not the other makes the two sub-tasks of an entry differ.
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ' This is the last write for the entry at slot 0. After it the whole entry is set, and the
        ' increment below moves to slot 1.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Advances to the next entry only after both sub-tasks are written; moving this line would
        ' split one entry's fields across two slots. The sum is an Integer narrowed back to Int16
        ' implicitly, which Option Strict Off permits. Under Option Strict On it would need an
        ' explicit conversion.
        Index2 = Index2 + 1

        ' From here on each block repeats the first entry's values; only QuestionFile and the slot
        ' differ.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-02.docx"
        ' In English the prompt reads "Please perform the following two operations." The identical
        ' literal is repeated in each block, not shared through a constant.
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ' The count is set before either QuestionInfo record of this entry is written. If a record
        ' write then throws, the entry claims two sub-tasks but holds at most one freshly set
        ' record.
        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ' The prefix is three characters: a full-width digit, a full-width period and an
        ' ideographic space. Any text added later begins right after that space.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ' If this entry's QuestionInfo is Nothing rather than an allocated array, the line above
        ' throws. By then QuestionFile, Question and SetsumonCount of the entry are already set.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ' This prefix has the same three-character form as the first, with the full-width digit 2.
        ' That digit is the only difference between the two records' text.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' After this increment Index2 is 2, the slot for w0X-03.docx.
        Index2 = Index2 + 1

        ' Index2 is 2 here, so this block fills ShikenInfo(9998, 2), the third slot written.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-03.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ' This is the same count of 2 as in every other block. No block writes a different
        ' SetsumonCount.
        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 3, ready for w0X-04.docx.
        Index2 = Index2 + 1

        ' Slot (9998, 3). The file name is stored only as text; this routine neither opens the
        ' document nor checks that it exists.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-04.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ' This write completes the fourth entry, bringing the number of Point1 values set to
        ' eight, all of them 1.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        Index2 = Index2 + 1

        ' Slot (9998, 4). The routine has no loop, so a change to a shared value such as Rank has
        ' to be made in forty places, two per block.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-05.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ' Only indices 0 and 1 of QuestionInfo are written. Any records past index 1, if the array
        ' has them, keep whatever they held before the call.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ' Any field of an entry or of its records that these lines do not name also keeps its
        ' earlier value. A reload only overwrites the fields listed in each block.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        Index2 = Index2 + 1

        ' Slot (9998, 5), the sixth entry.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-06.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        Index2 = Index2 + 1

        ' Slot (9998, 6). Nothing here checks that the twenty file names are distinct; they differ
        ' only because each block's literal number differs.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-07.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 7.
        Index2 = Index2 + 1

        ' Slot (9998, 7). Index1 never changes, so all writes share the first index 9998, and
        ' entries under any other first index are left alone.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-08.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 8.
        Index2 = Index2 + 1

        ' Slot (9998, 8), for w0X-09.docx, the last name with a leading zero in its number.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-09.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 + 1 is computed as an Integer and narrowed back to Int16. With 19 as the highest
        ' value reached, that narrowing never overflows.
        Index2 = Index2 + 1

        ' Slot (9998, 9). Every number is written with two digits, 01 to 20, so sorting the names
        ' as text gives the same order as the slots.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-10.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 10, so the next ten entries fill the second half of the range.
        Index2 = Index2 + 1

        ' Slot (9998, 10). If ShikenInfo's second dimension had an upper bound of 9, this would be
        ' the first write to throw, after ten complete entries.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-11.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 11.
        Index2 = Index2 + 1

        ' Slot (9998, 11). The prompt and sub-task values below match those of every earlier
        ' block.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-12.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 12.
        Index2 = Index2 + 1

        ' Slot (9998, 12), the thirteenth entry.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-13.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 13.
        Index2 = Index2 + 1

        ' Slot (9998, 13). A block copied from here must keep its own increment above it, or it
        ' overwrites this slot.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-14.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 14.
        Index2 = Index2 + 1

        ' Slot (9998, 14), the fifteenth entry, with three blocks' worth of entries behind it in
        ' the last quarter.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-15.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 15.
        Index2 = Index2 + 1

        ' Slot (9998, 15). Because every value is a literal and nothing is read, the result of
        ' each block is fixed by its Index2 alone.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-16.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 16.
        Index2 = Index2 + 1

        ' Slot (9998, 16), the seventeenth entry.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-17.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 17.
        Index2 = Index2 + 1

        ' Slot (9998, 17), the eighteenth entry.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-18.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' Index2 becomes 18.
        Index2 = Index2 + 1

        ' Slot (9998, 18), the next-to-last entry.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-19.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

        ' This is the nineteenth and final increment: Index2 goes from 18 to 19.
        Index2 = Index2 + 1

        ' Last entry, at Index2 = 19. No increment follows, so a twenty-first entry would need one
        ' more increment before it and room for index 20 in ShikenInfo.
        ShikenInfo(Index1, Index2).QuestionFile = "w0X-20.docx"
        ShikenInfo(Index1, Index2).Question = "次の2つの操作を実行してください。"

        ' The last entry keeps the same count of 2, so entry counts are uniform across all twenty
        ' slots.
        ShikenInfo(Index1, Index2).SetsumonCount = 2

        ' First record of slot 19. Like every other first record, it gets the full-width 1 prefix
        ' with nothing after the space.
        ShikenInfo(Index1, Index2).QuestionInfo(0).Question = "１．　"
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(0).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(0).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(0).SyouTask = 1
        ShikenInfo(Index1, Index2).QuestionInfo(0).Point1 = 1

        ' This is the last QuestionInfo(1) record filled. Its index, 1, is the highest
        ' QuestionInfo index the routine touches.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Question = "２．　"
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword1 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).Keyword2 = Nothing
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID1 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).ContextID2 = 0
        ShikenInfo(Index1, Index2).QuestionInfo(1).Skill = ""
        ShikenInfo(Index1, Index2).QuestionInfo(1).Rank = "A"
        ShikenInfo(Index1, Index2).QuestionInfo(1).SyouTask = 1
        ' This is the last write of the routine. When the Sub returns normally, ShikenInfo(9998,
        ' 0) through (9998, 19) hold two sub-task records each, forty in total, each with a Point1
        ' of 1.
        ShikenInfo(Index1, Index2).QuestionInfo(1).Point1 = 1

    End Sub

End Module
