' Grades tasks 1 to 3 of set 2 by reading the live Word document through MyApp and sets the
' module-level Q1 and Q2 flags, one flag per task. CheckQ2 turns a zero-based question index into
' a call to the matching CheckQ2nn function. Each checker first sets a flag to True or False, then
' clears it on any failed test. A flag is never set back to True after that, so a single mismatch
' decides the result. Under On Error Resume Next, a failing COM call does not stop the checks that
' follow.
Imports Microsoft.Office.Interop.Word

Partial Module Answer2

    ''' <summary>
    ''' QuestionIndex arrives zero-based; adding 1 maps 0 to CheckQ201 and 19 to CheckQ220. For
    ''' example, 4 becomes 5 and runs CheckQ205. A value outside 0 to 19 matches no case.
    ''' </summary>
    Public Function CheckQ2(ByVal QuestionIndex As Int16) As Boolean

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

    '01
    Private Function CheckQ201() As Boolean

        On Error Resume Next

        ' The piano clip art is the only floating shape turned by 25 degrees.
        Q1 = True
        Dim i As Integer
        Dim RotatedCount As Integer = 0
        With MyApp.ActiveDocument
            For i = 1 To .Shapes.Count
                ' Shapes whose rotation is not near 25 are skipped. RotatedCount must end at
                ' exactly 1, so two rotated shapes fail the task just as none does.
                If ValueCheckWithError(.Shapes.Item(i).Rotation, 25.0, 0.5) = False Then Continue For
                RotatedCount += 1
            Next i
        End With
        If RotatedCount <> 1 Then Q1 = False

        Q2 = True
        Dim ParaIndex As Integer = 0
        Dim TextToFind As String = "主な演奏曲目"

        With MyApp.ActiveDocument
            For i = 1 To .Paragraphs.Count
                ' Each paragraph's own range is searched, so ParaIndex is the first paragraph that
                ' holds the heading text. The list items are then taken as the next three
                ' paragraphs.
                If .Paragraphs.Item(i).Range.Find.Execute(TextToFind, , , , , , True) = False Then Continue For
                ParaIndex = i
                Exit For
            Next i
            If ParaIndex = 0 Then Q2 = False

            ' The list follows the heading: items 2 and 3 are demoted to level 2 and item 1 stays
            ' at level 1; all three remain list items.
            If .Paragraphs.Item(ParaIndex + 1).Range.ListFormat.ListLevelNumber <> 1 Then Q2 = False
            If .Paragraphs.Item(ParaIndex + 2).Range.ListFormat.ListLevelNumber <> 2 Then Q2 = False
            If .Paragraphs.Item(ParaIndex + 3).Range.ListFormat.ListLevelNumber <> 2 Then Q2 = False
            ' The level checks alone would pass plain paragraphs, so the list type must also be
            ' something other than no numbering.
            For i = ParaIndex + 1 To ParaIndex + 3
                If .Paragraphs.Item(i).Range.ListFormat.ListType = WdListType.wdListNoNumbering Then Q2 = False
            Next i
        End With

    End Function

    '02
    Private Function CheckQ202() As Boolean

        On Error Resume Next

        Q1 = True
        Dim i As Integer
        Dim ShapeIndex As Integer = 0
        With MyApp.ActiveDocument
            ' The woman's photo is the first floating picture.
            For i = 1 To .Shapes.Count
                ' The search stops at the first picture, so a later picture's position is never
                ' looked at.
                If .Shapes.Item(i).Type <> Microsoft.Office.Core.MsoShapeType.msoPicture Then Continue For
                ShapeIndex = i
                Exit For
            Next i
            If ShapeIndex = 0 Then Q1 = False
            ' Relative horizontal position: 60% of the left margin area, ±0.5.
            If .Shapes.Item(ShapeIndex).RelativeHorizontalPosition <> WdRelativeHorizontalPosition.wdRelativeHorizontalPositionLeftMarginArea Then Q1 = False
            If ValueCheckWithError(.Shapes.Item(ShapeIndex).LeftRelative, 60.0, 0.5) = False Then Q1 = False
        End With

        Q2 = True
        ' The PDF keeps the document's base name and lies in the Documents folder.
        If FileExist(GetFolderPath(CSIDL_MYDOCUMENTS) & "\w02-02.pdf") = False Then Q2 = False

    End Function

    '03
    Private Function CheckQ203() As Boolean

        On Error Resume Next

        ' Q1 starts False and becomes True only when a paragraph holds the text. A missing
        ' paragraph therefore fails even if the spacing checks pass.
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

            ' Only the found paragraph and the one after it must be expanded by 1 pt; its
            ' neighbours must stay at 0. For example, if paragraph 10 matches, paragraphs 10 and
            ' 11 need 1.0, while 9, 12 and 13 need 0.0.
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex).Range.Font.Spacing, 1.0, 0.1) = False Then Q1 = False
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex + 1).Range.Font.Spacing, 1.0, 0.1) = False Then Q1 = False
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex - 1).Range.Font.Spacing, 0.0, 0.1) = False Then Q1 = False
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex + 2).Range.Font.Spacing, 0.0, 0.1) = False Then Q1 = False
            If ValueCheckWithError(.Paragraphs.Item(ParaIndex + 3).Range.Font.Spacing, 0.0, 0.1) = False Then Q1 = False
        End With

        Q2 = True
        With MyApp.ActiveDocument
            ' Only the document's first list is graded. It must use picture bullets, and its Open
            ' XML must name the コーヒーカップ picture. It must also span five paragraphs, and its range
            ' must report list level 1.
            If .Lists.Item(1).Range.ListFormat.ListType <> WdListType.wdListPictureBullet Then Q2 = False
            If .Lists.Item(1).Range.WordOpenXML.IndexOf("コーヒーカップ") < 0 Then Q2 = False
            If .Lists.Item(1).ListParagraphs.Count <> 5 Then Q2 = False
            If .Lists.Item(1).Range.ListFormat.ListLevelNumber <> 1 Then Q2 = False
        End With

    End Function


End Module
