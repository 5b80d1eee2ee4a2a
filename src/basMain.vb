''' <summary>
''' The start: WORD2010.exe &lt;exam 1-5|X&gt; [&lt;question 1-20&gt;]. For each question it opens the
''' question's document in Word, shows the tasks, waits for Enter, grades the tasks and totals the
''' points.
''' </summary>
Public Module basMain

    Private Const Usage As String = "usage: WORD2010.exe <exam 1-5|X> [<question 1-20>]"

    Public Sub Main(ByVal args() As String)
        Dim row As Integer
        Dim first As Integer = 1
        Dim last As Integer = 20
        If args.Length < 1 OrElse args.Length > 2 Then
            Console.WriteLine(Usage)
            Environment.ExitCode = 2
            Return
        End If
        If args(0).ToUpperInvariant() = "X" Then
            row = 9998
        ElseIf args(0).Length = 1 AndAlso "12345".Contains(args(0)) Then
            row = CInt(args(0)) - 1
        Else
            Console.WriteLine(Usage)
            Environment.ExitCode = 2
            Return
        End If
        If args.Length = 2 Then
            If Not Integer.TryParse(args(1), first) OrElse first < 1 OrElse first > 20 Then
                Console.WriteLine(Usage)
                Environment.ExitCode = 2
                Return
            End If
            last = first
        End If

        MyApp = CreateObject("Word.Application")
        SourceDir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data") & Path.DirectorySeparatorChar
        LoadExams()

        Dim won As Integer
        Dim possible As Integer
        For question = first To last
            RunQuestion(row, question - 1, won, possible)
        Next
        Console.WriteLine()
        Console.WriteLine("得点: " & won & " / " & possible)
    End Sub

    ''' <summary>Fills ShikenInfo with every exam; MyApp and SourceDir must be set first.</summary>
    Public Sub LoadExams()
        InitShikenInfo()
        SetQuestion1()
        SetQuestion2()
        SetQuestion3()
        SetQuestion4()
        SetQuestion5()
        SetQuestionX()
    End Sub

    ''' <summary>
    ''' Runs one question of ShikenInfo row <paramref name="row"/> (0-based index): opens a copy of
    ''' its document, runs the tasks' before steps, shows the tasks, waits for Enter, grades, adds each
    ''' passed task's points to <paramref name="won"/> and every task's to
    ''' <paramref name="possible"/>, closes the documents and runs the after steps.
    ''' </summary>
    Public Sub RunQuestion(ByVal row As Integer, ByVal index As Integer, ByRef won As Integer, ByRef possible As Integer)
        Dim info As ShikenInfoType = ShikenInfo(row, index)
        Console.WriteLine()
        Console.WriteLine("問題 " & (index + 1) & "  " & info.QuestionFile)

        Select Case info.QuestionFile
            Case "NOFILE.docx"
                ' The learner starts from a template: no document is opened.
            Case "NEW"
                MyApp.Documents.Add()
            Case Else
                ' The learner works on a copy in the program's working folder, so that a save
                ' leaves the question document in SourceDir as given.
                Try
                    Dim workFolder = Path.Combine(Path.GetTempPath(), "WORD2010")
                    Directory.CreateDirectory(workFolder)
                    Dim copy = Path.Combine(workFolder, info.QuestionFile)
                    File.Copy(SourceDir & info.QuestionFile, copy, True)
                    MyApp.Documents.Open(copy)
                Catch ex As Exception
                    Console.WriteLine("文書を開けません: " & SourceDir & info.QuestionFile)
                End Try
        End Select
        For k = 0 To info.SetsumonCount - 1
            RunBeforeStep(info.QuestionInfo(k))
        Next

        Console.WriteLine(info.Question)
        For k = 0 To info.SetsumonCount - 1
            Console.WriteLine(info.QuestionInfo(k).Question)
        Next
        Console.WriteLine("Word で操作を終えたら Enter キーを押してください。")
        Console.ReadLine()

        If row <= 4 Then
            Q1 = False
            Q2 = False
            Q3 = False
            ' With no document open there is nothing to grade: every task fails.
            If MyApp.Documents.Count > 0 Then
                Select Case row
                    Case 0 : CheckQ1(index)
                    Case 1 : CheckQ2(index)
                    Case 2 : CheckQ3(index)
                    Case 3 : CheckQ4(index)
                    Case 4 : CheckQ5(index)
                End Select
            End If
            Dim results() As Boolean = {Q1, Q2, Q3}
            For k = 0 To info.SetsumonCount - 1
                possible += info.QuestionInfo(k).Point1
                If results(k) Then won += info.QuestionInfo(k).Point1
                Console.WriteLine("設問" & (k + 1) & " " & If(results(k), "○", "×"))
            Next
        Else
            Console.WriteLine("この問題集は採点しません。")
        End If

        MyApp.Documents.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
        For k = 0 To info.SetsumonCount - 1
            RunAfterStep(info.QuestionInfo(k))
        Next
    End Sub

    ' The set-up steps that the exam data gives a task.
    Private Sub RunBeforeStep(ByVal task As QuestionInfoType)
        Select Case task.BeforeQuestion
            Case 100
                ' Close a task pane.
                MyApp.CommandBars(task.BeforePara1).Visible = False
            Case 101, 102
                ' Copy a file from SourceDir into a user folder; 102 also opens the copy in Word
                ' beside the question's document, which stays the active document.
                If Not File.Exists(LocalPath(task.BeforePara1)) Then
                    Console.WriteLine("ファイルがありません: " & task.BeforePara1)
                    Return
                End If
                Directory.CreateDirectory(Path.GetDirectoryName(LocalPath(task.BeforePara2)))
                File.Copy(LocalPath(task.BeforePara1), LocalPath(task.BeforePara2), True)
                If task.BeforeQuestion = 102 Then
                    Dim questionDocument As Word.Document = If(MyApp.Documents.Count > 0, MyApp.ActiveDocument, Nothing)
                    Try
                        MyApp.Documents.Open(task.BeforePara2)
                    Catch ex As Exception
                        Console.WriteLine("文書を開けません: " & task.BeforePara2)
                    End Try
                    If questionDocument IsNot Nothing Then questionDocument.Activate()
                End If
            Case 117
                Directory.CreateDirectory(LocalPath(task.BeforePara1))
            Case 129
                Console.WriteLine(task.BeforePara1)
            Case 156
                DeleteAutoCorrectEntry(task.BeforePara1)
                DeleteAutoCorrectEntry(task.BeforePara2)
            Case 157
                DeleteAutoCorrectException(task.BeforePara1)
        End Select
    End Sub

    ' The clean-up steps that the exam data gives a task.
    Private Sub RunAfterStep(ByVal task As QuestionInfoType)
        Select Case task.AfterQuestion
            Case 100
                MyApp.CommandBars(task.AfterPara1).Visible = False
            Case 107, 116
                DeleteFiles(task.AfterPara1)
            Case 114
                ' AfterPara1 is how many of AfterPara2 and AfterPara3 name files.
                DeleteFiles(task.AfterPara2)
                If task.AfterPara1 = "2" Then DeleteFiles(task.AfterPara3)
            Case 138
                If Directory.Exists(LocalPath(task.AfterPara1)) Then Directory.Delete(LocalPath(task.AfterPara1), True)
            Case 158
                DeleteBuildingBlock(task.AfterPara1)
            Case 159
                DeleteAutoCorrectEntry(task.AfterPara1)
            Case 160
                DeleteAutoCorrectException(task.AfterPara1)
        End Select
    End Sub

    ' AutoCorrect entries, exceptions and building blocks outlive the question in Word, so the
    ' steps remove the ones a question adds or finds.
    Private Sub DeleteAutoCorrectEntry(ByVal name As String)
        If String.IsNullOrEmpty(name) Then Return
        With MyApp.AutoCorrect.Entries
            For i = .Count To 1 Step -1
                If .Item(i).Name = name Then .Item(i).Delete()
            Next
        End With
    End Sub

    ' An exception on the Other Corrections tab, its case not compared (as CheckQ213 and CheckQ512).
    Private Sub DeleteAutoCorrectException(ByVal word As String)
        With MyApp.AutoCorrect.OtherCorrectionsExceptions
            For i = .Count To 1 Step -1
                If .Item(i).Name.ToLower() = word.ToLower() Then .Item(i).Delete()
            Next
        End With
    End Sub

    ' A building block of Building Blocks.dotx (as CheckQ312 finds it).
    Private Sub DeleteBuildingBlock(ByVal name As String)
        MyApp.Templates.LoadBuildingBlocks()
        For i = 1 To MyApp.Templates.Count
            If MyApp.Templates.Item(i).Name = "Building Blocks.dotx" Then
                With MyApp.Templates.Item(i).BuildingBlockEntries
                    For k = .Count To 1 Step -1
                        If .Item(k).Name = name Then .Item(k).Delete()
                    Next
                End With
            End If
        Next
    End Sub

    ' Deletes a file; a name ending in .* stands for that name with any extension.
    Private Sub DeleteFiles(ByVal pattern As String)
        If String.IsNullOrEmpty(pattern) Then Return
        Dim localPattern = LocalPath(pattern)
        Dim folder = Path.GetDirectoryName(localPattern)
        If Not Directory.Exists(folder) Then Return
        For Each found In Directory.GetFiles(folder, Path.GetFileName(localPattern))
            File.Delete(found)
        Next
    End Sub

    ' The exam data writes paths Windows-style; here they use this system's separator.
    Private Function LocalPath(ByVal filePath As String) As String
        Return filePath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

End Module
