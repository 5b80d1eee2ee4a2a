' The start's own routine, run on one question as the program runs it.
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' A unique folder name per test instance keeps each test's question documents apart, so
    ''' Dispose can delete the whole tree without touching other runs.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "word2010-start-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' This writer captures everything RunQuestion prints, and the tests search its text for file
    ''' names, question text and the ○ or × marks.
    ''' </summary>
    Private ReadOnly output As New StringWriter()

    Public Sub New()
        Directory.CreateDirectory(folder)
        MyApp = New Word.Application()
        ' The trailing separator is needed because file names are appended to SourceDir by plain
        ' concatenation, as in SourceDir & "w01-08.docx".
        SourceDir = folder & Path.DirectorySeparatorChar
        LoadExams()
        Console.SetOut(output)
        ' Two empty lines answer up to two Enter prompts, so RunQuestion never blocks on input;
        ' tests that must act during the wait replace this reader with a WaitingReader.
        Console.SetIn(New StringReader(vbLf & vbLf))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' This points Console.Out back at standard output with AutoFlush on, so nothing more is
        ' written into this instance's StringWriter.
        Console.SetOut(New StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
        Directory.Delete(folder, True)
    End Sub

    ' Exam 1 question 8 on the document the learner leaves: B5 landscape, a 54 pt left margin,
    ' 授業 replaced by レッスン three times.
    Private Sub SaveQuestion8(solved As Boolean)
        ' Each of the three paragraphs holds 授業 once, so a replace-all on the solved path makes
        ' exactly three replacements.
        Dim doc = NewDoc("授業の案内", "授業は毎週あります。", "授業の申し込み")
        If solved Then
            doc.PageSetup.PaperSize = Word.WdPaperSize.wdPaperB5
            doc.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
            ' LeftMargin is in points: 54 pt is 0.75 inch, or 1.905 cm.
            doc.PageSetup.LeftMargin = 54
            doc.Content.Find.Execute(FindText:="授業", ReplaceWith:="レッスン", Replace:=Word.WdReplace.wdReplaceAll)
        End If
        doc.SaveAs(SourceDir & "w01-08.docx")
        ' Closing the document here leaves none open, so the later check that Documents.Count is 0
        ' tests only what RunQuestion itself opens and closes.
        doc.Close()
    End Sub

    <Fact>
    Public Sub Solved_question_prints_passes_and_points()
        SaveQuestion8(True)
        Dim won, possible As Integer
        ' The exam and question indexes are 0-based here, so (0, 7) is exam 1 question 8, unlike
        ' Grade, which takes 1-based numbers; won and possible come back filled in.
        RunQuestion(0, 7, won, possible)
        Dim text = output.ToString()
        Assert.Contains("w01-08.docx", text)
        Assert.Contains(ShikenInfo(0, 7).QuestionInfo(1).Question, text)
        Assert.Contains("設問1 ○", text)
        Assert.Contains("設問2 ○", text)
        ' Two passing sub-questions give 2 points out of a possible 2.
        Assert.Equal(2, won)
        Assert.Equal(2, possible)
        Assert.Equal(0, MyApp.Documents.Count)
    End Sub

    <Fact>
    Public Sub Untouched_question_prints_failures()
        SaveQuestion8(False)
        Dim won, possible As Integer
        RunQuestion(0, 7, won, possible)
        Assert.Contains("設問1 ×", output.ToString())
        Assert.Contains("設問2 ×", output.ToString())
        Assert.Equal(0, won)
        ' The possible points stay at 2 even when nothing passes.
        Assert.Equal(2, possible)
    End Sub

    <Fact>
    Public Sub Document_that_cannot_be_opened_is_reported_and_graded_as_failed()
        ' Plain text under a .docx name cannot be opened, so the run must report the error and
        ' still grade the question as failed.
        File.WriteAllText(SourceDir & "w01-08.docx", "not a document")
        Dim won, possible As Integer
        RunQuestion(0, 7, won, possible)
        Assert.Contains("文書を開けません", output.ToString())
        Assert.Contains("設問1 ×", output.ToString())
        Assert.Equal(0, won)
    End Sub

    ' Does, when the learner is asked to press Enter, what the learner or a check does meanwhile.
    Private Class WaitingReader
        Inherits StringReader
        Private ReadOnly whileWaiting As Action
        Public Sub New(whileWaiting As Action)
            ' With only one line to give, the first ReadLine returns an empty string and any
            ' further ReadLine returns Nothing.
            MyBase.New(vbLf)
            Me.whileWaiting = whileWaiting
        End Sub
        Public Overrides Function ReadLine() As String
            ' The action runs before the line is returned, which is while RunQuestion waits
            ' between its setup and its grading.
            whileWaiting()
            Return MyBase.ReadLine()
        End Function
    End Class

    ' Exam 1 question 20: 101 copies 名簿.xlsx into the Documents folder, 107 removes it after.
    <Fact>
    Public Sub Data_file_is_copied_for_the_question_and_removed_after_grading()
        File.WriteAllText(SourceDir & "名簿.xlsx", "records")
        Dim copy = Path.Combine(GetFolderPath(CSIDL_MYDOCUMENTS), "名簿.xlsx")
        Dim seenWhileWaiting As Boolean
        ' The copy's existence is sampled at the Enter prompt, after the copy is made and before
        ' grading removes it.
        Console.SetIn(New WaitingReader(Sub() seenWhileWaiting = File.Exists(copy)))
        Dim won, possible As Integer
        RunQuestion(0, 19, won, possible)
        Assert.True(seenWhileWaiting)
        Assert.False(File.Exists(copy))
    End Sub

    ' Exam 3 question 2: 156 removes an entry TGP left from before, 159 the learner's after grading.
    <Fact>
    Public Sub AutoCorrect_entry_is_removed_before_the_question_and_after_grading()
        ' NewDoc replaces MyApp, and the document is closed so that RunQuestion starts with none
        ' open.
        NewDoc("第1回", "第2回").SaveAs(SourceDir & "w03-02.docx")
        MyApp.ActiveDocument.Close()
        ' This leftover entry must be gone at the prompt, and the entry re-added during the wait
        ' must be gone after grading.
        MyApp.AutoCorrect.Entries.Add("TGP", "東方グリーンパーク")
        Dim countWhileWaiting = -1
        Console.SetIn(New WaitingReader(Sub()
                                            countWhileWaiting = MyApp.AutoCorrect.Entries.Count
                                            MyApp.AutoCorrect.Entries.Add("TGP", "東方グリーンパーク")
                                        End Sub))
        Dim won, possible As Integer
        RunQuestion(2, 1, won, possible)
        Assert.Contains("設問1 ○", output.ToString())
        Assert.Equal(0, countWhileWaiting)
        Assert.Equal(0, MyApp.AutoCorrect.Entries.Count)
    End Sub

    ' Exam 1 question 16: 100 closes the Navigation pane that an earlier question left open.
    <Fact>
    Public Sub Task_pane_is_closed_before_the_question()
        ' The pane is opened first, and its visibility is then sampled at the prompt.
        MyApp.CommandBars("Navigation").Visible = True
        Dim openWhileWaiting = True
        Console.SetIn(New WaitingReader(Sub() openWhileWaiting = MyApp.CommandBars("Navigation").Visible))
        Dim won, possible As Integer
        RunQuestion(0, 15, won, possible)
        Assert.False(openWhileWaiting)
    End Sub

    ' Exam 1 question 17: the learner's changes, and CheckQ117's Save, go to the working copy.
    <Fact>
    Public Sub Question_document_in_SourceDir_stays_as_given()
        NewDoc("写真の圧縮", "研修日程").SaveAs(SourceDir & "w01-17.docx")
        MyApp.ActiveDocument.Close()
        ' This byte snapshot is compared after the run: the edit made during the wait must not
        ' reach the file in SourceDir.
        Dim given = File.ReadAllBytes(SourceDir & "w01-17.docx")
        Console.SetIn(New WaitingReader(Sub() MyApp.ActiveDocument.Content.InsertAfter("変更")))
        Dim won, possible As Integer
        RunQuestion(0, 16, won, possible)
        Assert.Equal(given, File.ReadAllBytes(SourceDir & "w01-17.docx"))
    End Sub

    ' Exam 4 question 18: 114 with "2" removes the theme file and every チラシ用.* in Documents.
    <Fact>
    Public Sub Clean_up_with_two_paths_removes_both_and_any_extension()
        ' Backslashes in the stored path become the local separator, so the directory and file can
        ' be created on this platform.
        Dim theme = ShikenInfo(3, 17).QuestionInfo(1).AfterPara2.Replace("\"c, Path.DirectorySeparatorChar)
        Directory.CreateDirectory(Path.GetDirectoryName(theme))
        File.WriteAllText(theme, "theme")
        ' Two extensions show that the cleanup matches チラシ用 with any extension.
        Dim saved = {Path.Combine(GetFolderPath(CSIDL_MYDOCUMENTS), "チラシ用.docx"), Path.Combine(GetFolderPath(CSIDL_MYDOCUMENTS), "チラシ用.pdf")}
        For Each f In saved
            File.WriteAllText(f, "saved")
        Next
        Dim won, possible As Integer
        RunQuestion(3, 17, won, possible)
        Assert.False(File.Exists(theme))
        Assert.False(saved.Any(Function(f) File.Exists(f)))
    End Sub
End Class
