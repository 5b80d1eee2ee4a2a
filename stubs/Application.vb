' Part of the Word stand-in (see README): the Application that CreateObject("Word.Application")
' makes, its Documents, windows, views, command bars and options. Nothing here is Word: it keeps
' what is set and opens and saves documents in the stand-in's own serialized form.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    <ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Property Documents As Documents
        Public ReadOnly Property Options As New Options
        Public ReadOnly Property CommandBars As New CommandBars
        Public Property Visible As Boolean

        Public Sub New()
            Documents = New Documents(Me)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                If Documents.Active Is Nothing Then Throw New COMException("This command is not available because no document is open.")
                Return Documents.Active
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                Return ActiveDocument.ActiveWindow
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return ActiveWindow.Selection
            End Get
        End Property

        ''' <summary>
        ''' In this stub Quit only closes the documents, and the Application stays usable
        ''' afterwards. In Word, Quit ends the application, so calls made on it later fail.
        ''' </summary>
        Public Sub Quit(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            Documents.Close(SaveChanges)
        End Sub

        ' The windows of the open documents, one a document.
        Public ReadOnly Property Windows As Windows
            Get
                Return New Windows(Documents)
            End Get
        End Property

        Public ReadOnly Property AutoCorrect As New AutoCorrect

        Private templatesObject As Templates

        Public ReadOnly Property Templates As Templates
            Get
                If templatesObject Is Nothing Then templatesObject = New Templates
                Return templatesObject
            End Get
        End Property

        Public ReadOnly Property SmartArtLayouts As Microsoft.Office.Core.SmartArtLayouts
            Get
                Return New Microsoft.Office.Core.SmartArtLayouts
            End Get
        End Property
    End Class

    Public Class Documents
        Implements IEnumerable
        Private ReadOnly app As Application
        Private ReadOnly list As New List(Of Document)
        Friend Active As Document

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Document
            Get
                If TypeOf Index Is String Then Return list.First(Function(d) d.Name = CStr(Index) OrElse d.FullName = CStr(Index))
                Return list(CInt(Index) - 1)
            End Get
        End Property

        Public Function Add(Optional Template As Object = Nothing, Optional NewTemplate As Object = Nothing, Optional DocumentType As Object = Nothing, Optional Visible As Object = Nothing) As Document
            Dim doc As New Document()
            ' A new document's name here is one more than the number of documents now open, so a
            ' name can come back after a document is closed. Word instead numbers new documents by
            ' how many have been created in the session. NewTemplate, DocumentType and Visible are
            ' ignored.
            doc.Name = "文書" & (list.Count + 1)
            If Template IsNot Nothing Then doc.AttachedTemplate = Template
            Attach(doc)
            Return doc
        End Function

        ' Reads a document saved by the stand-in; a document with a password opens only with it,
        ' and a wrong write password is refused.
        Public Function Open(FileName As Object, Optional ConfirmConversions As Object = Nothing, Optional [ReadOnly] As Object = Nothing, Optional AddToRecentFiles As Object = Nothing,
                             Optional PasswordDocument As Object = Nothing, Optional PasswordTemplate As Object = Nothing, Optional Revert As Object = Nothing,
                             Optional WritePasswordDocument As Object = Nothing, Optional WritePasswordTemplate As Object = Nothing, Optional Format As Object = Nothing,
                             Optional Encoding As Object = Nothing, Optional Visible As Object = Nothing) As Document
            ' This stub reads only its own serialized documents, never a real .docx file. It
            ' ignores ReadOnly, ConfirmConversions, Format, Encoding and the other options, unlike
            ' Word, which honours them; for example, ReadOnly True opens a document read-only in
            ' Word.
            Dim path = Document.LocalPath(CStr(FileName))
            Dim already = list.FirstOrDefault(Function(d) d.FullName = path)
            If already IsNot Nothing Then Active = already : Return already
            If Not File.Exists(path) Then Throw New COMException("File not found: " & path)
            Dim doc As Document
            Try
                Using stream = File.OpenRead(path)
                    doc = DirectCast(New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(stream), Document)
                End Using
            Catch ex As Exception
                Throw New COMException("Word cannot open this file: " & path)
            End Try
            If doc.Password <> "" AndAlso CStr(PasswordDocument) <> doc.Password Then Throw New COMException("The password is incorrect. Word cannot open the document.")
            If doc.WritePasswordValue <> "" AndAlso WritePasswordDocument IsNot Nothing AndAlso CStr(WritePasswordDocument) <> doc.WritePasswordValue Then Throw New COMException("The password is incorrect.")
            doc.SetFile(path)
            Attach(doc)
            Return doc
        End Function

        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            For Each doc In list.ToArray()
                doc.Close(SaveChanges)
            Next
        End Sub

        Private Sub Attach(doc As Document)
            doc.App = app
            list.Add(doc)
            Active = doc
        End Sub

        Friend Sub Detach(doc As Document)
            list.Remove(doc)
            If Active Is doc Then Active = list.LastOrDefault()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.ToList().GetEnumerator()
        End Function
    End Class

    <Serializable>
    Public Class Window
        Friend Doc As Document
        Public ReadOnly Property View As New View
        Public ReadOnly Property Selection As Selection
        Public Property Caption As String = ""

        Friend Sub New(doc As Document)
            Me.Doc = doc
            Selection = New Selection(doc.MainStory)
            View.Doc = doc
        End Sub

        Public ReadOnly Property Document As Document
            Get
                Return Doc
            End Get
        End Property

        ' One pane, or two while the window is split.
        Public ReadOnly Property Panes As Panes
            Get
                Return New Panes(Me)
            End Get
        End Property

        Public ReadOnly Property ActivePane As Pane
            Get
                ' ActivePane here always gives the first pane of the document's active window,
                ' even when a split window's second pane is in use. In Word, ActivePane is the
                ' pane that has the focus.
                Return New Pane(Doc)
            End Get
        End Property

        ' The screen's usable area in points; a window starts maximized over it.
        Friend Const UsableWidth As Integer = 960
        ''' <summary>
        ''' In this stub the usable screen area is fixed at 960 by 540 points. Word sizes and places
        ''' windows from the real screen.
        ''' </summary>
        Friend Const UsableHeight As Integer = 540
        Public Property WindowState As WdWindowState = WdWindowState.wdWindowStateMaximize
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Width As Integer = UsableWidth
        Public Property Height As Integer = UsableHeight
        Public Property Split As Boolean

        ' Side by side with another document's window (Windows.CompareSideBySideWith).
        <NonSerialized> Friend SideBySide As Boolean
        <NonSerialized> Friend SyncScrolling As Boolean

        ' A split window's second pane has its own insertion point.
        Friend SecondSelection As Selection
    End Class

    <Serializable>
    Public Class View
        Friend Doc As Document
        Public Property Type As WdViewType = WdViewType.wdPrintView
        Public Property TableGridlines As Boolean = True
        Public Property ShowComments As Boolean = True
        Public Property ShowRevisionsAndComments As Boolean = True
        Public Property RevisionsMode As WdRevisionsMode = WdRevisionsMode.wdBalloonRevisions
        Public Property ShowFieldCodes As Boolean
        Public Property Zoom As New Zoom
        Private ReadOnly reviewerShown As New Dictionary(Of String, Boolean)

        ' The reviewers: the authors of the document's comments, each shown until hidden.
        Public ReadOnly Property Reviewers As Reviewers
            Get
                ' Only the authors of comments count as reviewers here. In Word, the authors of
                ' tracked revisions are reviewers too.
                Return New Reviewers(Doc.CommentList.Select(Function(c) c.Author).Distinct().ToList(), reviewerShown)
            End Get
        End Property
    End Class

    <Serializable>
    Public Class Zoom
        Public Property Percentage As Integer = 100
        Public Property PageColumns As Integer = 1
    End Class

    Public Class Pane
        Private ReadOnly doc As Document
        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub
        Public ReadOnly Property Pages As Pages
            Get
                Return New Pages(doc.PageOf(doc.MainStory.Length))
            End Get
        End Property

        Friend Window As Window
        Friend PaneIndex As Integer = 1
        ' The first pane's insertion point is the window's; a split window's second pane has its own.
        Public ReadOnly Property Selection As Selection
            Get
                Dim w = If(Window, doc.ActiveWindow)
                If PaneIndex <= 1 Then Return w.Selection
                If Not w.Split OrElse PaneIndex > 2 Then Throw New COMException("The requested member of the collection does not exist.")
                If w.SecondSelection Is Nothing Then w.SecondSelection = New Selection(doc.MainStory)
                Return w.SecondSelection
            End Get
        End Property
    End Class

    Public Class Pages
        Public ReadOnly Property Count As Integer
        Friend Sub New(count As Integer)
            Me.Count = count
        End Sub
    End Class

    <Serializable>
    Public Class Selection
        Inherits Range
        Friend Sub New(story As Story)
            MyBase.New(story, 0, 0)
        End Sub
        Public Overrides Sub [Select]()
        End Sub
        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, Start, [End])
            End Get
        End Property
    End Class

    Public Class CommandBars
        Implements IEnumerable
        Private ReadOnly bars As New Dictionary(Of String, CommandBar)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(Index As Object) As CommandBar
            Get
                Dim name = CStr(Index)
                ' Any name gives a bar in this stub: an unknown name makes a new, hidden one. In
                ' Word, a name that is not a command bar raises an error.
                If Not bars.ContainsKey(name) Then bars(name) = New CommandBar With {.Name = name}
                Return bars(name)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return bars.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return bars.Values.GetEnumerator()
        End Function
    End Class

    Public Class CommandBar
        Public Property Name As String
        Public Property Visible As Boolean
    End Class

    Public Class Options
        Public Property AutoFormatAsYouTypeReplaceHyperlinks As Boolean = True
        Public Property AutoFormatReplaceHyperlinks As Boolean = True
        Public Property IgnoreUppercase As Boolean = True
        Public Property CheckSpellingAsYouType As Boolean = True
        Public Property CheckGrammarAsYouType As Boolean = True
        Private ReadOnly paths As New Dictionary(Of WdDefaultFilePath, String)

        ' Word's folders; an unset one reads as the folder Word uses by default.
        Public Property DefaultFilePath(Path As WdDefaultFilePath) As String
            Get
                If paths.ContainsKey(Path) Then Return paths(Path)
                Dim appData = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
                Select Case Path
                    Case WdDefaultFilePath.wdDocumentsPath : Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                    Case WdDefaultFilePath.wdPicturesPath : Return Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
                    Case WdDefaultFilePath.wdUserTemplatesPath : Return appData & "\Microsoft\Templates"
                    Case WdDefaultFilePath.wdAutoRecoverPath : Return appData & "\Microsoft\Word"
                End Select
                Return ""
            End Get
            Set(value As String)
                paths(Path) = value
            End Set
        End Property

        Public Property ContextualSpeller As Boolean = True
    End Class

    Public Class Panes
        Implements IEnumerable
        Private ReadOnly window As Window
        Friend Sub New(window As Window)
            Me.window = window
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return If(window.Split, 2, 1)
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Pane
            Get
                If Index < 1 OrElse Index > Count Then Throw New COMException("The requested member of the collection does not exist.")
                Return New Pane(window.Doc) With {.Window = window, .PaneIndex = Index}
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class Windows
        Implements IEnumerable
        Private ReadOnly items As New List(Of Window)
        Friend Sub New(documents As Documents)
            For Each doc As Document In documents
                items.Add(doc.ActiveWindow)
            Next
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        ' By number, or by the caption or the document's name.
        Default Public ReadOnly Property Item(Index As Object) As Window
            Get
                If TypeOf Index Is String Then Return items.First(Function(w) w.Caption = CStr(Index) OrElse w.Doc.Name = CStr(Index))
                Return items(CInt(Index) - 1)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function

        ' Shows the active document's window on the left and the document's on the right, both
        ' restored at the same top, each half the screen wide, scrolling together.
        Public Function CompareSideBySideWith(Document As Object) As Boolean
            Dim other = DirectCast(Document, Document)
            Dim active = other.App.ActiveDocument
            If active Is other Then Throw New COMException("A document cannot be compared with itself.")
            Dim sides = {active.ActiveWindow, other.ActiveWindow}
            For k = 0 To 1
                With sides(k)
                    .SideBySide = True
                    .SyncScrolling = True
                    .WindowState = WdWindowState.wdWindowStateNormal
                    .Left = k * Window.UsableWidth \ 2
                    .Top = 0
                    .Width = Window.UsableWidth \ 2
                    .Height = Window.UsableHeight
                End With
            Next
            Return True
        End Function

        Public Sub BreakSideBySide()
            For Each w In items
                w.SideBySide = False
                w.SyncScrolling = False
            Next
        End Sub

        ' Scrolling together exists only while two windows are side by side.
        Public Property SyncScrollingSideBySide As Boolean
            Get
                Return items.Where(Function(w) w.SideBySide AndAlso w.SyncScrolling).Count() >= 2
            End Get
            Set(value As Boolean)
                For Each w In items.Where(Function(x) x.SideBySide)
                    w.SyncScrolling = value
                Next
            End Set
        End Property
    End Class

    Public Class Reviewers
        Implements IEnumerable
        Private ReadOnly names As List(Of String)
        Private ReadOnly shown As Dictionary(Of String, Boolean)
        Friend Sub New(names As List(Of String), shown As Dictionary(Of String, Boolean))
            Me.names = names
            Me.shown = shown
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return names.Count
            End Get
        End Property
        ' By number, or by the reviewer's name.
        Default Public ReadOnly Property Item(Index As Object) As Reviewer
            Get
                If TypeOf Index Is String Then
                    If Not names.Contains(CStr(Index)) Then Throw New COMException("The requested member of the collection does not exist.")
                    Return New Reviewer(shown, CStr(Index))
                End If
                Return New Reviewer(shown, names(CInt(Index) - 1))
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return names.Select(Function(k) New Reviewer(shown, k)).ToList().GetEnumerator()
        End Function
    End Class

    Public Class Reviewer
        Private ReadOnly shown As Dictionary(Of String, Boolean)
        Private ReadOnly name As String
        Friend Sub New(shown As Dictionary(Of String, Boolean), name As String)
            Me.shown = shown
            Me.name = name
        End Sub
        Public Property Visible As Boolean
            Get
                Return Not shown.ContainsKey(name) OrElse shown(name)
            End Get
            Set(value As Boolean)
                shown(name) = value
            End Set
        End Property
    End Class

    ' AutoCorrect: the words that "other corrections" leave alone.
    Public Class AutoCorrect
        Public ReadOnly Property OtherCorrectionsExceptions As New OtherCorrectionsExceptions
        Public Property ReplaceText As Boolean = True
        Public ReadOnly Property Entries As New AutoCorrectEntries
    End Class

    Public Class OtherCorrectionsExceptions
        Implements IEnumerable
        Private ReadOnly items As New List(Of OtherCorrectionsException)
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Object) As OtherCorrectionsException
            Get
                If TypeOf Index Is String Then Return items.First(Function(e) e.Name = CStr(Index))
                Return items(CInt(Index) - 1)
            End Get
        End Property
        Public Function Add(Name As String) As OtherCorrectionsException
            Dim e As New OtherCorrectionsException(items, Name)
            items.Add(e)
            Return e
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.ToList().GetEnumerator()
        End Function
    End Class

    Public Class OtherCorrectionsException
        Private ReadOnly owner As List(Of OtherCorrectionsException)
        Public ReadOnly Property Name As String
        Friend Sub New(owner As List(Of OtherCorrectionsException), name As String)
            Me.owner = owner
            Me.Name = name
        End Sub
        Public Sub Delete()
            owner.Remove(Me)
        End Sub
    End Class

    Public Class AutoCorrectEntries
        Implements IEnumerable
        ''' <summary>
        ''' The entry list starts empty in this stub, unlike Word, which starts with its built-in
        ''' AutoCorrect entries.
        ''' </summary>
        Private ReadOnly items As New List(Of AutoCorrectEntry)
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        ' By number, or by the entry's name.
        Default Public ReadOnly Property Item(Index As Object) As AutoCorrectEntry
            Get
                If TypeOf Index Is String Then
                    Dim found = items.FirstOrDefault(Function(e) e.Name = CStr(Index))
                    If found Is Nothing Then Throw New COMException("The requested member of the collection does not exist.")
                    Return found
                End If
                Return items(CInt(Index) - 1)
            End Get
        End Property
        ' An entry of the same name is replaced.
        Public Function Add(Name As String, Value As String) As AutoCorrectEntry
            items.RemoveAll(Function(e) e.Name = Name)
            Dim entry As New AutoCorrectEntry(items) With {.Name = Name, .Value = Value}
            items.Add(entry)
            Return entry
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.ToList().GetEnumerator()
        End Function
    End Class

    Public Class AutoCorrectEntry
        Private ReadOnly owner As List(Of AutoCorrectEntry)
        Public Property Name As String
        Public Property Value As String
        Friend Sub New(owner As List(Of AutoCorrectEntry))
            Me.owner = owner
        End Sub
        Public Sub Delete()
            owner.Remove(Me)
        End Sub
    End Class

    ' The loaded templates: Normal.dotm, and Building Blocks.dotx once the building blocks are
    ' loaded.
    Public Class Templates
        Implements IEnumerable
        Private ReadOnly items As New List(Of Template) From {New Template("Normal.dotm")}
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Object) As Template
            Get
                If TypeOf Index Is String Then Return items.First(Function(t) t.Name = CStr(Index) OrElse t.FullName = CStr(Index))
                Return items(CInt(Index) - 1)
            End Get
        End Property
        Public Sub LoadBuildingBlocks()
            If Not items.Any(Function(t) t.Name = "Building Blocks.dotx") Then items.Add(New Template("Building Blocks.dotx"))
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.ToList().GetEnumerator()
        End Function
    End Class

    Public Class BuildingBlockEntries
        Implements IEnumerable
        Private ReadOnly items As New List(Of BuildingBlock)
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Object) As BuildingBlock
            Get
                If TypeOf Index Is String Then Return items.First(Function(b) b.Name = CStr(Index))
                Return items(CInt(Index) - 1)
            End Get
        End Property
        ' The building block holds the text of the range.
        Public Function Add(Name As String, Type As WdBuildingBlockTypes, Category As String, Range As Range, Optional Description As Object = Nothing, Optional InsertOptions As Object = Nothing) As BuildingBlock
            ' Only the range's plain text is kept. Category, Description and InsertOptions are
            ' ignored, unlike Word, which stores the range's formatted content and those settings
            ' with the block.
            Dim block As New BuildingBlock With {.Name = Name, .Type = New BuildingBlockType(Type), .Value = Range.Text, .Owner = items}
            items.Add(block)
            Return block
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.ToList().GetEnumerator()
        End Function
    End Class

    Public Class BuildingBlock
        Friend Owner As List(Of BuildingBlock)
        Public Property Name As String
        Public Property Value As String
        Public Property Type As BuildingBlockType
        Public Sub Delete()
            Owner.Remove(Me)
        End Sub
    End Class

    Public Class BuildingBlockType
        Public ReadOnly Property Index As Integer
        Friend Sub New(index As Integer)
            Me.Index = index
        End Sub
    End Class

End Namespace
