' Part of the Word stand-in (see README): a document, its sections, page setup, headers and
' footers, protection and properties. Save and SaveAs write the whole document in the stand-in's
' own serialized form; Documents.Open reads it back.
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' Imitates Word's Document together with its sections, page setup, headers, footers, borders
    ''' and theme objects, all built over an in-memory main story. Sections are rebuilt on each
    ''' access from the "SB" marks in that story, and the last section's data is held on the
    ''' document. Save, SaveAs and ExportAsFixedFormat each write the whole object graph with
    ''' BinaryFormatter rather than a Word file.
    ''' </summary>
    <Serializable>
    Public Class Document
        <NonSerialized> Friend App As Application
        Friend MainStory As Story
        Friend LastSection As SectionData
        Friend Password As String = ""
        Private protectionPassword As String = ""
        Private isProtected As Boolean
        Private fileName As String = ""
        Private documentName As String = ""
        Private ReadOnly properties As New Dictionary(Of String, Object)
        Friend ReadOnly CommentList As New List(Of Comment)
        Friend ReadOnly ListData As New Dictionary(Of Integer, ListTemplate)
        Friend ReadOnly TableData As New Dictionary(Of Integer, TableData)
        Friend NextId As Integer = 1

        Public ReadOnly Property ActiveWindow As Window
        Public ReadOnly Property MailMerge As MailMerge
        Public ReadOnly Property Shapes As New Shapes
        Public ReadOnly Property Background As New Shape
        Public Property ProtectionType As WdProtectionType = WdProtectionType.wdNoProtection
        Public Property EnforceStyle As Boolean
        Public Property AutoHyphenation As Boolean
        Public Property SpellingChecked As Boolean
        Public Property Saved As Boolean

        Friend Sub New()
            MainStory = New Story(Me, WdStoryType.wdMainTextStory, True)
            LastSection = New SectionData(Me)
            ActiveWindow = New Window(Me)
            MailMerge = New MailMerge(Me)
        End Sub

        Public Property Name As String
            Get
                Return documentName
            End Get
            Friend Set(value As String)
                documentName = value
            End Set
        End Property

        Public ReadOnly Property FullName As String
            Get
                Return If(fileName = "", documentName, fileName)
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return If(fileName = "", "", IO.Path.GetDirectoryName(fileName))
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return App
            End Get
        End Property

        Public ReadOnly Property Content As Range
            Get
                Return New Range(MainStory, 0, MainStory.Length)
            End Get
        End Property

        Public Function Range(Optional Start As Object = Nothing, Optional [End] As Object = Nothing) As Range
            Return New Range(MainStory, If(Start Is Nothing, 0, CInt(Start)), If([End] Is Nothing, MainStory.Length, CInt([End])))
        End Function

        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Return Content.Paragraphs
            End Get
        End Property

        Public ReadOnly Property Sections As Sections
            Get
                Return New Sections(Me)
            End Get
        End Property

        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return Sections(1).PageSetup
            End Get
        End Property

        Public ReadOnly Property HasPassword As Boolean
            Get
                Return Password <> ""
            End Get
        End Property

        Public Sub Activate()
            If App IsNot Nothing Then App.Documents.Active = Me
        End Sub

        Public Sub Protect(Type As WdProtectionType, Optional NoReset As Object = Nothing, Optional Password As Object = Nothing, Optional UseIRM As Object = Nothing, Optional EnforceStyleLock As Object = Nothing)
            ProtectionType = Type
            protectionPassword = If(Password Is Nothing, "", CStr(Password))
            If EnforceStyleLock IsNot Nothing Then EnforceStyle = CBool(EnforceStyleLock)
            isProtected = True
        End Sub

        ' Fails when the document is not protected, or when its protection password is not given.
        Public Sub Unprotect(Optional Password As Object = Nothing)
            If Not isProtected Then Throw New COMException("The document is not protected.")
            If protectionPassword <> "" AndAlso CStr(Password) <> protectionPassword Then Throw New COMException("The password is incorrect.")
            isProtected = False
            ProtectionType = WdProtectionType.wdNoProtection
        End Sub

        Public ReadOnly Property BuiltInDocumentProperties As DocumentProperties
            Get
                Return New DocumentProperties(Me, properties)
            End Get
        End Property

        Public Sub Save()
            ' Saving a document that has no file yet throws here, where Word instead shows its
            ' Save As dialog.
            If fileName = "" Then Throw New COMException("The document has not been saved yet.")
            Write(fileName)
        End Sub

        Public Sub SaveAs(Optional FileName As Object = Nothing, Optional FileFormat As Object = Nothing, Optional LockComments As Object = Nothing, Optional Password As Object = Nothing,
                          Optional AddToRecentFiles As Object = Nothing, Optional WritePassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing,
                          Optional EmbedTrueTypeFonts As Object = Nothing, Optional SaveNativePictureFormat As Object = Nothing, Optional SaveFormsData As Object = Nothing,
                          Optional SaveAsAOCELetter As Object = Nothing, Optional Encoding As Object = Nothing, Optional InsertLineBreaks As Object = Nothing,
                          Optional AllowSubstitutions As Object = Nothing, Optional LineEnding As Object = Nothing, Optional AddBiDiMarks As Object = Nothing)
            Dim path = LocalPath(If(FileName Is Nothing, documentName, CStr(FileName)))
            If IO.Path.GetExtension(path) = "" Then path &= ".docx"
            If Password IsNot Nothing Then Me.Password = CStr(Password)
            If WritePassword IsNot Nothing Then WritePasswordValue = CStr(WritePassword)
            ' FileFormat is only recorded for SaveFormat. The file written is always this
            ' serialized form, never the format asked for, and most of the other options are
            ' ignored.
            If FileFormat IsNot Nothing Then SaveFormatValue = CInt(FileFormat)
            SetFile(path)
            Write(path)
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            ' Only wdSaveChanges saves. With wdPromptToSaveChanges, or with the argument left out,
            ' the document closes without saving, where Word would prompt the user.
            If SaveChanges IsNot Nothing AndAlso CInt(SaveChanges) = WdSaveOptions.wdSaveChanges Then Save()
            If App IsNot Nothing Then App.Documents.Detach(Me)
        End Sub

        Friend Sub SetFile(path As String)
            fileName = path
            documentName = IO.Path.GetFileName(path)
        End Sub

        Private Sub Write(path As String)
            Using stream = File.Create(path)
                Call New BinaryFormatter().Serialize(stream, Me)
            End Using
            Saved = True
        End Sub

        ' Paths may be written Windows-style; here they use this system's separator.
        Friend Shared Function LocalPath(path As String) As String
            Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

        Friend Shared Function CloneData(Of T)(value As T) As T
            Using stream As New MemoryStream
                Dim formatter As New BinaryFormatter()
                formatter.Serialize(stream, value)
                stream.Position = 0
                Return DirectCast(formatter.Deserialize(stream), T)
            End Using
        End Function

        ' The page of a main-text position: one more than the page breaks and new-page section
        ' breaks before it.
        Friend Function PageOf(position As Integer) As Integer
            Dim page = 1
            For i = 0 To Math.Min(position, MainStory.Length) - 1
                If MainStory.Text(i) = Chr(12) Then
                    Dim data As Object = Nothing
                    If Not MainStory.Props(i).TryGetValue("SB", data) OrElse DirectCast(data, SectionData).BreakType <> WdBreakType.wdSectionBreakContinuous Then page += 1
                End If
            Next
            Return page
        End Function

        Friend Function SectionAt(position As Integer) As Section
            Dim sections = Me.Sections
            For i = 1 To sections.Count
                If position < sections(i).Range.End Then Return sections(i)
            Next
            Return sections(sections.Count)
        End Function

        Private attachedTemplatePath As String = "Normal.dotm"

        ' The template the document is based on; set by its name or path, or by a Template.
        Public Property AttachedTemplate As Object
            Get
                Return New Template(attachedTemplatePath)
            End Get
            Set(value As Object)
                attachedTemplatePath = If(TypeOf value Is Template, DirectCast(value, Template).FullName, CStr(value))
            End Set
        End Property

        Public ReadOnly Property DocumentTheme As New Microsoft.Office.Core.OfficeTheme

        ' The write password (kept, as Word keeps it, with the saved file), the file format and
        ' the footnotes' number style.
        Friend WritePasswordValue As String = ""
        Friend SaveFormatValue As Integer = WdSaveFormat.wdFormatXMLDocument
        Friend FootnoteNumberStyle As WdNoteNumberStyle = WdNoteNumberStyle.wdNoteNumberStyleArabic

        Public ReadOnly Property WriteReserved As Boolean
            Get
                Return WritePasswordValue <> ""
            End Get
        End Property

        Public ReadOnly Property SaveFormat As Integer
            Get
                Return SaveFormatValue
            End Get
        End Property

        Public ReadOnly Property Hyperlinks As Hyperlinks
            Get
                Return Content.Hyperlinks
            End Get
        End Property

        Public ReadOnly Property Footnotes As Footnotes
            Get
                Return New Footnotes(Me)
            End Get
        End Property

        ' Writes the document to OutputFileName in the stand-in's own form; the document keeps its
        ' own name and file.
        Public Sub ExportAsFixedFormat(OutputFileName As String, ExportFormat As WdExportFormat, Optional OpenAfterExport As Boolean = False,
                                       Optional OptimizeFor As Object = Nothing, Optional Range As Object = Nothing, Optional From As Object = Nothing,
                                       Optional [To] As Object = Nothing, Optional Item As Object = Nothing, Optional IncludeDocProps As Boolean = False,
                                       Optional KeepIRM As Boolean = True, Optional CreateBookmarks As Object = Nothing, Optional DocStructureTags As Boolean = True,
                                       Optional BitmapMissingFonts As Boolean = True, Optional UseISO19005_1 As Boolean = False, Optional FixedFormatExtClassPtr As Object = Nothing)
            ' ExportFormat and every option after it are ignored. No PDF or XPS is produced, only
            ' the same serialized form SaveAs writes, and nothing is opened afterwards.
            Using stream = File.Create(LocalPath(OutputFileName))
                Call New BinaryFormatter().Serialize(stream, Me)
            End Using
        End Sub

        Friend TocFormat As WdTocFormat = WdTocFormat.wdTOCTemplate

        ' The list formatting of styles, by local name (Style.LinkToListTemplate).
        Friend ReadOnly StyleLists As New Dictionary(Of String, ListTemplate)

        Public ReadOnly Property Styles As Styles
            Get
                Return New Styles(Me)
            End Get
        End Property

        Public Property Final As Boolean

        ' A theme file (the stand-in reads it as its theme XML) gives the theme its name and, where
        ' it has them, its color, font and effect schemes.
        Public Sub ApplyDocumentTheme(FileName As String)
            DocumentTheme.Name = Microsoft.Office.Core.OfficeTheme.SchemeName(FileName, "a:theme")
            Try
                DocumentTheme.ThemeColorScheme.Load(FileName)
                DocumentTheme.ThemeFontScheme.Load(FileName)
                DocumentTheme.ThemeEffectScheme.Load(FileName)
            Catch ex As COMException
            End Try
        End Sub
    End Class

    Public Class DocumentProperties
        Private ReadOnly doc As Document
        Private ReadOnly values As Dictionary(Of String, Object)
        Friend Sub New(doc As Document, values As Dictionary(Of String, Object))
            Me.doc = doc
            Me.values = values
        End Sub
        Default Public ReadOnly Property Item(Index As Object) As DocumentProperty
            Get
                Return New DocumentProperty(doc, values, CStr(Index))
            End Get
        End Property
    End Class

    ' "Number of bytes" is the saved file's length; the other properties hold what is set.
    Public Class DocumentProperty
        Private ReadOnly doc As Document
        Private ReadOnly values As Dictionary(Of String, Object)
        Public ReadOnly Property Name As String
        Friend Sub New(doc As Document, values As Dictionary(Of String, Object), name As String)
            Me.doc = doc
            Me.values = values
            Me.Name = name
        End Sub
        Public Property Value As Object
            Get
                If Name = "Number of bytes" Then Return If(File.Exists(doc.FullName), New FileInfo(doc.FullName).Length, 0)
                Return If(values.ContainsKey(Name), values(Name), "")
            End Get
            Set(value As Object)
                values(Name) = value
            End Set
        End Property
    End Class

    ' What a section holds: its page setup, page borders, headers and footers.
    <Serializable>
    Friend Class SectionData
        Friend BreakType As Integer = WdBreakType.wdSectionBreakNextPage
        Friend ReadOnly PageSetup As New PageSetup
        Friend ReadOnly Borders As New Borders(4)
        Friend ReadOnly Headers As New Dictionary(Of Integer, HeaderFooter)
        Friend ReadOnly Footers As New Dictionary(Of Integer, HeaderFooter)
        Friend Sub New(doc As Document)
            For i = 1 To 3
                Headers(i) = New HeaderFooter(doc, If(i = 1, WdStoryType.wdPrimaryHeaderStory, If(i = 2, WdStoryType.wdFirstPageHeaderStory, WdStoryType.wdEvenPagesHeaderStory)), i = 1)
                Footers(i) = New HeaderFooter(doc, If(i = 1, WdStoryType.wdPrimaryFooterStory, If(i = 2, WdStoryType.wdFirstPageFooterStory, WdStoryType.wdEvenPagesFooterStory)), i = 1)
            Next
        End Sub
    End Class

    Public Class Sections
        Implements IEnumerable
        Private ReadOnly doc As Document
        Private ReadOnly breaks As New List(Of Integer)
        Friend Sub New(doc As Document)
            Me.doc = doc
            For i = 0 To doc.MainStory.Length - 1
                If doc.MainStory.Props(i).ContainsKey("SB") Then breaks.Add(i)
            Next
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return breaks.Count + 1
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Section
            Get
                If Index < 1 OrElse Index > Count Then Throw New COMException("The requested member of the collection does not exist.")
                Dim s = If(Index = 1, 0, breaks(Index - 2) + 1)
                Dim e = If(Index = Count, doc.MainStory.Length, breaks(Index - 1) + 1)
                Dim data = If(Index = Count, doc.LastSection, DirectCast(doc.MainStory.Props(breaks(Index - 1))("SB"), SectionData))
                Return New Section(doc, data, Index, s, e)
            End Get
        End Property
        Public ReadOnly Property First As Section
            Get
                Return Item(1)
            End Get
        End Property
        Public ReadOnly Property Last As Section
            Get
                Return Item(Count)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class Section
        Private ReadOnly doc As Document
        Friend ReadOnly Data As SectionData
        Public ReadOnly Property Index As Integer
        Private ReadOnly s As Integer, e As Integer
        Friend Sub New(doc As Document, data As SectionData, index As Integer, start As Integer, [end] As Integer)
            Me.doc = doc
            Me.Data = data
            Me.Index = index
            s = start
            e = [end]
        End Sub
        Public ReadOnly Property Range As Range
            Get
                Return New Range(doc.MainStory, s, e)
            End Get
        End Property
        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return Data.PageSetup
            End Get
        End Property
        Public ReadOnly Property Borders As Borders
            Get
                Return Data.Borders
            End Get
        End Property
        Public ReadOnly Property Headers As HeadersFooters
            Get
                Return New HeadersFooters(Data.Headers)
            End Get
        End Property
        Public ReadOnly Property Footers As HeadersFooters
            Get
                Return New HeadersFooters(Data.Footers)
            End Get
        End Property
    End Class

    Public Class HeadersFooters
        Private ReadOnly items As Dictionary(Of Integer, HeaderFooter)
        Friend Sub New(items As Dictionary(Of Integer, HeaderFooter))
            Me.items = items
        End Sub
        Default Public ReadOnly Property Item(Index As WdHeaderFooterIndex) As HeaderFooter
            Get
                Return items(Index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
    End Class

    <Serializable>
    Public Class HeaderFooter
        Friend ReadOnly Story As Story
        Public Property Exists As Boolean
        Public Property LinkToPrevious As Boolean
        Public ReadOnly Property PageNumbers As New PageNumbers
        Public ReadOnly Property Shapes As New Shapes
        Friend Sub New(doc As Document, type As WdStoryType, exists As Boolean)
            Story = New Story(doc, type, True)
            Me.Exists = exists
        End Sub
        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, 0, Story.Length)
            End Get
        End Property
    End Class

    <Serializable>
    Public Class PageNumbers
        Private numbers As Integer
        Public Property RestartNumberingAtSection As Boolean
        Public Property StartingNumber As Integer
        Public Property NumberStyle As WdPageNumberStyle = WdPageNumberStyle.wdPageNumberStyleArabic
        Public Property ShowFirstPageNumber As Boolean = True
        Public Property IncludeChapterNumber As Boolean
        Public Property ChapterPageSeparator As WdSeparatorType = WdSeparatorType.wdSeparatorHyphen
        Public ReadOnly Property Count As Integer
            Get
                Return numbers
            End Get
        End Property
        ''' <summary>
        ''' Word's Add inserts a page number into the header or footer and returns it; here it only
        ''' raises Count, ignores both arguments and returns nothing.
        ''' </summary>
        Public Sub Add(Optional PageNumberAlignment As Object = Nothing, Optional FirstPage As Object = Nothing)
            numbers += 1
        End Sub
    End Class

    ' Page setup; a paper size sets the page's width and height (swapped in landscape), and a
    ' width and height that are no known paper make a custom size.
    <Serializable>
    Public Class PageSetup
        Private Shared ReadOnly Papers As New Dictionary(Of WdPaperSize, Single()) From {
            {WdPaperSize.wdPaperA4, {595.3!, 841.9!}}, {WdPaperSize.wdPaperA3, {841.9!, 1190.55!}}, {WdPaperSize.wdPaperA5, {419.55!, 595.3!}},
            {WdPaperSize.wdPaperB4, {728.5!, 1031.8!}}, {WdPaperSize.wdPaperB5, {515.9!, 728.5!}}, {WdPaperSize.wdPaperLetter, {612.0!, 792.0!}},
            {WdPaperSize.wdPaperLegal, {612.0!, 1008.0!}}}
        Private width As Single = 595.3!
        Private height As Single = 841.9!
        Public Property TopMargin As Single = 99.25!
        Public Property BottomMargin As Single = 85.05!
        Public Property LeftMargin As Single = 85.05!
        Public Property RightMargin As Single = 85.05!
        Public Property HeaderDistance As Single = 42.55!
        Public Property FooterDistance As Single = 49.6!
        Public Property OddAndEvenPagesHeaderFooter As Integer
        Public Property DifferentFirstPageHeaderFooter As Integer
        Public ReadOnly Property TextColumns As New TextColumns

        Public Property Orientation As WdOrientation
            Get
                Return If(width > height, WdOrientation.wdOrientLandscape, WdOrientation.wdOrientPortrait)
            End Get
            Set(value As WdOrientation)
                If value <> Orientation Then
                    Dim w = width
                    width = height
                    height = w
                End If
            End Set
        End Property

        Public Property PaperSize As WdPaperSize
            Get
                Dim small = Math.Min(width, height), large = Math.Max(width, height)
                For Each paper In Papers
                    If Math.Abs(paper.Value(0) - small) < 1 AndAlso Math.Abs(paper.Value(1) - large) < 1 Then Return paper.Key
                Next
                Return WdPaperSize.wdPaperCustom
            End Get
            Set(value As WdPaperSize)
                ' Only the seven sizes in Papers take effect. Any other paper size Word supports
                ' is silently ignored here and leaves the page size unchanged.
                If Not Papers.ContainsKey(value) Then Return
                Dim landscape = Orientation = WdOrientation.wdOrientLandscape
                width = Papers(value)(If(landscape, 1, 0))
                height = Papers(value)(If(landscape, 0, 1))
            End Set
        End Property

        Public Property PageWidth As Single
            Get
                Return width
            End Get
            Set(value As Single)
                width = value
            End Set
        End Property

        Public Property PageHeight As Single
            Get
                Return height
            End Get
            Set(value As Single)
                height = value
            End Set
        End Property
    End Class

    <Serializable>
    Public Class TextColumns
        Public Property Count As Integer = 1
        Public Sub SetCount(NumColumns As Integer)
            Count = NumColumns
        End Sub
        Public Property LineBetween As Integer
    End Class

    ' Borders by side: index 1 to 4 are top, left, bottom, right; or a WdBorderType.
    <Serializable>
    Public Class Borders
        Implements IEnumerable
        Private ReadOnly sides As New Dictionary(Of Integer, Border)
        Private ReadOnly sideCount As Integer
        Friend Sub New(count As Integer)
            sideCount = count
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return sideCount
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Border
            Get
                Dim side = If(Index > 0, -Index, Index)
                If Not sides.ContainsKey(side) Then sides(side) = New Border
                Return sides(side)
            End Get
        End Property
        Public Property Enable As Integer
            Get
                Return If(Enumerable.Range(1, sideCount).All(Function(i) Item(i).Visible), -1, 0)
            End Get
            Set(value As Integer)
                For i = 1 To sideCount
                    Item(i).LineStyle = If(value <> 0, WdLineStyle.wdLineStyleSingle, WdLineStyle.wdLineStyleNone)
                Next
            End Set
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, sideCount).Select(Function(i) Item(i)).GetEnumerator()
        End Function

        Public Property Shadow As Boolean
        ' Page borders: measured from the page's edge (Word's default) or from the text.
        Public Property DistanceFrom As WdBorderDistanceFrom = WdBorderDistanceFrom.wdBorderDistanceFromPageEdge
    End Class

    ' A border is visible once it has a line or an art style.
    <Serializable>
    Public Class Border
        Public Property LineStyle As WdLineStyle = WdLineStyle.wdLineStyleNone
        Public Property LineWidth As WdLineWidth = WdLineWidth.wdLineWidth050pt
        Public Property ArtStyle As WdPageBorderArt
        Public Property ArtWidth As Integer
        Public Property ColorIndex As WdColorIndex
        Public Property Visible As Boolean
            Get
                Return LineStyle <> WdLineStyle.wdLineStyleNone OrElse ArtStyle <> 0
            End Get
            Set(value As Boolean)
                If Not value Then
                    LineStyle = WdLineStyle.wdLineStyleNone
                    ArtStyle = 0
                ElseIf Not Visible Then
                    LineStyle = WdLineStyle.wdLineStyleSingle
                End If
            End Set
        End Property
    End Class

    Public Class Template
        Public ReadOnly Property FullName As String
        Friend Sub New(fullName As String)
            Me.FullName = fullName
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return IO.Path.GetFileName(Document.LocalPath(FullName))
            End Get
        End Property
        Public ReadOnly Property BuildingBlockEntries As New BuildingBlockEntries
    End Class

End Namespace

Namespace Microsoft.Office.Core

    ' A document's theme; its colors start as those of Word's default theme (Office).
    <Serializable>
    Public Class OfficeTheme
        Public ReadOnly Property ThemeColorScheme As New ThemeColorScheme
        Public ReadOnly Property ThemeFontScheme As New ThemeFontScheme

        ' The theme part of the document's Open XML: the names of its color, font and effect schemes.
        Friend Function OpenXml() As String
            Return "<pkg:part pkg:name=""/word/theme/theme1.xml""><a:theme name=""" & Security.SecurityElement.Escape(Name) & """><a:themeElements><a:clrScheme name=""" & Security.SecurityElement.Escape(ThemeColorScheme.Name) &
                """/><a:fontScheme name=""" & Security.SecurityElement.Escape(ThemeFontScheme.Name) & """/><a:fmtScheme name=""" & Security.SecurityElement.Escape(ThemeEffectScheme.Name) &
                """/></a:themeElements></a:theme></pkg:part>"
        End Function

        ' The name attribute of the theme file's first element of that tag.
        Friend Shared Function SchemeName(fileName As String, tag As String) As String
            Dim content = IO.File.ReadAllText(Microsoft.Office.Interop.Word.Document.LocalPath(fileName))
            Dim m = System.Text.RegularExpressions.Regex.Match(content, "<" & tag & "\s[^>]*?\bname=""([^""]*)""")
            If Not m.Success Then Throw New System.Runtime.InteropServices.COMException("Not a theme file: " & fileName)
            Return m.Groups(1).Value
        End Function
        Public ReadOnly Property ThemeEffectScheme As New ThemeEffectScheme

        Friend Name As String = "Office Theme"
    End Class

    <Serializable>
    Public Class ThemeColorScheme
        Private Shared ReadOnly OfficeColors As Integer() = {&H0, &HFFFFFF, &H7D491F, &HE1ECEE, &HBD814F, &H4D50C0, &H59BB9B, &HA26480, &HC6AC4B, &H4696F7, &HFF0000, &H800080}
        Private ReadOnly values As New Dictionary(Of Integer, Integer)
        Public ReadOnly Property Count As Integer
            Get
                Return OfficeColors.Length
            End Get
        End Property
        Public Function Colors(Index As MsoThemeColorSchemeIndex) As ThemeColor
            If Not values.ContainsKey(Index) Then values(Index) = OfficeColors(Index - 1)
            Return New ThemeColor(values, Index)
        End Function

        ' Loading a theme colors file (Theme Colors\*.xml) takes its scheme's name and its colors
        ' dk1 to accent6, hlink and folHlink (an srgbClr's val, or a sysClr's lastClr).
        Friend Name As String = "Office"
        Public Sub Load(FileName As String)
            Name = OfficeTheme.SchemeName(FileName, "a:clrScheme")
            Dim content = IO.File.ReadAllText(Microsoft.Office.Interop.Word.Document.LocalPath(FileName))
            Dim tags = {"dk1", "lt1", "dk2", "lt2", "accent1", "accent2", "accent3", "accent4", "accent5", "accent6", "hlink", "folHlink"}
            For i = 0 To tags.Length - 1
                Dim m = System.Text.RegularExpressions.Regex.Match(content, "<a:" & tags(i) & ">\s*<a:(?:srgbClr\s[^>]*?\bval|sysClr\s[^>]*?\blastClr)=""([0-9A-Fa-f]{6})""")
                If m.Success Then
                    ' RRGGBB in the file; red + green * 256 + blue * 65536 as RGB.
                    Dim rrggbb = Convert.ToInt32(m.Groups(1).Value, 16)
                    values(i + 1) = (rrggbb >> 16) + (rrggbb And &HFF00) + ((rrggbb And &HFF) << 16)
                End If
            Next
        End Sub
    End Class

    Public Class ThemeColor
        Private ReadOnly values As Dictionary(Of Integer, Integer)
        Public ReadOnly Property ThemeColorSchemeIndex As MsoThemeColorSchemeIndex
        Friend Sub New(values As Dictionary(Of Integer, Integer), index As MsoThemeColorSchemeIndex)
            Me.values = values
            ThemeColorSchemeIndex = index
        End Sub
        Public Property RGB As Integer
            Get
                Return values(ThemeColorSchemeIndex)
            End Get
            Set(value As Integer)
                values(ThemeColorSchemeIndex) = value
            End Set
        End Property
    End Class

    ' The theme's fonts; loading a theme fonts file (Theme Fonts\*.xml) takes its scheme's name.
    <Serializable>
    Public Class ThemeFontScheme
        Friend Name As String = "Office"
        Public Sub Load(FileName As String)
            Name = OfficeTheme.SchemeName(FileName, "a:fontScheme")
        End Sub
    End Class


    ' The theme's effects; loading a theme effects file (Theme Effects\*.eftx) takes its scheme's
    ' name (its format scheme).
    <Serializable>
    Public Class ThemeEffectScheme
        Friend Name As String = "Office"
        Public Sub Load(FileName As String)
            Name = OfficeTheme.SchemeName(FileName, "a:fmtScheme")
        End Sub
    End Class

End Namespace
