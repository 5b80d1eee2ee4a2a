''' <summary>
''' What the exam data, the graders and the start share: the exam tables, Word, the task results
''' and the folders.
''' </summary>
Public Module basCommon

    ' ContextID values of a task: the part of Word the task is done in.
    Public Const cwSelection As Integer = 1
    Public Const cwMenu As Integer = 2
    Public Const cwTable As Integer = 3
    Public Const cwHeaderFooter As Integer = 4
    Public Const cwOtherObject As Integer = 5
    Public Const cwBlank As Integer = 6
    Public Const cwWordart As Integer = 7
    Public Const cwWizard As Integer = 8
    Public Const cwStyle As Integer = 9
    Public Const cwPicture As Integer = 10
    Public Const cwHyperlink As Integer = 11

    ' CSIDL numbers of the user folders that the exam data names.
    Public Const CSIDL_MYDOCUMENTS As Integer = 5
    Public Const CSIDL_MYPICTURES As Integer = 39

    ''' <summary>One task of a question, and the steps run before and after it.</summary>
    Public Structure QuestionInfoType
        Dim Question As String
        Dim Keyword1 As String
        Dim Keyword2 As String
        Dim ContextID1 As Integer
        Dim ContextID2 As Integer
        Dim Skill As String
        Dim Rank As String
        Dim SyouTask As Short
        Dim Point1 As Short
        Dim BeforeQuestion As Short
        Dim BeforePara1 As String
        Dim BeforePara2 As String
        Dim AfterQuestion As Short
        Dim AfterPara1 As String
        Dim AfterPara2 As String
        Dim AfterPara3 As String
    End Structure

    ''' <summary>One exam question: its document, its lead text and its tasks.</summary>
    Public Structure ShikenInfoType
        Dim QuestionFile As String
        Dim Question As String
        Dim SetsumonCount As Short
        Dim QuestionInfo() As QuestionInfoType
    End Structure

    ' Rows 0 to 4 are exams 1 to 5, row 9998 the blank set X; columns are questions 1 to 20.
    Public ShikenInfo(9998, 19) As ShikenInfoType

    Public MyApp As Word.Application
    ' The results of tasks 1, 2 and 3 of the question being graded.
    Public Q1 As Boolean
    Public Q2 As Boolean
    Public Q3 As Boolean
    ' The folder of the question documents, ending in a separator.
    Public SourceDir As String

    ''' <summary>Gives every slot that the loaders fill room for tasks 0 to 2.</summary>
    Public Sub InitShikenInfo()
        For Each row In {0, 1, 2, 3, 4, 9998}
            For j = 0 To 19
                ReDim ShikenInfo(row, j).QuestionInfo(2)
            Next
        Next
    End Sub

    ''' <summary>The folder of a CSIDL (5 My Documents, 39 My Pictures), with no trailing separator.</summary>
    Public Function GetFolderPath(ByVal csidl As Integer) As String
        Return Environment.GetFolderPath(CType(csidl, Environment.SpecialFolder)).TrimEnd(Path.DirectorySeparatorChar)
    End Function

    Public Function FileExist(ByVal FilePath As String) As Boolean
        Return File.Exists(FilePath.Replace("\"c, Path.DirectorySeparatorChar))
    End Function

    ''' <summary>True when value lies within expected ± allowed.</summary>
    Public Function ValueCheckWithError(ByVal value As Double, ByVal expected As Double, ByVal allowed As Double) As Boolean
        Return Math.Abs(value - expected) <= allowed
    End Function

End Module
