Imports Microsoft.Office.Interop.Word

Partial Module Answer2

    Public Function CheckQ2(ByVal QuestionIndex As Int16) As Boolean

        ' QuestionIndex comes in zero-based, so 0 selects CheckQ201; anything outside 0 to 19
        ' matches no case and the function returns False.
        QuestionIndex += 1
        Select Case QuestionIndex
            Case 1 : Return CheckQ201()
            Case 2 : Return CheckQ202()
            Case 3 : Return CheckQ203()
            Case 4 : Return CheckQ204()
            Case 5 : Return CheckQ205()
            Case 6 : Return CheckQ206()
            Case 7 : Return CheckQ207()
            Case 8 : Return CheckQ208()
            Case 9 : Return CheckQ209()
            Case 10 : Return CheckQ210()
            Case 11 : Return CheckQ211()
            Case 12 : Return CheckQ212()
            Case 13 : Return CheckQ213()
            Case 14 : Return CheckQ214()
            Case 15 : Return CheckQ215()
            Case 16 : Return CheckQ216()
            Case 17 : Return CheckQ217()
            Case 18 : Return CheckQ218()
            Case 19 : Return CheckQ219()
            Case 20 : Return CheckQ220()

        End Select

    End Function

    '03
    Private Function CheckQ203() As Boolean

        ' Any failing COM call skips only its own line, so a flag keeps whatever value it last
        ' had.
        On Error Resume Next

        ' Q1 becomes True only if the text is found; the spacing checks below can only clear it.
        Q1 = False
        Dim ParaIndex As Integer

        Dim TextToFind As String = "食材を無駄なく使う"

        With MyApp.ActiveDocument
            For ParaIndex = 1 To .Paragraphs.Count
                With .Paragraphs.Item(ParaIndex).Range.Find
                    If .Execute(TextToFind, , , , , , True) = True Then
                        Q1 = True
                        Exit For
                    End If
                End With
            Next ParaIndex

            ' The found paragraph and the next must have 1.0 pt character spacing, and the one
            ' before and the two after must have 0, each within ±0.1.
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex).Range.Font.Spacing, 1.0, 0.1) = False Then Q1 = False
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex + 1).Range.Font.Spacing, 1.0, 0.1) = False Then Q1 = False
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex - 1).Range.Font.Spacing, 0.0, 0.1) = False Then Q1 = False
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex + 2).Range.Font.Spacing, 0.0, 0.1) = False Then Q1 = False
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex + 3).Range.Font.Spacing, 0.0, 0.1) = False Then Q1 = False
        End With

        ' Only the first list in the document is inspected.
        Q2 = True
        With MyApp.ActiveDocument
            If .Lists.Item(1).Range.ListFormat.ListType <> WdListType.wdListPictureBullet Then Q2 = False
            ' The picture used for the bullet is identified by its name appearing in the list's
            ' WordOpenXML.
            If .Lists.Item(1).Range.WordOpenXML.IndexOf("コーヒーカップ") < 0 Then Q2 = False
            If .Lists.Item(1).ListParagraphs.Count <> 5 Then Q2 = False
            If .Lists.Item(1).Range.ListFormat.ListLevelNumber <> 1 Then Q2 = False
        End With

    End Function


End Module
