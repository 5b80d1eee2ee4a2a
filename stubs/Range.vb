' Part of the Word stand-in (see README): Range and Find, character formatting (Font, FillFormat,
' ColorFormat) and paragraphs, all views on a Story.
Namespace Microsoft.Office.Interop.Word

    <Serializable>
    Public Class Range
        Friend Story As Story
        Private startPos As Integer
        Private endPos As Integer
        <NonSerialized> Private findObject As Find

        Friend Sub New(story As Story, start As Integer, [end] As Integer)
            Me.Story = story
            SetRange(start, [end])
        End Sub

        Public Property Start As Integer
            Get
                Return startPos
            End Get
            Set(value As Integer)
                startPos = Math.Max(0, Math.Min(value, Story.Length))
                If endPos < startPos Then endPos = startPos
            End Set
        End Property

        Public Property [End] As Integer
            Get
                Return endPos
            End Get
            Set(value As Integer)
                endPos = Math.Max(0, Math.Min(value, Story.Length))
                If startPos > endPos Then startPos = endPos
            End Set
        End Property

        Public Sub SetRange(Start As Integer, [End] As Integer)
            startPos = Math.Max(0, Math.Min(Start, Story.Length))
            endPos = Math.Max(startPos, Math.Min([End], Story.Length))
        End Sub

        Public Overridable Property Text As String
            Get
                Return Story.Slice(startPos, endPos)
            End Get
            Set(value As String)
                ' A cell's range keeps its end-of-cell mark, as in Word.
                Dim kept = If(endPos - startPos >= 2 AndAlso Story.Slice(endPos - 2, endPos) = vbCr & Chr(7) AndAlso Story.CharProps(startPos).ContainsKey("T"), 2, 0)
                Story.Replace(startPos, endPos - kept, value)
                endPos = Math.Min(startPos + value.Length + kept, Story.Length)
            End Set
        End Property

        Public ReadOnly Property Document As Document
            Get
                Return Story.Doc
            End Get
        End Property

        Public ReadOnly Property StoryType As WdStoryType
            Get
                Return Story.StoryType
            End Get
        End Property

        Public Sub InsertAfter(Text As String)
            Story.Replace(endPos, endPos, Text)
            endPos += Text.Length
        End Sub

        Public Sub InsertBefore(Text As String)
            Story.Replace(startPos, startPos, Text)
            endPos += Text.Length
        End Sub

        Public Sub InsertParagraphAfter()
            InsertAfter(vbCr)
        End Sub

        ' A page or column break is a Chr(12) in the text; a section break also ends the paragraph
        ' and the section, whose settings it carries (those of the section before it).
        Public Sub InsertBreak(Optional Type As Object = WdBreakType.wdPageBreak)
            ' Every break type is written as Chr(12) in this stub, including line breaks, whereas
            ' Word inserts a manual line break as Chr(11).
            Story.Replace(startPos, endPos, Chr(12))
            If CInt(Type) <> WdBreakType.wdPageBreak AndAlso CInt(Type) <> WdBreakType.wdColumnBreak AndAlso CInt(Type) <> WdBreakType.wdLineBreak Then
                Dim copy = Document.CloneData(Story.Doc.SectionAt(startPos + 1).Data)
                copy.BreakType = CInt(Type)
                Story.Props(startPos)("SB") = copy
            End If
            endPos = startPos + 1
        End Sub

        Public Function Delete() As Integer
            Dim n = endPos - startPos
            Story.Replace(startPos, endPos, "")
            endPos = startPos
            Return n
        End Function

        Public Sub Collapse(Optional Direction As Object = WdCollapseDirection.wdCollapseStart)
            If CInt(Direction) = WdCollapseDirection.wdCollapseEnd Then startPos = endPos Else endPos = startPos
        End Sub

        Public Overridable Sub [Select]()
            If Story.Doc Is Nothing Then Return
            ' The selection moves into the range's story (a footnote, a header ...).
            Story.Doc.ActiveWindow.Selection.Story = Story
            Story.Doc.ActiveWindow.Selection.SetRange(startPos, endPos)
        End Sub

        Public ReadOnly Property Find As Find
            Get
                If findObject Is Nothing Then findObject = New Find(Me)
                Return findObject
            End Get
        End Property

        ''' <summary>
        ''' Assigning a Font here does nothing, unlike Word, where setting Range.Font applies that
        ''' font's formatting to the range.
        ''' </summary>
        Public Property Font As Font
            Get
                Return New Font(New CharStore(Me))
            End Get
            Set(value As Font)
            End Set
        End Property

        ''' <summary>
        ''' Assigning a ParagraphFormat here does nothing, unlike Word, where setting it applies
        ''' that formatting to the range's paragraphs.
        ''' </summary>
        Public Property ParagraphFormat As ParagraphFormat
            Get
                Return New ParagraphFormat(Me)
            End Get
            Set(value As ParagraphFormat)
            End Set
        End Property

        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Return New Paragraphs(Story, startPos, endPos)
            End Get
        End Property

        Public Property Style As Object
            Get
                Return ParagraphFormat.Style
            End Get
            Set(value As Object)
                ParagraphFormat.Style = value
            End Set
        End Property

        ' The page of a position: one more than the page breaks (and new-page section breaks)
        ' before it in the main text.
        Public Function Information(Type As WdInformation) As Object
            Dim doc = Story.Doc
            Select Case Type
                Case WdInformation.wdActiveEndPageNumber, WdInformation.wdActiveEndAdjustedPageNumber
                    Return doc.PageOf(endPos)
                Case WdInformation.wdNumberOfPagesInDocument
                    Return doc.PageOf(doc.MainStory.Length)
                Case WdInformation.wdActiveEndSectionNumber
                    Return doc.SectionAt(endPos).Index
            End Select
            ' Every other WdInformation type gives wdUndefined in this stub, whereas Word returns
            ' the requested information.
            Return WdConstants.wdUndefined
        End Function

        ' Highlighting and fit-text width belong to characters, like the font.
        Public Property HighlightColorIndex As WdColorIndex
            Get
                Return New CharStore(Me).GetValue("HighlightColorIndex", WdColorIndex.wdNoHighlight)
            End Get
            Set(value As WdColorIndex)
                Call New CharStore(Me).SetValue("HighlightColorIndex", value)
            End Set
        End Property

        Public Property FitTextWidth As Single
            Get
                Return New CharStore(Me).GetValue("FitTextWidth", 0!)
            End Get
            Set(value As Single)
                Call New CharStore(Me).SetValue("FitTextWidth", value)
            End Set
        End Property
    End Class

    Public Class Find
        Private ReadOnly parent As Range
        Public Property Text As String = ""
        Public Property Forward As Boolean = True
        Public Property MatchCase As Boolean
        Public ReadOnly Property Replacement As New Replacement

        Friend Sub New(parent As Range)
            Me.parent = parent
        End Sub

        ' Searches the range's text from its start (to the end of the story when the range is
        ' collapsed); on a match the range becomes the match. With Replace, each match found is
        ' replaced by ReplaceWith.
        Public Function Execute(Optional FindText As Object = Nothing, Optional MatchCase As Object = Nothing, Optional MatchWholeWord As Object = Nothing,
                                Optional MatchWildcards As Object = Nothing, Optional MatchSoundsLike As Object = Nothing, Optional MatchAllWordForms As Object = Nothing,
                                Optional Forward As Object = Nothing, Optional Wrap As Object = Nothing, Optional Format As Object = Nothing,
                                Optional ReplaceWith As Object = Nothing, Optional Replace As Object = Nothing, Optional MatchKashida As Object = Nothing,
                                Optional MatchDiacritics As Object = Nothing, Optional MatchAlefHamza As Object = Nothing, Optional MatchControl As Object = Nothing) As Boolean
            ' Only FindText, MatchCase, ReplaceWith and Replace are read here; whole-word,
            ' wildcard, direction, wrap and format options, as well as the Forward property, are
            ' ignored, unlike Word, which applies them to the search.
            Dim what As String = If(FindText Is Nothing, Text, CStr(FindText))
            If String.IsNullOrEmpty(what) Then Return False
            Dim caseSensitive As Boolean = If(MatchCase Is Nothing, Me.MatchCase, CBool(MatchCase))
            Dim comparison = If(caseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim story = parent.Story
            Dim s = parent.Start
            Dim e = If(parent.End > parent.Start, parent.End, story.Length)
            Dim mode = If(Replace Is Nothing, WdReplace.wdReplaceNone, CInt(Replace))
            Dim replaceText = If(ReplaceWith Is Nothing, Replacement.Text, CStr(ReplaceWith))
            Dim found = False
            Do
                Dim at = story.Slice(s, e).IndexOf(what, comparison)
                If at < 0 Then Exit Do
                at += s
                found = True
                If mode = WdReplace.wdReplaceNone Then
                    parent.SetRange(at, at + what.Length)
                    Exit Do
                End If
                story.Replace(at, at + what.Length, replaceText)
                e += replaceText.Length - what.Length
                s = at + replaceText.Length
                parent.SetRange(at, s)
                If mode = WdReplace.wdReplaceOne Then Exit Do
            Loop
            Return found
        End Function

        Public Sub ClearFormatting()
        End Sub
    End Class

    Public Class Replacement
        Public Property Text As String = ""
        Public Sub ClearFormatting()
        End Sub
    End Class

    ' Character formatting of the characters behind a store.
    Public Class Font
        Friend ReadOnly Store As IStore
        Friend Sub New(store As IStore)
            Me.Store = store
        End Sub

        Public Property Bold As Integer
            Get
                Return Store.GetValue("Bold", 0)
            End Get
            Set(value As Integer)
                Store.SetValue("Bold", value)
            End Set
        End Property

        Public Property Italic As Integer
            Get
                Return Store.GetValue("Italic", 0)
            End Get
            Set(value As Integer)
                Store.SetValue("Italic", value)
            End Set
        End Property

        Public Property Size As Single
            Get
                Return Store.GetValue("Size", 10.5!)
            End Get
            Set(value As Single)
                Store.SetValue("Size", value)
            End Set
        End Property

        Public Property Spacing As Single
            Get
                Return Store.GetValue("Spacing", 0!)
            End Get
            Set(value As Single)
                Store.SetValue("Spacing", value)
            End Set
        End Property

        Public Property Underline As WdUnderline
            Get
                Return Store.GetValue("Underline", WdUnderline.wdUnderlineNone)
            End Get
            Set(value As WdUnderline)
                Store.SetValue("Underline", value)
            End Set
        End Property

        Public Property DoubleStrikeThrough As Integer
            Get
                Return Store.GetValue("DoubleStrikeThrough", 0)
            End Get
            Set(value As Integer)
                Store.SetValue("DoubleStrikeThrough", value)
            End Set
        End Property

        Public Property StrikeThrough As Integer
            Get
                Return Store.GetValue("StrikeThrough", 0)
            End Get
            Set(value As Integer)
                Store.SetValue("StrikeThrough", value)
            End Set
        End Property

        Public Property ColorIndex As WdColorIndex
            Get
                Return Store.GetValue("ColorIndex", WdColorIndex.wdAuto)
            End Get
            Set(value As WdColorIndex)
                Store.SetValue("ColorIndex", value)
            End Set
        End Property

        Public Property Name As String
            Get
                Return Store.GetValue("Name", "ＭＳ 明朝")
            End Get
            Set(value As String)
                Store.SetValue("Name", value)
            End Set
        End Property

        Public ReadOnly Property Fill As FillFormat
            Get
                Return New FillFormat(Store, "Fill.")
            End Get
        End Property

        Public Property EmphasisMark As WdEmphasisMark
            Get
                Return Store.GetValue("EmphasisMark", WdEmphasisMark.wdEmphasisMarkNone)
            End Get
            Set(value As WdEmphasisMark)
                Store.SetValue("EmphasisMark", value)
            End Set
        End Property

        Public Property NameFarEast As String
            Get
                Return Store.GetValue("NameFarEast", "ＭＳ 明朝")
            End Get
            Set(value As String)
                Store.SetValue("NameFarEast", value)
            End Set
        End Property

        Public Property Color As WdColor
            Get
                Return Store.GetValue("Color", WdColor.wdColorAutomatic)
            End Get
            Set(value As WdColor)
                Store.SetValue("Color", value)
            End Set
        End Property

        ' The text outline (Word 2010).
        Public ReadOnly Property Line As LineFormat
            Get
                Return New LineFormat(Store, "Line.")
            End Get
        End Property
    End Class

    ' A fill: of characters (Font.Fill) or of a plain object such as the page background.
    Public Class FillFormat
        Private ReadOnly store As IStore
        Private ReadOnly prefix As String
        Friend Sub New(store As IStore, prefix As String)
            Me.store = store
            Me.prefix = prefix
        End Sub

        Public Property Visible As Integer
            Get
                Return store.GetValue(prefix & "Visible", Microsoft.Office.Core.MsoTriState.msoTrue)
            End Get
            Set(value As Integer)
                store.SetValue(prefix & "Visible", value)
            End Set
        End Property

        Public ReadOnly Property Type As Microsoft.Office.Core.MsoFillType
            Get
                Return store.GetValue(prefix & "Type", Microsoft.Office.Core.MsoFillType.msoFillSolid)
            End Get
        End Property

        Public ReadOnly Property ForeColor As ColorFormat
            Get
                Return New ColorFormat(store, prefix & "ForeColor.")
            End Get
        End Property

        Public Sub Solid()
            store.SetValue(prefix & "Type", Microsoft.Office.Core.MsoFillType.msoFillSolid)
        End Sub

        Public Sub OneColorGradient(Style As Integer, [Variant] As Integer, Degree As Single)
            ' Style, Variant and Degree are ignored in this stub; only the fill type changes,
            ' whereas Word builds the gradient from them.
            store.SetValue(prefix & "Type", Microsoft.Office.Core.MsoFillType.msoFillGradient)
        End Sub

        Public Sub TwoColorGradient(Style As Integer, [Variant] As Integer)
            ' Style and Variant are ignored in this stub; only the fill type changes, whereas Word
            ' builds the gradient from them.
            store.SetValue(prefix & "Type", Microsoft.Office.Core.MsoFillType.msoFillGradient)
        End Sub

        ' The picture effects of a picture's fill, in order ("21;...").
        Public ReadOnly Property PictureEffects As Microsoft.Office.Core.PictureEffects
            Get
                Return New Microsoft.Office.Core.PictureEffects(store, prefix & "PictureEffects")
            End Get
        End Property
    End Class

    Public Class ColorFormat
        Private ReadOnly store As IStore
        Private ReadOnly prefix As String
        Friend Sub New(store As IStore, prefix As String)
            Me.store = store
            Me.prefix = prefix
        End Sub

        Public Property RGB As Integer
            Get
                Return store.GetValue(prefix & "RGB", 0)
            End Get
            Set(value As Integer)
                store.SetValue(prefix & "RGB", value)
            End Set
        End Property

        Public Property ObjectThemeColor As WdThemeColorIndex
            Get
                Return store.GetValue(prefix & "ObjectThemeColor", WdThemeColorIndex.wdNotThemeColor)
            End Get
            Set(value As WdThemeColorIndex)
                store.SetValue(prefix & "ObjectThemeColor", value)
            End Set
        End Property

        Public Property SchemeColor As Integer
            Get
                Return store.GetValue(prefix & "SchemeColor", 0)
            End Get
            Set(value As Integer)
                store.SetValue(prefix & "SchemeColor", value)
            End Set
        End Property

        Public Property TintAndShade As Single
            Get
                Return store.GetValue(prefix & "TintAndShade", 0!)
            End Get
            Set(value As Single)
                store.SetValue(prefix & "TintAndShade", value)
            End Set
        End Property
    End Class

    ' Paragraph formatting of the paragraphs a range touches; a mixed value reads as wdUndefined.
    Public Class ParagraphFormat
        Friend ReadOnly Store As IStore
        Friend ReadOnly Owner As Range
        Friend Sub New(range As Range)
            Owner = range
            Store = New ParagraphStore(range)
        End Sub

        Private Function GetP(key As String, defaultValue As Object) As Object
            Return Store.GetValue("P." & key, defaultValue)
        End Function

        Private Sub SetP(key As String, value As Object)
            Store.SetValue("P." & key, value)
        End Sub

        Public Property LeftIndent As Single
            Get
                Return GetP("LeftIndent", 0!)
            End Get
            Set(value As Single)
                SetP("LeftIndent", value)
            End Set
        End Property

        Public Property RightIndent As Single
            Get
                Return GetP("RightIndent", 0!)
            End Get
            Set(value As Single)
                SetP("RightIndent", value)
            End Set
        End Property

        Public Property FirstLineIndent As Single
            Get
                Return GetP("FirstLineIndent", 0!)
            End Get
            Set(value As Single)
                SetP("FirstLineIndent", value)
            End Set
        End Property

        Public Property CharacterUnitFirstLineIndent As Single
            Get
                Return GetP("CharacterUnitFirstLineIndent", 0!)
            End Get
            Set(value As Single)
                SetP("CharacterUnitFirstLineIndent", value)
            End Set
        End Property

        Public Property CharacterUnitLeftIndent As Single
            Get
                Return GetP("CharacterUnitLeftIndent", 0!)
            End Get
            Set(value As Single)
                SetP("CharacterUnitLeftIndent", value)
            End Set
        End Property

        Public Property LineUnitBefore As Single
            Get
                Return GetP("LineUnitBefore", 0!)
            End Get
            Set(value As Single)
                SetP("LineUnitBefore", value)
            End Set
        End Property

        Public Property LineUnitAfter As Single
            Get
                Return GetP("LineUnitAfter", 0!)
            End Get
            Set(value As Single)
                SetP("LineUnitAfter", value)
            End Set
        End Property

        Public Property SpaceBefore As Single
            Get
                Return GetP("SpaceBefore", 0!)
            End Get
            Set(value As Single)
                SetP("SpaceBefore", value)
            End Set
        End Property

        Public Property SpaceAfter As Single
            Get
                Return GetP("SpaceAfter", 0!)
            End Get
            Set(value As Single)
                SetP("SpaceAfter", value)
            End Set
        End Property

        Public Property LineSpacing As Single
            Get
                Return GetP("LineSpacing", 12.0!)
            End Get
            Set(value As Single)
                SetP("LineSpacing", value)
            End Set
        End Property

        Public Property LineSpacingRule As WdLineSpacing
            Get
                Return GetP("LineSpacingRule", WdLineSpacing.wdLineSpaceSingle)
            End Get
            Set(value As WdLineSpacing)
                SetP("LineSpacingRule", value)
            End Set
        End Property

        Public Property Alignment As WdParagraphAlignment
            Get
                Return GetP("Alignment", WdParagraphAlignment.wdAlignParagraphJustify)
            End Get
            Set(value As WdParagraphAlignment)
                SetP("Alignment", value)
            End Set
        End Property

        Public Property KeepTogether As Integer
            Get
                Return GetP("KeepTogether", 0)
            End Get
            Set(value As Integer)
                SetP("KeepTogether", value)
            End Set
        End Property

        Public Property KeepWithNext As Integer
            Get
                Return GetP("KeepWithNext", 0)
            End Get
            Set(value As Integer)
                SetP("KeepWithNext", value)
            End Set
        End Property

        Public Property PageBreakBefore As Integer
            Get
                Return GetP("PageBreakBefore", 0)
            End Get
            Set(value As Integer)
                SetP("PageBreakBefore", value)
            End Set
        End Property

        Public Property WidowControl As Integer
            Get
                Return GetP("WidowControl", -1)
            End Get
            Set(value As Integer)
                SetP("WidowControl", value)
            End Set
        End Property

        Public Property FarEastLineBreakControl As Integer
            Get
                Return GetP("FarEastLineBreakControl", -1)
            End Get
            Set(value As Integer)
                SetP("FarEastLineBreakControl", value)
            End Set
        End Property

        Public Property Hyphenation As Integer
            Get
                Return GetP("Hyphenation", -1)
            End Get
            Set(value As Integer)
                SetP("Hyphenation", value)
            End Set
        End Property

        ' A paragraph's style is held by its local name; a heading style gives its outline level.
        Public Property Style As Object
            Get
                Dim name = GetP("Style", "標準")
                If TypeOf name Is WdConstants Then Return Nothing
                Return New Style(CStr(name))
            End Get
            Set(value As Object)
                SetP("Style", Microsoft.Office.Interop.Word.Style.NameFrom(value))
            End Set
        End Property

        Public Property OutlineLevel As WdOutlineLevel
            Get
                Dim styleName = CStr(GetP("Style", "標準"))
                Dim fromStyle = WdOutlineLevel.wdOutlineLevelBodyText
                If styleName.StartsWith("見出し ") Then fromStyle = CInt(styleName.Substring(4))
                Return GetP("OutlineLevel", fromStyle)
            End Get
            Set(value As WdOutlineLevel)
                SetP("OutlineLevel", value)
            End Set
        End Property

        Public ReadOnly Property Shading As Shading
            Get
                Return New Shading(New PrefixStore(Store, "P.Shading."))
            End Get
        End Property

        Public ReadOnly Property TabStops As TabStops
            Get
                Return New TabStops(Store)
            End Get
        End Property

        Public Property CharacterUnitRightIndent As Single
            Get
                Return GetP("CharacterUnitRightIndent", 0!)
            End Get
            Set(value As Single)
                SetP("CharacterUnitRightIndent", value)
            End Set
        End Property
    End Class

    Public Class Style
        Public ReadOnly Property NameLocal As String
        Friend Sub New(name As String)
            NameLocal = name
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return NameLocal
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return NameLocal
        End Function
        ' The local name of a style given as a name, a Style or a WdBuiltinStyle.
        Friend Shared Function NameFrom(value As Object) As String
            If TypeOf value Is Style Then Return DirectCast(value, Style).NameLocal
            If TypeOf value Is String Then Return value
            Dim id = CInt(value)
            If id = WdBuiltinStyle.wdStyleNormal Then Return "標準"
            If id <= WdBuiltinStyle.wdStyleHeading1 AndAlso id >= WdBuiltinStyle.wdStyleHeading9 Then Return "見出し " & (-id - 1)
            Return CStr(value)
        End Function

        ' Set when the style comes from a document's Styles: that document keeps its list formatting.
        Friend Doc As Document
        Public ReadOnly Property ListTemplate As ListTemplate
            Get
                If Doc Is Nothing OrElse Not Doc.StyleLists.ContainsKey(NameLocal) Then Return Nothing
                Return Doc.StyleLists(NameLocal)
            End Get
        End Property
        Public Sub LinkToListTemplate(ListTemplate As ListTemplate, Optional ListLevelNumber As Object = Nothing)
            ' ListLevelNumber is ignored in this stub, whereas Word links the style to that level
            ' of the list template.
            If ListTemplate Is Nothing Then Doc.StyleLists.Remove(NameLocal) Else Doc.StyleLists(NameLocal) = ListTemplate
        End Sub
    End Class

    Public Class Paragraph
        Inherits ParagraphFormat
        Friend Sub New(range As Range)
            MyBase.New(range)
        End Sub
        Public ReadOnly Property Range As Range
            Get
                Return New Range(Owner.Story, Owner.Start, Owner.End)
            End Get
        End Property
        Public ReadOnly Property Format As ParagraphFormat
            Get
                Return Me
            End Get
        End Property
    End Class

    Public Class Paragraphs
        Implements IEnumerable
        Private ReadOnly story As Story
        Private ReadOnly spans As List(Of Integer())
        Friend Sub New(story As Story, start As Integer, [end] As Integer)
            Me.story = story
            spans = story.ParagraphSpans().Where(Function(p) p(1) > start AndAlso (p(0) < [end] OrElse p(0) = start)).ToList()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return spans.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Paragraph
            Get
                Dim span = spans(Index - 1)
                Return New Paragraph(New Range(story, span(0), span(1)))
            End Get
        End Property
        Public ReadOnly Property First As Paragraph
            Get
                Return Item(1)
            End Get
        End Property
        Public ReadOnly Property Last As Paragraph
            Get
                Return Item(Count)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    ' The tab stops of the paragraphs behind a paragraph format, kept on their marks as one value
    ' ("P.TabStops": position|alignment|leader;... by position), so alike paragraphs read alike.
    Public Class TabStops
        Implements IEnumerable
        Private ReadOnly store As IStore
        Friend Sub New(store As IStore)
            Me.store = store
        End Sub
        Friend Function Stops() As List(Of Single())
            Dim list As New List(Of Single())
            Dim v = store.GetValue("P.TabStops", "")
            If TypeOf v Is String Then
                For Each s In CStr(v).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                    list.Add(s.Split("|"c).Select(Function(x) Single.Parse(x, Globalization.CultureInfo.InvariantCulture)).ToArray())
                Next
            End If
            Return list
        End Function
        Friend Sub SetStops(list As List(Of Single()))
            store.SetValue("P.TabStops", String.Join(";", list.OrderBy(Function(t) t(0)).Select(Function(t) String.Join("|", t.Select(Function(x) x.ToString("R", Globalization.CultureInfo.InvariantCulture))))))
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return Stops().Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Object) As TabStop
            Get
                Return New TabStop(Me, Stops()(CInt(Index) - 1)(0))
            End Get
        End Property
        ' A stop at a position replaces the one already there.
        Public Function Add(Position As Single, Optional Alignment As Object = Nothing, Optional Leader As Object = Nothing) As TabStop
            Dim list = Stops()
            list.RemoveAll(Function(t) t(0) = Position)
            list.Add({Position, If(Alignment Is Nothing, 0, CInt(Alignment)), If(Leader Is Nothing, 0, CInt(Leader))})
            SetStops(list)
            Return New TabStop(Me, Position)
        End Function
        Public Sub ClearAll()
            SetStops(New List(Of Single()))
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class TabStop
        Private ReadOnly owner As TabStops
        Private at As Single
        Friend Sub New(owner As TabStops, position As Single)
            Me.owner = owner
            at = position
        End Sub
        Private Function Value(i As Integer) As Single
            Return owner.Stops().First(Function(t) t(0) = at)(i)
        End Function
        Private Sub Change(i As Integer, v As Single)
            Dim list = owner.Stops()
            list.First(Function(t) t(0) = at)(i) = v
            owner.SetStops(list)
            If i = 0 Then at = v
        End Sub
        Public Property Position As Single
            Get
                Return Value(0)
            End Get
            Set(value As Single)
                Change(0, value)
            End Set
        End Property
        Public Property Alignment As WdTabAlignment
            Get
                Return CInt(Value(1))
            End Get
            Set(value As WdTabAlignment)
                Change(1, value)
            End Set
        End Property
        Public Property Leader As WdTabLeader
            Get
                Return CInt(Value(2))
            End Get
            Set(value As WdTabLeader)
                Change(2, value)
            End Set
        End Property
        Public Sub Clear()
            Dim list = owner.Stops()
            list.RemoveAll(Function(t) t(0) = at)
            owner.SetStops(list)
        End Sub
    End Class

    ' A line: the outline of characters (Font.Line).
    Public Class LineFormat
        Private ReadOnly store As IStore
        Private ReadOnly prefix As String
        Friend Sub New(store As IStore, prefix As String)
            Me.store = store
            Me.prefix = prefix
        End Sub
        Public Property Visible As Integer
            Get
                Return store.GetValue(prefix & "Visible", Microsoft.Office.Core.MsoTriState.msoFalse)
            End Get
            Set(value As Integer)
                store.SetValue(prefix & "Visible", value)
            End Set
        End Property
        Public Property Style As Microsoft.Office.Core.MsoLineStyle
            Get
                Return store.GetValue(prefix & "Style", Microsoft.Office.Core.MsoLineStyle.msoLineSingle)
            End Get
            Set(value As Microsoft.Office.Core.MsoLineStyle)
                store.SetValue(prefix & "Style", value)
            End Set
        End Property
        Public Property Weight As Single
            Get
                Return store.GetValue(prefix & "Weight", 0.75!)
            End Get
            Set(value As Single)
                store.SetValue(prefix & "Weight", value)
            End Set
        End Property
        Public ReadOnly Property ForeColor As ColorFormat
            Get
                Return New ColorFormat(store, prefix & "ForeColor.")
            End Get
        End Property
    End Class

    ' A document's styles by name or WdBuiltinStyle.
    Public Class Styles
        Private ReadOnly doc As Document
        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub
        Default Public ReadOnly Property Item(Index As Object) As Style
            Get
                ' Any name or identifier gives a Style in this stub, whereas Word raises an error
                ' when the document has no such style.
                Return New Style(Style.NameFrom(Index)) With {.Doc = doc}
            End Get
        End Property
    End Class
End Namespace

Namespace Microsoft.Office.Core
    ' The picture effects of a fill, kept as their types in order ("21;...").
    Public Class PictureEffects
        Implements IEnumerable
        Private ReadOnly store As Microsoft.Office.Interop.Word.IStore
        Private ReadOnly key As String
        Friend Sub New(store As Microsoft.Office.Interop.Word.IStore, key As String)
            Me.store = store
            Me.key = key
        End Sub
        Friend Function Types() As List(Of MsoPictureEffectType)
            Return CStr(store.GetValue(key, "")).Split({";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) CType(CInt(s), MsoPictureEffectType)).ToList()
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return Types().Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As PictureEffect
            Get
                Return New PictureEffect(Types()(Index - 1))
            End Get
        End Property
        ' Adds an effect at Position (1-based), or last for -1.
        Public Function Insert(EffectType As MsoPictureEffectType, Optional Position As Integer = -1) As PictureEffect
            Dim list = Types()
            list.Insert(If(Position < 1 OrElse Position > list.Count, list.Count, Position - 1), EffectType)
            store.SetValue(key, String.Join(";", list.Select(Function(t) CInt(t))))
            Return New PictureEffect(EffectType)
        End Function
        Public Sub Delete(Index As Integer)
            Dim list = Types()
            list.RemoveAt(Index - 1)
            store.SetValue(key, String.Join(";", list.Select(Function(t) CInt(t))))
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Types().Select(Function(t) New PictureEffect(t)).GetEnumerator()
        End Function
    End Class

    Public Class PictureEffect
        Public ReadOnly Property Type As MsoPictureEffectType
        Friend Sub New(type As MsoPictureEffectType)
            Me.Type = type
        End Sub
    End Class
End Namespace
