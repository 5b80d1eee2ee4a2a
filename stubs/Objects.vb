' Part of the Word stand-in (see README): what a document holds besides its text and tables:
' fields and mail merge, comments, endnotes, lists, pictures and shapes, tables of contents and
' spelling errors.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    Partial Public Class Document
        Public ReadOnly Property Tables As Tables
            Get
                Return Content.Tables
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return Content.Fields
            End Get
        End Property

        Public ReadOnly Property Comments As Comments
            Get
                Return New Comments(Me)
            End Get
        End Property

        Public ReadOnly Property Endnotes As Endnotes
            Get
                Return New Endnotes(MainStory)
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Return Content.InlineShapes
            End Get
        End Property

        Public ReadOnly Property Lists As Lists
            Get
                Return New Lists(MainStory)
            End Get
        End Property

        Public ReadOnly Property ListParagraphs As ListParagraphs
            Get
                Return New ListParagraphs(MainStory, Nothing)
            End Get
        End Property

        Public ReadOnly Property TablesOfContents As TablesOfContents
            Get
                Return New TablesOfContents(Me)
            End Get
        End Property

        Public ReadOnly Property SpellingErrors As ProofreadingErrors
            Get
                Return Content.SpellingErrors
            End Get
        End Property

        Public ReadOnly Property WordOpenXML As String
            Get
                Return Content.WordOpenXML.Replace("</pkg:package>", DocumentTheme.OpenXml() & "</pkg:package>")
            End Get
        End Property

        ' Shows each merge field as «name» or as the active record's value.
        Friend Sub RefreshMergeFields()
            For Each id In MainStory.ValuesOf("F", 0, MainStory.Length)
                Dim data = DirectCast(id, FieldData)
                If data.MergeName Is Nothing Then Continue For
                Dim span = MainStory.SpanOf("F", data)
                Dim shown = If(MailMerge.ViewMailMergeFieldCodes <> 0, "«" & data.MergeName & "»", MailMerge.DataSource.Value(data.MergeName))
                Fields.Show(MainStory, span(0), span(1), shown, data)
            Next
        End Sub

    End Class

    Partial Public Class Range
        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Story, Start, [End])
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Return New InlineShapes(Me)
            End Get
        End Property

        Public ReadOnly Property ListFormat As ListFormat
            Get
                Return New ListFormat(Me)
            End Get
        End Property

        Public ReadOnly Property SpellingErrors As ProofreadingErrors
            Get
                Return New ProofreadingErrors(Me)
            End Get
        End Property

        ' The section's page setup where the range starts.
        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return Story.Doc.SectionAt(Start).PageSetup
            End Get
        End Property

        ' The range in the stand-in's own Open XML-like form: each paragraph's text, with the
        ' pictures (file name and alternative text) and the picture bullets of its lists.
        Public ReadOnly Property WordOpenXML As String
            Get
                Dim xml As New Text.StringBuilder("<pkg:package><w:body>")
                For Each p As Paragraph In Paragraphs
                    xml.Append("<w:p>")
                    Dim list = p.Range.ListFormat.ListTemplate
                    If list IsNot Nothing Then xml.Append("<w:numPr><w:ilvl w:val=""" & p.Range.ListFormat.ListLevelNumber & """/></w:numPr>" & list.OpenXml())
                    For Each shape As InlineShape In p.Range.InlineShapes
                        xml.Append(shape.OpenXml())
                    Next
                    xml.Append("<w:t>" & Security.SecurityElement.Escape(p.Range.Text) & "</w:t></w:p>")
                Next
                Return xml.Append("</w:body></pkg:package>").ToString()
            End Get
        End Property

        ' Stand-in only (Word's proofing has no member for it): marks the range's characters as a
        ' spelling error, as Word's spelling checker would. Typing over them removes the mark.
        Public Sub StandInMarkSpellingError()
            For i = Start To [End] - 1
                Story.Props(i)("SpellingError") = True
            Next
        End Sub

        Public ReadOnly Property Hyperlinks As Hyperlinks
            Get
                Return New Hyperlinks(Me)
            End Get
        End Property
    End Class

    ' A field: its result is the span of characters carrying its FieldData ("F").
    <Serializable>
    Friend Class FieldData
        Public Code As String
        Public Type As WdFieldType
        Public MergeName As String
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly story As Story
        Private ReadOnly items As List(Of Object)
        Friend Sub New(story As Story, start As Integer, [end] As Integer)
            Me.story = story
            items = story.ValuesOf("F", start, [end])
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Field
            Get
                ' An index outside 1..Count raises the list's ArgumentOutOfRangeException here,
                ' where Word raises a COMException for a collection member that does not exist.
                ' The same holds for the other Item properties in this file that index a list.
                Return New Field(story, items(Index - 1))
            End Get
        End Property

        ' Inserts a field whose code is Text (or Type's keyword); its result is computed for
        ' SEQ, MERGEFIELD, PAGE, DATE and TIME fields.
        Public Function Add(Range As Range, Optional Type As Object = Nothing, Optional Text As Object = Nothing, Optional PreserveFormatting As Object = Nothing) As Field
            ' PreserveFormatting is ignored here. In Word, True adds the \* MERGEFORMAT switch to
            ' the field code, so the result keeps its formatting when the field updates.
            Dim t = If(Type Is Nothing, WdFieldType.wdFieldEmpty, CType(CInt(Type), WdFieldType))
            Dim code = If(Text Is Nothing, "", CStr(Text)).Trim()
            Dim keyword = code.Split(" "c)(0).ToUpperInvariant()
            If t = WdFieldType.wdFieldEmpty Then
                Select Case keyword
                    Case "SEQ" : t = WdFieldType.wdFieldSequence
                    Case "MERGEFIELD" : t = WdFieldType.wdFieldMergeField
                    Case "PAGE" : t = WdFieldType.wdFieldPage
                    Case "DATE" : t = WdFieldType.wdFieldDate
                    Case "TIME" : t = WdFieldType.wdFieldTime
                End Select
            ElseIf keyword <> t.ToString().Substring(7).ToUpperInvariant() Then
                code = t.ToString().Substring(7).ToUpperInvariant() & If(code = "", "", " " & code)
            End If
            Dim data As New FieldData With {.Code = " " & code & " ", .Type = t}
            If t = WdFieldType.wdFieldMergeField Then data.MergeName = code.Split(" "c)(1)
            Dim rs = Range.Story
            Dim result As String
            Select Case t
                Case WdFieldType.wdFieldSequence
                    Dim name = code.Split(" "c)(1)
                    Dim n = rs.ValuesOf("F", 0, Range.Start).Cast(Of FieldData)().Count(Function(f) f.Type = WdFieldType.wdFieldSequence AndAlso f.Code.Split(" "c)(2) = name) + 1
                    result = If(code.ToUpperInvariant().Contains("ROMAN"), Roman(n), CStr(n))
                Case WdFieldType.wdFieldPage
                    ' A PAGE field outside the main story, such as one in a header or footer,
                    ' always shows 1 in this stub. In Word it shows the number of each page it
                    ' appears on.
                    result = CStr(If(rs.Doc.MainStory Is rs, rs.Doc.PageOf(Range.Start), 1))
                Case WdFieldType.wdFieldDate, WdFieldType.wdFieldTime
                    ' A TIME field shows the date here, in the same yyyy/MM/dd form as DATE. In
                    ' Word, TIME shows the time of day.
                    result = DateTime.Now.ToString("yyyy/MM/dd")
                Case Else
                    ' Any other field type, such as REF or TOC, shows a single space in this stub
                    ' instead of a result Word would compute when it inserts and updates the
                    ' field.
                    result = " "
            End Select
            Show(rs, Range.Start, Range.End, result, data)
            If data.MergeName IsNot Nothing Then rs.Doc.RefreshMergeFields()
            Return New Field(rs, data)
        End Function

        Friend Shared Sub Show(story As Story, start As Integer, [end] As Integer, shown As String, data As FieldData)
            If shown = "" Then shown = " "
            story.Replace(start, [end], shown)
            For i = start To start + shown.Length - 1
                story.Props(i)("F") = data
            Next
        End Sub

        Friend Shared Function Roman(n As Integer) As String
            Dim values = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
            Dim letters = {"M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I"}
            Dim s = ""
            For i = 0 To values.Length - 1
                While n >= values(i)
                    s &= letters(i) : n -= values(i)
                End While
            Next
            Return s
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class Field
        Friend ReadOnly Story As Story
        Friend ReadOnly Data As FieldData
        Friend Sub New(story As Story, data As FieldData)
            Me.Story = story
            Me.Data = data
        End Sub
        Public ReadOnly Property Type As WdFieldType
            Get
                Return Data.Type
            End Get
        End Property
        ' The field's code; as a range it stands where the field stands.
        Public ReadOnly Property Code As Range
            Get
                Dim span = Story.SpanOf("F", Data)
                Return New FieldCode(Story, span(0), span(1), Data)
            End Get
        End Property
        Public ReadOnly Property Result As Range
            Get
                Dim span = Story.SpanOf("F", Data)
                Return New Range(Story, span(0), span(1))
            End Get
        End Property
        Public Sub Delete()
            Dim span = Story.SpanOf("F", Data)
            Story.Replace(span(0), span(1), "")
        End Sub
    End Class

    Public Class FieldCode
        Inherits Range
        Private ReadOnly data As FieldData
        Friend Sub New(story As Story, start As Integer, [end] As Integer, data As FieldData)
            MyBase.New(story, start, [end])
            Me.data = data
        End Sub
        Public Overrides Property Text As String
            Get
                Return data.Code
            End Get
            Set(value As String)
                data.Code = value
            End Set
        End Property
    End Class

    <Serializable>
    Public Class MailMerge
        Private ReadOnly doc As Document
        Private viewCodes As Integer = -1
        Public Property MainDocumentType As WdMailMergeMainDocType = WdMailMergeMainDocType.wdNotAMergeDocument
        Public ReadOnly Property DataSource As MailMergeDataSource
        Friend Sub New(doc As Document)
            Me.doc = doc
            DataSource = New MailMergeDataSource(doc)
        End Sub

        Public Property ViewMailMergeFieldCodes As Integer
            Get
                Return viewCodes
            End Get
            Set(value As Integer)
                viewCodes = value
                doc.RefreshMergeFields()
            End Set
        End Property

        Public ReadOnly Property Fields As MailMergeFields
            Get
                Return New MailMergeFields(doc)
            End Get
        End Property

        Public Sub OpenDataSource(Name As String, Optional Format As Object = Nothing, Optional ConfirmConversions As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                                  Optional LinkToSource As Object = Nothing, Optional AddToRecentFiles As Object = Nothing, Optional PasswordDocument As Object = Nothing,
                                  Optional PasswordTemplate As Object = Nothing, Optional Revert As Object = Nothing, Optional WritePasswordDocument As Object = Nothing,
                                  Optional WritePasswordTemplate As Object = Nothing, Optional Connection As Object = Nothing, Optional SQLStatement As Object = Nothing,
                                  Optional SQLStatement1 As Object = Nothing, Optional OpenExclusive As Object = Nothing, Optional SubType As Object = Nothing)
            DataSource.Name = Name
            ' SQLStatement1 and Connection are ignored, so QueryString holds only SQLStatement. In
            ' Word, SQLStatement1 carries the rest of a long query and is joined onto
            ' SQLStatement. No data source file is read here, so RecordCount stays 0 until
            ' StandInAddRecord is called.
            DataSource.QueryString = If(SQLStatement Is Nothing, "", CStr(SQLStatement))
            If MainDocumentType = WdMailMergeMainDocType.wdNotAMergeDocument Then MainDocumentType = WdMailMergeMainDocType.wdFormLetters
            doc.RefreshMergeFields()
        End Sub
    End Class

    <Serializable>
    Public Class MailMergeDataSource
        Private ReadOnly doc As Document
        Private ReadOnly records As New List(Of Dictionary(Of String, String))
        Private current As Integer = 1
        Public Property Name As String = ""
        Public Property QueryString As String = ""
        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub

        Public ReadOnly Property RecordCount As Integer
            Get
                Return records.Count
            End Get
        End Property

        ' Moves through the records: first, last, next, previous (over the included records), or a
        ' record number.
        Public Property ActiveRecord As WdMailMergeActiveRecord
            Get
                Return current
            End Get
            Set(value As WdMailMergeActiveRecord)
                Select Case value
                    Case WdMailMergeActiveRecord.wdFirstRecord : current = Math.Max(1, NextIncluded(0, 1))
                    Case WdMailMergeActiveRecord.wdLastRecord : current = Math.Min(records.Count, NextIncluded(records.Count + 1, -1))
                    Case WdMailMergeActiveRecord.wdNextRecord : current = NextIncluded(current, 1)
                    Case WdMailMergeActiveRecord.wdPreviousRecord : current = NextIncluded(current, -1)
                    Case Else : If value > 0 Then current = Math.Min(CInt(value), records.Count)
                End Select
                doc.RefreshMergeFields()
            End Set
        End Property

        ' Stand-in only (Word reads the records from the data source file, which this machine
        ' cannot): adds a record given as pairs of field name and value.
        Public Sub StandInAddRecord(ParamArray nameValuePairs() As String)
            Dim record As New Dictionary(Of String, String)
            For i = 0 To nameValuePairs.Length - 2 Step 2
                record(nameValuePairs(i)) = nameValuePairs(i + 1)
            Next
            records.Add(record)
            doc.RefreshMergeFields()
        End Sub

        Friend Function Value(fieldName As String) As String
            If current < 1 OrElse current > records.Count OrElse Not records(current - 1).ContainsKey(fieldName) Then Return ""
            Return records(current - 1)(fieldName)
        End Function

        Private ReadOnly excluded As New HashSet(Of Integer)

        ' Whether the active record takes part in the merge; an excluded one is skipped.
        Public Property Included As Boolean
            Get
                Return Not excluded.Contains(current)
            End Get
            Set(value As Boolean)
                If value Then excluded.Remove(current) Else excluded.Add(current)
            End Set
        End Property

        ' The nearest included record after "from" in direction (1 or -1), else "from".
        Private Function NextIncluded(from As Integer, direction As Integer) As Integer
            Dim i = from + direction
            While i >= 1 AndAlso i <= records.Count
                If Not excluded.Contains(i) Then Return i
                i += direction
            End While
            Return from
        End Function
    End Class

    Public Class MailMergeFields
        Implements IEnumerable
        Private ReadOnly doc As Document
        Private ReadOnly items As List(Of FieldData)
        Friend Sub New(doc As Document)
            Me.doc = doc
            items = doc.MainStory.ValuesOf("F", 0, doc.MainStory.Length).Cast(Of FieldData)().Where(Function(f) f.MergeName IsNot Nothing OrElse f.Type = WdFieldType.wdFieldNext).ToList()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Field
            Get
                Return New Field(doc.MainStory, items(Index - 1))
            End Get
        End Property
        Public Function Add(Range As Range, Name As String) As Field
            Return doc.Fields.Add(Range, WdFieldType.wdFieldMergeField, Name)
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    <Serializable>
    Public Class Comment
        Friend ReadOnly Story As Story
        Friend ScopeStart As Integer, ScopeEnd As Integer
        Private ReadOnly doc As Document
        ''' <summary>
        ''' A new comment's author is empty in this stub. Word fills it in from the application's
        ''' user name.
        ''' </summary>
        Public Property Author As String = ""
        Friend Sub New(doc As Document, scope As Range, text As String)
            Me.doc = doc
            Story = New Story(doc, WdStoryType.wdCommentsStory, False)
            Story.Replace(0, 0, text)
            ScopeStart = scope.Start
            ScopeEnd = scope.End
        End Sub
        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, 0, Story.Length)
            End Get
        End Property
        Public ReadOnly Property Scope As Range
            Get
                Return New Range(doc.MainStory, ScopeStart, ScopeEnd)
            End Get
        End Property
        Public Sub Delete()
            doc.CommentList.Remove(Me)
        End Sub

        ''' <summary>
        ''' The initials also start empty here, where Word takes them from the user's initials.
        ''' </summary>
        Public Property Initial As String = ""
    End Class

    Public Class Comments
        Implements IEnumerable
        Private ReadOnly doc As Document
        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub
        Private Function Ordered() As List(Of Comment)
            Return doc.CommentList.OrderBy(Function(c) c.ScopeStart).ToList()
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return doc.CommentList.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Comment
            Get
                Return Ordered()(Index - 1)
            End Get
        End Property
        Public Function Add(Range As Range, Optional Text As Object = Nothing) As Comment
            Dim c As New Comment(doc, Range, If(Text Is Nothing, "", CStr(Text)))
            doc.CommentList.Add(c)
            Return c
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Ordered().GetEnumerator()
        End Function
    End Class

    ' A footnote or an endnote: its reference mark is a Chr(2) in the text carrying the note under
    ' the key of its kind ("FN" or "EN"); its text is a story of its own.
    <Serializable>
    Public MustInherit Class Note
        Friend ReadOnly Story As Story
        Private ReadOnly main As Story
        Private ReadOnly key As String
        Friend Sub New(main As Story, text As String, type As WdStoryType, key As String)
            Me.main = main
            Me.key = key
            Story = New Story(main.Doc, type, False)
            Story.Replace(0, 0, text)
        End Sub
        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, 0, Story.Length)
            End Get
        End Property
        Public ReadOnly Property Reference As Range
            Get
                Dim span = main.SpanOf(key, Me)
                Return New Range(main, span(0), span(1))
            End Get
        End Property
        Public Sub Delete()
            Reference.Delete()
        End Sub
    End Class

    <Serializable>
    Public Class Endnote
        Inherits Note
        Friend Sub New(main As Story, text As String)
            MyBase.New(main, text, WdStoryType.wdEndnotesStory, "EN")
        End Sub
    End Class

    <Serializable>
    Public Class Footnote
        Inherits Note
        Friend Sub New(main As Story, text As String)
            MyBase.New(main, text, WdStoryType.wdFootnotesStory, "FN")
        End Sub
    End Class

    ' The notes of one kind in a story, in text order.
    Public MustInherit Class Notes(Of T As Note)
        Implements IEnumerable
        Friend ReadOnly Main As Story
        Private ReadOnly key As String
        Private ReadOnly items As List(Of Object)
        Friend Sub New(main As Story, key As String)
            Me.Main = main
            Me.key = key
            items = main.ValuesOf(key, 0, main.Length)
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As T
            Get
                Return items(Index - 1)
            End Get
        End Property
        ' Puts the note's reference mark at the end of the range.
        Friend Function Insert(range As Range, note As T) As T
            Main.Replace(range.End, range.End, Chr(2))
            Main.Props(range.End)(key) = note
            Return note
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class Endnotes
        Inherits Notes(Of Endnote)
        Friend Sub New(story As Story)
            MyBase.New(story, "EN")
        End Sub
        Public Function Add(Range As Range, Optional Reference As Object = Nothing, Optional Text As Object = Nothing) As Endnote
            ' Reference is ignored, so the mark is always the automatically numbered Chr(2). In
            ' Word, a Reference gives the note a custom reference mark instead. Footnotes.Add
            ' below does the same.
            Return Insert(Range, New Endnote(Main, If(Text Is Nothing, "", CStr(Text))))
        End Function
    End Class

    ' The document's footnotes; their number style is the document's.
    Public Class Footnotes
        Inherits Notes(Of Footnote)
        Friend Sub New(doc As Document)
            MyBase.New(doc.MainStory, "FN")
        End Sub
        Public Property NumberStyle As WdNoteNumberStyle
            Get
                Return Main.Doc.FootnoteNumberStyle
            End Get
            Set(value As WdNoteNumberStyle)
                Main.Doc.FootnoteNumberStyle = value
            End Set
        End Property
        Public Function Add(Range As Range, Optional Reference As Object = Nothing, Optional Text As Object = Nothing) As Footnote
            Return Insert(Range, New Footnote(Main, If(Text Is Nothing, "", CStr(Text))))
        End Function
    End Class

    ' A picture in the text: a "/" carrying its InlineShape ("IS").
    <Serializable>
    Public Class InlineShape
        Friend Story As Story
        ''' <summary>
        ''' Width and Height stay 0 after AddPicture, because the picture file's bytes are stored
        ''' but never measured. In Word, an added picture takes the picture's own size.
        ''' </summary>
        Public Property Width As Single
        Public Property Height As Single
        Public Property ScaleWidth As Single = 100
        Public Property ScaleHeight As Single = 100
        Public Property LockAspectRatio As Integer = Microsoft.Office.Core.MsoTriState.msoTrue
        Public Property AlternativeText As String = ""
        Public Property Hyperlink As Hyperlink
        Friend FileName As String = ""
        ' The picture file's bytes, saved with the document.
        Friend PictureData As Byte()
        Friend Function OpenXml() As String
            Return "<pic:cNvPr name=""" & Security.SecurityElement.Escape(IO.Path.GetFileName(FileName)) & """ descr=""" & Security.SecurityElement.Escape(AlternativeText) & """/>" & EffectsXml()
        End Function
        Public ReadOnly Property Range As Range
            Get
                Dim span = Story.SpanOf("IS", Me)
                Return New Range(Story, span(0), span(1))
            End Get
        End Property
        Public Sub Delete()
            Range.Delete()
        End Sub

        Public ReadOnly Property Type As WdInlineShapeType = WdInlineShapeType.wdInlineShapePicture

        Private ReadOnly pictureStore As New PlainStore
        Private recolor As String = ""
        Public ReadOnly Property Fill As FillFormat
            Get
                Return New FillFormat(pictureStore, "Fill.")
            End Get
        End Property

        ' Stand-in only (Word 2010 has no member for the Recolor gallery): recolours the picture
        ' with a theme accent colour, its light variation or its dark one.
        Public Sub StandInRecolor(ThemeColor As WdThemeColorIndex, Light As Boolean)
            Dim name = "accent" & (ThemeColor - WdThemeColorIndex.wdThemeColorAccent1 + 1)
            ' As Word writes the gallery's colours: a duotone from the shaded colour to white
            ' (light), or from black to the tinted colour (dark).
            recolor = If(Light, "<a:duotone><a:schemeClr val=""" & name & """><a:shade val=""45000""/><a:satMod val=""135000""/></a:schemeClr><a:prstClr val=""white""/></a:duotone>",
                         "<a:duotone><a:prstClr val=""black""/><a:schemeClr val=""" & name & """><a:tint val=""45000""/><a:satMod val=""400000""/></a:schemeClr></a:duotone>")
        End Sub

        ' The recolouring and the picture effects, as the blip of the picture carries them.
        Private Function EffectsXml() As String
            Dim xml = recolor
            For Each t In Fill.PictureEffects.Types()
                Dim name = t.ToString().Substring(9)
                If Not {"BackgroundRemoval", "BrightnessContrast", "ColorTemperature", "Saturation", "SharpenSoften", "None"}.Contains(name) Then name = "artistic" & name
                xml &= "<a14:imgEffect><a14:" & Char.ToLowerInvariant(name(0)) & name.Substring(1) & "/></a14:imgEffect>"
            Next
            Return xml
        End Function

        ' Word 2010 adds SmartArt only as a floating shape.
        Public ReadOnly Property HasSmartArt As Integer
            Get
                Return Microsoft.Office.Core.MsoTriState.msoFalse
            End Get
        End Property
        Public ReadOnly Property SmartArt As Microsoft.Office.Core.SmartArt
            Get
                Throw New COMException("This member can only be accessed for a SmartArt object.")
            End Get
        End Property
    End Class

    <Serializable>
    Public Class Hyperlink
        Public Property Address As String = ""
        Public Property SubAddress As String = ""
        Public Property TextToDisplay As String = ""
        Friend Story As Story

        ' A text hyperlink's characters: those carrying it ("HL").
        Public ReadOnly Property Range As Range
            Get
                Dim span = Story.SpanOf("HL", Me)
                Return New Range(Story, span(0), span(1))
            End Get
        End Property

        ' Removes the link; the text stays.
        Public Sub Delete()
            For i = 0 To Story.Length - 1
                If Story.Props(i).ContainsKey("HL") AndAlso Story.Props(i)("HL") Is Me Then Story.Props(i).Remove("HL")
            Next
        End Sub
    End Class

    Public Class InlineShapes
        Implements IEnumerable
        Private ReadOnly range As Range
        Private ReadOnly items As List(Of Object)
        Friend Sub New(range As Range)
            Me.range = range
            items = range.Story.ValuesOf("IS", range.Start, range.End)
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As InlineShape
            Get
                Return items(Index - 1)
            End Get
        End Property
        ' Puts the picture in place of the range (at the start of the range this collection is of
        ' when none is given).
        Public Function AddPicture(FileName As String, Optional LinkToFile As Object = Nothing, Optional SaveWithDocument As Object = Nothing, Optional Range As Object = Nothing) As InlineShape
            ' LinkToFile and SaveWithDocument are ignored, so the shape's Type is always
            ' wdInlineShapePicture. In Word, LinkToFile True gives a linked picture
            ' (wdInlineShapeLinkedPicture).
            Dim where As Range = If(Range, New Range(Me.range.Story, Me.range.Start, Me.range.Start))
            Dim shape As New InlineShape With {.Story = where.Story, .FileName = FileName, .PictureData = PictureFile(FileName)}
            where.Story.Replace(where.Start, where.End, "/")
            where.Story.Props(where.Start)("IS") = shape
            Return shape
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function

        ' A picture added from a file holds that file's bytes (none where there is no such file).
        Friend Shared Function PictureFile(fileName As String) As Byte()
            Dim local = Document.LocalPath(fileName)
            Return If(IO.File.Exists(local), IO.File.ReadAllBytes(local), Nothing)
        End Function
    End Class

    <Serializable>
    Public Class Shape
        Private ReadOnly store As New PlainStore
        Friend PictureData As Byte()
        Public Property Name As String = ""
        Public Property Type As Integer
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property AlternativeText As String = ""
        Public ReadOnly Property Fill As FillFormat
            Get
                Return New FillFormat(store, "Fill.")
            End Get
        End Property

        Public Property AutoShapeType As Integer = Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle
        Public Property Rotation As Single
        Public Property RelativeHorizontalPosition As WdRelativeHorizontalPosition = WdRelativeHorizontalPosition.wdRelativeHorizontalPositionColumn
        ' A position relative to RelativeHorizontalPosition, in percent; none by default.
        Public Property LeftRelative As Single = -999999
        Friend AnchorRange As Range
        Public ReadOnly Property Anchor As Range
            Get
                Return AnchorRange
            End Get
        End Property
        Public Property Hyperlink As Hyperlink
        Public ReadOnly Property TextEffect As New TextEffectFormat
        Private frameStory As Story

        ' The shape's own text (a text box's, or a drawing's added text).
        Public ReadOnly Property TextFrame As TextFrame
            Get
                If frameStory Is Nothing Then frameStory = New Story(If(Anchor Is Nothing, Nothing, Anchor.Story.Doc), WdStoryType.wdTextFrameStory, True)
                Return New TextFrame(frameStory) With {.Owner = Me}
            End Get
        End Property
        Public ReadOnly Property ThreeD As New ThreeDFormat
        Public ReadOnly Property WrapFormat As New WrapFormat
        Public ReadOnly Property SoftEdge As New SoftEdgeFormat

        ' What belongs to the shape's text frame (its orientation).
        Friend ReadOnly FrameStore As New PlainStore

        Public ReadOnly Property Shadow As New ShadowFormat
        Friend SmartArtData As Microsoft.Office.Core.SmartArt
        Public ReadOnly Property HasSmartArt As Integer
            Get
                Return If(SmartArtData Is Nothing, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue)
            End Get
        End Property
        Public ReadOnly Property SmartArt As Microsoft.Office.Core.SmartArt
            Get
                If SmartArtData Is Nothing Then Throw New COMException("This member can only be accessed for a SmartArt object.")
                Return SmartArtData
            End Get
        End Property
    End Class

    Public Class TextFrame
        Private ReadOnly story As Story
        Friend Sub New(story As Story)
            Me.story = story
        End Sub
        Public ReadOnly Property TextRange As Range
            Get
                Return New Range(story, 0, story.Length)
            End Get
        End Property
        Public ReadOnly Property HasText As Integer
            Get
                Return If(story.Slice(0, story.Length).Trim(vbCr) <> "", -1, 0)
            End Get
        End Property

        Friend Owner As Shape
        Public Property Orientation As Microsoft.Office.Core.MsoTextOrientation
            Get
                Return If(Owner Is Nothing, Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, Owner.FrameStore.GetValue("Orientation", Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal))
            End Get
            Set(value As Microsoft.Office.Core.MsoTextOrientation)
                Owner.FrameStore.SetValue("Orientation", value)
            End Set
        End Property

        ' Where the text sits vertically: a text box's at the top, a drawing's in the middle.
        Public Property VerticalAnchor As Microsoft.Office.Core.MsoVerticalAnchor
            Get
                Dim byDefault = If(Owner IsNot Nothing AndAlso Owner.Type = Microsoft.Office.Core.MsoShapeType.msoTextBox, Microsoft.Office.Core.MsoVerticalAnchor.msoAnchorTop, Microsoft.Office.Core.MsoVerticalAnchor.msoAnchorMiddle)
                Return If(Owner Is Nothing, byDefault, Owner.FrameStore.GetValue("VerticalAnchor", byDefault))
            End Get
            Set(value As Microsoft.Office.Core.MsoVerticalAnchor)
                Owner.FrameStore.SetValue("VerticalAnchor", value)
            End Set
        End Property
    End Class

    ' WordArt's text and font (a watermark is WordArt in the header).
    <Serializable>
    Public Class TextEffectFormat
        Public Property Text As String = ""
        Public Property FontName As String = ""
        Public Property FontSize As Single
        Public Property FontBold As Integer
        Public Property FontItalic As Integer
    End Class

    Public Class Hyperlinks
        Implements IEnumerable
        Private ReadOnly items As List(Of Object)
        Friend Sub New(range As Range)
            items = range.Story.ValuesOf("HL", range.Start, range.End)
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Hyperlink
            Get
                Return items(Index - 1)
            End Get
        End Property
        ' On a range, its characters become the link (showing TextToDisplay when given); on a
        ' picture or shape, the object links.
        Public Function Add(Anchor As Object, Optional Address As Object = Nothing, Optional SubAddress As Object = Nothing, Optional ScreenTip As Object = Nothing,
                            Optional TextToDisplay As Object = Nothing, Optional Target As Object = Nothing) As Hyperlink
            ' ScreenTip and Target are ignored here. In Word they set the link's screen tip and
            ' the frame or window it opens in.
            Dim link As New Hyperlink With {.Address = If(Address Is Nothing, "", CStr(Address)), .SubAddress = If(SubAddress Is Nothing, "", CStr(SubAddress))}
            If TypeOf Anchor Is InlineShape Then
                DirectCast(Anchor, InlineShape).Hyperlink = link
            ElseIf TypeOf Anchor Is Shape Then
                DirectCast(Anchor, Shape).Hyperlink = link
            Else
                Dim where = DirectCast(Anchor, Range)
                If TextToDisplay IsNot Nothing Then where.Text = CStr(TextToDisplay)
                link.Story = where.Story
                link.TextToDisplay = where.Text
                For i = where.Start To where.End - 1
                    where.Story.Props(i)("HL") = link
                Next
            End If
            Return link
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    <Serializable>
    Public Class Shapes
        Implements IEnumerable
        Private ReadOnly items As New List(Of Shape)
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Object) As Shape
            Get
                ' A name that no shape has makes First throw an InvalidOperationException here,
                ' where Word raises a COMException for an item that is not found.
                If TypeOf Index Is String Then Return items.First(Function(s) s.Name = CStr(Index))
                Return items(CInt(Index) - 1)
            End Get
        End Property
        Public Function AddShape(Type As Integer, Left As Single, Top As Single, Width As Single, Height As Single, Optional Anchor As Object = Nothing) As Shape
            ' Shapes are named "Shape " plus the count after adding, for every kind. Word names
            ' them by their kind instead, as in "Rectangle 2", "Text Box 3" or "Picture 4".
            Dim s As New Shape With {.Type = Microsoft.Office.Core.MsoShapeType.msoAutoShape, .AutoShapeType = Type, .Left = Left, .Top = Top, .Width = Width, .Height = Height, .Name = "Shape " & (items.Count + 1), .AnchorRange = Anchor}
            items.Add(s)
            Return s
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function

        Private Function Added(type As Microsoft.Office.Core.MsoShapeType, left As Object, top As Object, width As Object, height As Object, anchor As Object) As Shape
            Dim s As New Shape With {.Type = type, .Name = "Shape " & (items.Count + 1), .AnchorRange = anchor}
            If left IsNot Nothing Then s.Left = CSng(left)
            If top IsNot Nothing Then s.Top = CSng(top)
            If width IsNot Nothing Then s.Width = CSng(width)
            If height IsNot Nothing Then s.Height = CSng(height)
            items.Add(s)
            Return s
        End Function

        Public Function AddPicture(FileName As String, Optional LinkToFile As Object = Nothing, Optional SaveWithDocument As Object = Nothing, Optional Left As Object = Nothing,
                                   Optional Top As Object = Nothing, Optional Width As Object = Nothing, Optional Height As Object = Nothing, Optional Anchor As Object = Nothing) As Shape
            Dim s = Added(Microsoft.Office.Core.MsoShapeType.msoPicture, Left, Top, Width, Height, Anchor)
            s.AlternativeText = IO.Path.GetFileName(Document.LocalPath(FileName))
            s.PictureData = InlineShapes.PictureFile(FileName)
            Return s
        End Function

        Public Function AddTextbox(Orientation As Microsoft.Office.Core.MsoTextOrientation, Left As Single, Top As Single, Width As Single, Height As Single, Optional Anchor As Object = Nothing) As Shape
            Dim s = Added(Microsoft.Office.Core.MsoShapeType.msoTextBox, Left, Top, Width, Height, Anchor)
            s.TextFrame.Orientation = Orientation
            Return s
        End Function

        Public Function AddTextEffect(PresetTextEffect As Microsoft.Office.Core.MsoPresetTextEffect, Text As String, FontName As String, FontSize As Single,
                                      FontBold As Microsoft.Office.Core.MsoTriState, FontItalic As Microsoft.Office.Core.MsoTriState, Left As Single, Top As Single,
                                      Optional Anchor As Object = Nothing) As Shape
            Dim s = Added(Microsoft.Office.Core.MsoShapeType.msoTextEffect, Left, Top, Nothing, Nothing, Anchor)
            s.TextEffect.Text = Text
            s.TextEffect.FontName = FontName
            s.TextEffect.FontSize = FontSize
            s.TextEffect.FontBold = FontBold
            s.TextEffect.FontItalic = FontItalic
            Return s
        End Function

        Public Function AddSmartArt(Layout As Microsoft.Office.Core.SmartArtLayout, Optional Left As Object = Nothing, Optional Top As Object = Nothing, Optional Width As Object = Nothing,
                                    Optional Height As Object = Nothing, Optional Anchor As Object = Nothing) As Shape
            Dim s = Added(Microsoft.Office.Core.MsoShapeType.msoSmartArt, Left, Top, Width, Height, Anchor)
            s.SmartArtData = New Microsoft.Office.Core.SmartArt(Layout)
            Return s
        End Function
    End Class

    ' A list's numbering: its kind and, for each level, the number format ("%1." or the bullet
    ' character) and number style.
    <Serializable>
    Public Class ListTemplate
        Friend Type As WdListType
        Public ReadOnly Property ListLevels As New ListLevels
        Friend Sub New(type As WdListType)
            Me.Type = type
        End Sub
        Friend Function OpenXml() As String
            Dim xml = ""
            For Each level In ListLevels.All()
                If level.PictureFile <> "" Then xml &= "<w:numPicBullet><pic:cNvPr name=""" & Security.SecurityElement.Escape(IO.Path.GetFileName(level.PictureFile)) & """/></w:numPicBullet>"
            Next
            Return xml
        End Function

        ' An outline template whose levels mix numbers and bullets is a mixed (hybrid) list.
        Friend Function Kind() As WdListType
            If Type <> WdListType.wdListOutlineNumbering Then Return Type
            Dim bullets = ListLevels.All().Count(Function(l) l.NumberStyle = WdListNumberStyle.wdListNumberStyleBullet)
            Return If(bullets > 0 AndAlso bullets < ListLevels.All().Count(), WdListType.wdListMixedNumbering, Type)
        End Function
    End Class

    <Serializable>
    Public Class ListLevels
        Private ReadOnly levels As New Dictionary(Of Integer, ListLevel)
        Default Public ReadOnly Property Item(Index As Integer) As ListLevel
            Get
                If Not levels.ContainsKey(Index) Then levels(Index) = New ListLevel With {.NumberFormat = "%" & Index & "."}
                Return levels(Index)
            End Get
        End Property
        Friend Function All() As IEnumerable(Of ListLevel)
            Return levels.Values
        End Function
    End Class

    <Serializable>
    Public Class ListLevel
        Public Property NumberFormat As String = "%1."
        Public Property NumberStyle As WdListNumberStyle = WdListNumberStyle.wdListNumberStyleArabic
        Friend PictureFile As String = ""
        ' A picture bullet: the level shows the picture of the file.
        Public Function ApplyPictureBullet(FileName As String) As InlineShape
            PictureFile = FileName
            NumberStyle = WdListNumberStyle.wdListNumberStylePictureBullet
            Return New InlineShape With {.FileName = FileName}
        End Function
    End Class

    ' A paragraph in a list carries the list's id ("P.List") and its level ("P.ListLevel").
    Public Class ListFormat
        Private ReadOnly range As Range
        Friend Sub New(range As Range)
            Me.range = range
        End Sub
        Private ReadOnly Property Mark As Integer
            Get
                Return range.Story.MarkOf(range.Start)
            End Get
        End Property
        Private ReadOnly Property ListId As Integer
            Get
                Dim v As Object = Nothing
                Return If(range.Story.CharProps(Mark).TryGetValue("P.List", v), CInt(v), 0)
            End Get
        End Property
        Public ReadOnly Property ListTemplate As ListTemplate
            Get
                Return If(ListId = 0, Nothing, range.Story.Doc.ListData(ListId))
            End Get
        End Property
        Public ReadOnly Property ListType As WdListType
            Get
                If ListId = 0 Then Return WdListType.wdListNoNumbering
                If ListTemplate.ListLevels(ListLevelNumber).PictureFile <> "" Then Return WdListType.wdListPictureBullet
                Return ListTemplate.Kind()
            End Get
        End Property
        Public Property ListLevelNumber As Integer
            Get
                Return If(ListId = 0, 0, CInt(range.Story.CharProps(Mark)("P.ListLevel")))
            End Get
            Set(value As Integer)
                range.ParagraphFormat.Store.SetValue("P.ListLevel", value)
            End Set
        End Property
        ' The paragraph's number among the list's paragraphs of its level.
        Public ReadOnly Property ListValue As Integer
            Get
                If ListId = 0 Then Return 0
                Dim story = range.Story, mine = Mark, level = ListLevelNumber, n = 0
                For Each span In story.ParagraphSpans()
                    Dim p = story.Props(span(1) - 1)
                    If p.ContainsKey("P.List") AndAlso CInt(p("P.List")) = ListId AndAlso CInt(p("P.ListLevel")) = level Then n += 1
                    If span(1) - 1 = mine Then Exit For
                Next
                Return n
            End Get
        End Property
        Public ReadOnly Property ListString As String
            Get
                If ListId = 0 Then Return ""
                Dim level = ListTemplate.ListLevels(ListLevelNumber)
                Dim number = CStr(ListValue)
                If level.NumberStyle = WdListNumberStyle.wdListNumberStyleArabicFullWidth Then number = StrConv(number, VbStrConv.Wide, 1041)
                ' Only the Arabic, full-width and Roman styles change the number. The letter
                ' styles (wdListNumberStyleUppercaseLetter and wdListNumberStyleLowercaseLetter)
                ' still show digits here, where Word shows letters: paragraph 3 of a
                ' lowercase-letter level with format "%1." gives "3." instead of "c.".
                If level.NumberStyle = WdListNumberStyle.wdListNumberStyleUppercaseRoman Then number = Fields.Roman(ListValue)
                If level.NumberStyle = WdListNumberStyle.wdListNumberStyleLowercaseRoman Then number = Fields.Roman(ListValue).ToLowerInvariant()
                Return level.NumberFormat.Replace("%" & ListLevelNumber, number)
            End Get
        End Property

        ' Makes the range's paragraphs one list numbered or bulleted by the template.
        Public Sub ApplyListTemplate(ListTemplate As ListTemplate, Optional ContinuePreviousList As Object = Nothing, Optional ApplyTo As Object = Nothing, Optional DefaultListBehavior As Object = Nothing)
            Dim doc = range.Story.Doc
            Dim id = doc.NextId
            ' ContinuePreviousList joins the list of the nearest listed paragraph before the range.
            Dim previous = range.Story.ParagraphSpans().Where(Function(p) p(1) <= range.Start AndAlso range.Story.Props(p(1) - 1).ContainsKey("P.List") AndAlso CInt(range.Story.Props(p(1) - 1)("P.List")) <> 0).LastOrDefault()
            If ContinuePreviousList IsNot Nothing AndAlso CBool(ContinuePreviousList) AndAlso previous IsNot Nothing Then
                id = CInt(range.Story.Props(previous(1) - 1)("P.List"))
            Else
                doc.NextId += 1
                doc.ListData(id) = Document.CloneData(ListTemplate)
            End If
            range.ParagraphFormat.Store.SetValue("P.List", id)
            range.ParagraphFormat.Store.SetValue("P.ListLevel", 1)
        End Sub

        Public Sub ApplyBulletDefault(Optional DefaultListBehavior As Object = Nothing)
            ' Each call applies a new bulleted list, even to paragraphs that already have bullets.
            ' In Word, ApplyBulletDefault removes the bullets from paragraphs that are already
            ' bulleted.
            Dim t As New ListTemplate(WdListType.wdListBullet)
            t.ListLevels(1).NumberFormat = ChrW(&HF06C)
            t.ListLevels(1).NumberStyle = WdListNumberStyle.wdListNumberStyleBullet
            ApplyListTemplate(t)
        End Sub

        Public Sub ApplyNumberDefault(Optional DefaultListBehavior As Object = Nothing)
            ' Applying this again makes a new numbered list. In Word, ApplyNumberDefault removes
            ' the numbering from paragraphs that are already numbered.
            ApplyListTemplate(New ListTemplate(WdListType.wdListSimpleNumbering))
        End Sub

        Public Sub RemoveNumbers(Optional NumberType As Object = Nothing)
            range.ParagraphFormat.Store.SetValue("P.List", 0)
        End Sub
    End Class

    Partial Public Class Application
        ' Stand-in note: a gallery's templates are new templates of the gallery's kind.
        Public ReadOnly Property ListGalleries As ListGalleries
            Get
                Return New ListGalleries
            End Get
        End Property
    End Class

    Public Class ListGalleries
        Default Public ReadOnly Property Item(Index As WdListGalleryType) As ListGallery
            Get
                Return New ListGallery(Index)
            End Get
        End Property
    End Class

    Public Class ListGallery
        Private ReadOnly kind As WdListGalleryType
        Friend Sub New(kind As WdListGalleryType)
            Me.kind = kind
        End Sub
        Public Function ListTemplates(Index As Integer) As ListTemplate
            ' Index is ignored, so every position in a gallery gives a blank template of the
            ' gallery's kind. Word's galleries hold distinct predefined templates, each with its
            ' own level formats.
            Select Case kind
                Case WdListGalleryType.wdBulletGallery : Return New ListTemplate(WdListType.wdListBullet)
                Case WdListGalleryType.wdNumberGallery : Return New ListTemplate(WdListType.wdListSimpleNumbering)
            End Select
            Return New ListTemplate(WdListType.wdListOutlineNumbering)
        End Function
    End Class

    Public Class Lists
        Implements IEnumerable
        Private ReadOnly story As Story
        Private ReadOnly ids As New List(Of Integer)
        Friend Sub New(story As Story)
            Me.story = story
            For Each span In story.ParagraphSpans()
                Dim v As Object = Nothing
                If story.Props(span(1) - 1).TryGetValue("P.List", v) AndAlso CInt(v) <> 0 AndAlso Not ids.Contains(CInt(v)) Then ids.Add(CInt(v))
            Next
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return ids.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As List
            Get
                Return New List(story, ids(Index - 1))
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class List
        Private ReadOnly story As Story
        Private ReadOnly id As Integer
        Friend Sub New(story As Story, id As Integer)
            Me.story = story
            Me.id = id
        End Sub
        Public ReadOnly Property ListParagraphs As ListParagraphs
            Get
                Return New ListParagraphs(story, id)
            End Get
        End Property
        Public ReadOnly Property Range As Range
            Get
                Dim paragraphs = ListParagraphs
                Return New Range(story, paragraphs(1).Range.Start, paragraphs(paragraphs.Count).Range.End)
            End Get
        End Property
    End Class

    ' The paragraphs of one list, or of every list when no list is named.
    Public Class ListParagraphs
        Implements IEnumerable
        Private ReadOnly story As Story
        Private ReadOnly spans As New List(Of Integer())
        Friend Sub New(story As Story, id As Object)
            Me.story = story
            For Each span In story.ParagraphSpans()
                Dim v As Object = Nothing
                If story.Props(span(1) - 1).TryGetValue("P.List", v) AndAlso CInt(v) <> 0 AndAlso (id Is Nothing OrElse CInt(v) = CInt(id)) Then spans.Add(span)
            Next
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return spans.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Paragraph
            Get
                Return New Paragraph(New Range(story, spans(Index - 1)(0), spans(Index - 1)(1)))
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    ' A table of contents: its entries are paragraphs made from the headings of the chosen levels
    ' ("text" Chr(9) page), carrying the table ("TOC").
    <Serializable>
    Public Class TableOfContents
        Friend Story As Story
        Public Property UpperHeadingLevel As Integer = 1
        Public Property LowerHeadingLevel As Integer = 3
        Public Property TabLeader As WdTabLeader = WdTabLeader.wdTabLeaderDots
        Public Property RightAlignPageNumbers As Boolean = True
        Public Property IncludePageNumbers As Boolean = True
        Public ReadOnly Property Range As Range
            Get
                Dim span = Story.SpanOf("TOC", Me)
                Return New Range(Story, span(0), span(1))
            End Get
        End Property

        ' Makes the entries anew from the headings outside the table.
        Public Sub Update()
            Dim span = Story.SpanOf("TOC", Me)
            Dim entries = ""
            Dim doc = Story.Doc
            Dim levels As New List(Of Integer)
            For Each p As Paragraph In doc.Paragraphs
                Dim r = p.Range
                If r.Start >= span(0) AndAlso r.Start < span(1) Then Continue For
                Dim level = EntryLevel(p)
                If level > 0 Then
                    Dim page = doc.PageOf(r.Start)
                    entries &= r.Text.TrimEnd(vbCr, Chr(12)) & If(IncludePageNumbers, vbTab & page, "") & vbCr
                    levels.Add(level)
                End If
            Next
            If entries = "" Then entries = "目次項目が見つかりません。" & vbCr
            Story.Replace(span(0), span(1), entries)
            For i = span(0) To span(0) + entries.Length - 1
                Story.Props(i)("TOC") = Me
            Next
            Dim mark = span(0) - 1
            For Each level In levels
                mark = Story.Text.ToString().IndexOf(vbCr, mark + 1)
                Story.Props(mark)("P.Style") = "目次 " & level
            Next
        End Sub

        Public Sub Delete()
            Range.Delete()
        End Sub

        Friend UseHeadingStyles As Boolean = True
        ' The \t switch: "style,level,style,level...".
        Friend AddedStyles As String = ""

        ' A paragraph's TOC level: its heading level within Upper..Lower when heading styles are
        ' used, or the level AddedStyles gives its style; 0 when it is left out.
        Private Function EntryLevel(p As Paragraph) As Integer
            Dim level = 0
            If UseHeadingStyles AndAlso p.OutlineLevel >= UpperHeadingLevel AndAlso p.OutlineLevel <= LowerHeadingLevel Then level = p.OutlineLevel
            Dim parts = AddedStyles.Split(","c)
            For i = 0 To parts.Length - 2 Step 2
                If parts(i).Trim() = DirectCast(p.Style, Style).NameLocal Then level = CInt(parts(i + 1))
            Next
            Return level
        End Function
    End Class

    Public Class TablesOfContents
        Implements IEnumerable
        Private ReadOnly doc As Document
        Private ReadOnly items As List(Of Object)
        Friend Sub New(doc As Document)
            Me.doc = doc
            items = doc.MainStory.ValuesOf("TOC", 0, doc.MainStory.Length)
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As TableOfContents
            Get
                Return items(Index - 1)
            End Get
        End Property
        Public Function Add(Range As Range, Optional UseHeadingStyles As Object = Nothing, Optional UpperHeadingLevel As Object = Nothing, Optional LowerHeadingLevel As Object = Nothing,
                            Optional UseFields As Object = Nothing, Optional TableID As Object = Nothing, Optional RightAlignPageNumbers As Object = Nothing,
                            Optional IncludePageNumbers As Object = Nothing, Optional AddedStyles As Object = Nothing, Optional UseHyperlinks As Object = Nothing,
                            Optional HidePageNumbersInWeb As Object = Nothing, Optional UseOutlineLevels As Object = Nothing) As TableOfContents
            ' UseFields, TableID, UseHyperlinks, HidePageNumbersInWeb and UseOutlineLevels are
            ' ignored. Entries are never links here, and Word's UseOutlineLevels choice has no
            ' effect on which paragraphs are listed.
            Dim toc As New TableOfContents With {.Story = doc.MainStory}
            If UseHeadingStyles IsNot Nothing Then toc.UseHeadingStyles = CBool(UseHeadingStyles)
            If AddedStyles IsNot Nothing Then toc.AddedStyles = CStr(AddedStyles)
            If UpperHeadingLevel IsNot Nothing Then toc.UpperHeadingLevel = CInt(UpperHeadingLevel)
            If LowerHeadingLevel IsNot Nothing Then toc.LowerHeadingLevel = CInt(LowerHeadingLevel)
            If RightAlignPageNumbers IsNot Nothing Then toc.RightAlignPageNumbers = CBool(RightAlignPageNumbers)
            If IncludePageNumbers IsNot Nothing Then toc.IncludePageNumbers = CBool(IncludePageNumbers)
            doc.MainStory.Replace(Range.Start, Range.End, vbCr)
            doc.MainStory.Props(Range.Start)("TOC") = toc
            toc.Update()
            Return toc
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function

        ' The format (Classic, Formal ...) of the document's tables of contents.
        Public Property Format As WdTocFormat
            Get
                Return doc.TocFormat
            End Get
            Set(value As WdTocFormat)
                doc.TocFormat = value
            End Set
        End Property
    End Class

    ' The runs of characters marked as spelling errors.
    Public Class ProofreadingErrors
        Implements IEnumerable
        Private ReadOnly items As New List(Of Range)
        Friend Sub New(range As Range)
            Dim story = range.Story, s = -1
            For i = range.Start To range.End
                Dim marked = i < range.End AndAlso story.Props(i).ContainsKey("SpellingError")
                If marked AndAlso s < 0 Then s = i
                If Not marked AndAlso s >= 0 Then items.Add(New Range(story, s, i)) : s = -1
            Next
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Range
            Get
                Return items(Index - 1)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    <Serializable>
    Public Class ThreeDFormat
        Public ReadOnly Property PresetCamera As Microsoft.Office.Core.MsoPresetCamera = Microsoft.Office.Core.MsoPresetCamera.msoCameraOrthographicFront
        Public Sub SetPresetCamera(PresetCamera As Microsoft.Office.Core.MsoPresetCamera)
            _PresetCamera = PresetCamera
        End Sub
    End Class

    <Serializable>
    Public Class WrapFormat
        Public Property Type As WdWrapType = WdWrapType.wdWrapNone
    End Class

    <Serializable>
    Public Class SoftEdgeFormat
        Public Property Radius As Single
    End Class

    <Serializable>
    Public Class ShadowFormat
        Public Property Visible As Integer = Microsoft.Office.Core.MsoTriState.msoFalse
        Public Property OffsetX As Single
        Public Property OffsetY As Single
    End Class

End Namespace

' The Office types behind SmartArt.
Namespace Microsoft.Office.Core

    ' Stand-in note: a layout is only its number in the gallery.
    <Serializable>
    Public Class SmartArtLayout
        Public ReadOnly Property Id As String
        Friend Sub New(id As String)
            Me.Id = id
        End Sub
    End Class

    Public Class SmartArtLayouts
        Default Public ReadOnly Property Item(Index As Object) As SmartArtLayout
            Get
                ' Any index gives a layout in this stub, even one the gallery does not have.
                ' Office raises an error for an index outside its layouts.
                Return New SmartArtLayout(CStr(Index))
            End Get
        End Property
    End Class

    ' A SmartArt graphic's data model: a tree of nodes, first-level nodes at the top.
    <Serializable>
    Public Class SmartArt
        Friend ReadOnly Roots As New List(Of SmartArtNode)
        Public ReadOnly Property Layout As SmartArtLayout
        Friend Sub New(layout As SmartArtLayout)
            Me.Layout = layout
        End Sub
        ' Every node, each before the nodes below it.
        Public ReadOnly Property AllNodes As SmartArtNodes
            Get
                Dim all As New List(Of SmartArtNode)
                Dim visit As Action(Of List(Of SmartArtNode)) = Sub(level)
                                                                    For Each n In level
                                                                        all.Add(n)
                                                                        visit(n.Children)
                                                                    Next
                                                                End Sub
                visit(Roots)
                Return New SmartArtNodes(Me, Nothing, all)
            End Get
        End Property
        Public ReadOnly Property Nodes As SmartArtNodes
            Get
                Return New SmartArtNodes(Me, Nothing, Roots.ToList())
            End Get
        End Property
    End Class

    Public Class SmartArtNodes
        Implements IEnumerable
        Private ReadOnly art As SmartArt
        Private ReadOnly parent As SmartArtNode
        Private ReadOnly items As List(Of SmartArtNode)
        Friend Sub New(art As SmartArt, parent As SmartArtNode, items As List(Of SmartArtNode))
            Me.art = art
            Me.parent = parent
            Me.items = items
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Object) As SmartArtNode
            Get
                Return items(CInt(Index) - 1)
            End Get
        End Property
        ' A new node, last of the nodes under this collection's parent (first-level for AllNodes).
        Public Function Add() As SmartArtNode
            Dim node As New SmartArtNode(art, parent)
            If parent Is Nothing Then art.Roots.Add(node) Else parent.Children.Add(node)
            Return node
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    <Serializable>
    Public Class SmartArtNode
        Friend ReadOnly Art As SmartArt
        Friend Parent As SmartArtNode
        Friend ReadOnly Children As New List(Of SmartArtNode)
        Friend Text As String = ""
        Friend Sub New(art As SmartArt, parent As SmartArtNode)
            Me.Art = art
            Me.Parent = parent
        End Sub
        Private ReadOnly Property Siblings As List(Of SmartArtNode)
            Get
                Return If(Parent Is Nothing, Art.Roots, Parent.Children)
            End Get
        End Property
        Public ReadOnly Property Level As Integer
            Get
                Return If(Parent Is Nothing, 1, Parent.Level + 1)
            End Get
        End Property
        Public ReadOnly Property Nodes As SmartArtNodes
            Get
                Return New SmartArtNodes(Art, Me, Children.ToList())
            End Get
        End Property
        Public ReadOnly Property TextFrame2 As TextFrame2
            Get
                Return New TextFrame2(Me)
            End Get
        End Property
        ' Below: the last node under this one; Above: a node between this one and its parent;
        ' Before or After (the default): a node beside this one.
        Public Function AddNode(Optional Position As MsoSmartArtNodePosition = MsoSmartArtNodePosition.msoSmartArtNodeDefault, Optional Type As MsoSmartArtNodeType = MsoSmartArtNodeType.msoSmartArtNodeTypeDefault) As SmartArtNode
            Select Case Position
                Case MsoSmartArtNodePosition.msoSmartArtNodeBelow
                    Dim child As New SmartArtNode(Art, Me)
                    Children.Add(child)
                    Return child
                Case MsoSmartArtNodePosition.msoSmartArtNodeAbove
                    Dim above As New SmartArtNode(Art, Parent)
                    Siblings(Siblings.IndexOf(Me)) = above
                    above.Children.Add(Me)
                    Parent = above
                    Return above
                Case Else
                    Dim beside As New SmartArtNode(Art, Parent)
                    Siblings.Insert(Siblings.IndexOf(Me) + If(Position = MsoSmartArtNodePosition.msoSmartArtNodeBefore, 0, 1), beside)
                    Return beside
            End Select
        End Function
        ' The nodes below a deleted node move up into its place.
        Public Sub Delete()
            Dim at = Siblings.IndexOf(Me)
            Siblings.RemoveAt(at)
            For Each child In Children
                child.Parent = Parent
            Next
            Siblings.InsertRange(at, Children)
            Children.Clear()
        End Sub
    End Class

    Public Class TextFrame2
        Private ReadOnly node As SmartArtNode
        Friend Sub New(node As SmartArtNode)
            Me.node = node
        End Sub
        Public ReadOnly Property TextRange As TextRange2
            Get
                Return New TextRange2(node)
            End Get
        End Property
        Public ReadOnly Property HasText As MsoTriState
            Get
                Return If(node.Text = "", MsoTriState.msoFalse, MsoTriState.msoTrue)
            End Get
        End Property
    End Class

    Public Class TextRange2
        Private ReadOnly node As SmartArtNode
        Friend Sub New(node As SmartArtNode)
            Me.node = node
        End Sub
        Public Property Text As String
            Get
                Return node.Text
            End Get
            Set(value As String)
                node.Text = value
            End Set
        End Property
    End Class

End Namespace
