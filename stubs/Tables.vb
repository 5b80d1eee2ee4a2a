' Part of the Word stand-in (see README): tables. A table is the set of characters that carry its
' id ("T"), row ("R") and column ("C"); each cell's text ends in Chr(13) & Chr(7). What belongs to
' the table as a whole, its rows or its columns is plain state in TableData.
Namespace Microsoft.Office.Interop.Word

    <Serializable>
    Friend Class TableData
        Public ApplyStyleHeadingRows As Boolean = True
        Public ApplyStyleLastRow As Boolean
        Public ApplyStyleFirstColumn As Boolean = True
        Public ApplyStyleLastColumn As Boolean
        Public ApplyStyleRowBands As Boolean = True
        Public ApplyStyleColumnBands As Boolean
        Public ReadOnly RowState As New Dictionary(Of Integer, PlainStore)
        Public ReadOnly ColumnState As New Dictionary(Of Integer, PlainStore)
        Public ReadOnly CellBorders As New Dictionary(Of String, Borders)

        Friend Function RowStore(row As Integer) As PlainStore
            If Not RowState.ContainsKey(row) Then RowState(row) = New PlainStore
            Return RowState(row)
        End Function

        Friend Function ColumnStore(column As Integer) As PlainStore
            If Not ColumnState.ContainsKey(column) Then ColumnState(column) = New PlainStore
            Return ColumnState(column)
        End Function

        Public PreferredWidthType As WdPreferredWidthType = WdPreferredWidthType.wdPreferredWidthAuto
        Public PreferredWidth As Single
        ' What belongs to the rows as a whole (Rows.Alignment ...).
        Public ReadOnly RowsState As New PlainStore
    End Class

    Partial Public Class Range
        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Story, Start, [End])
            End Get
        End Property

        ' Within one table cell: that cell's borders.
        Public ReadOnly Property Borders As Borders
            Get
                Dim t = Story.CharProps(Start)
                ' Outside a table this returns a new Borders on every call and keeps nothing, so
                ' borders set there are lost; in Word, Range.Borders keeps the borders applied to
                ' any range's text.
                If Not t.ContainsKey("T") Then Return New Borders(4)
                Dim data = Story.Doc.TableData(CInt(t("T")))
                Dim key = t("R") & "," & t("C")
                If Not data.CellBorders.ContainsKey(key) Then data.CellBorders(key) = New Borders(4)
                Return data.CellBorders(key)
            End Get
        End Property
    End Class

    Public Class Tables
        Implements IEnumerable
        Private ReadOnly story As Story
        Private ReadOnly ids As List(Of Object)
        Friend Sub New(story As Story, start As Integer, [end] As Integer)
            Me.story = story
            ids = story.ValuesOf("T", start, If([end] > start, [end], start + 1))
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return ids.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Table
            Get
                Return New Table(story, CInt(ids(Index - 1)))
            End Get
        End Property

        ' Puts an empty table of NumRows by NumColumns in place of the range.
        Public Function Add(Range As Range, NumRows As Integer, NumColumns As Integer, Optional DefaultTableBehavior As Object = Nothing, Optional AutoFitBehavior As Object = Nothing) As Table
            ' DefaultTableBehavior and AutoFitBehavior are ignored here, while Word reads them to
            ' choose how the new table sizes itself.
            Dim doc = story.Doc
            Dim id = doc.NextId
            doc.NextId += 1
            doc.TableData(id) = New TableData
            Dim at = Range.Start
            Dim cellText = vbCr & Chr(7)
            ' Each cell becomes one Chr(13) & Chr(7) pair and nothing else, so a 2-by-3 table
            ' spans 12 characters; Word also ends every row with its own end-of-row mark, which
            ' this stub never writes.
            Range.Story.Replace(at, Range.End, String.Concat(Enumerable.Repeat(cellText, NumRows * NumColumns)))
            For r = 1 To NumRows
                For c = 1 To NumColumns
                    For k = 0 To 1
                        Dim p = Range.Story.Props(at + ((r - 1) * NumColumns + c - 1) * 2 + k)
                        p("T") = id : p("R") = r : p("C") = c
                    Next
                Next
            Next
            Return New Table(Range.Story, id)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class Table
        Friend ReadOnly Story As Story
        Friend ReadOnly Id As Integer
        Friend Sub New(story As Story, id As Integer)
            Me.Story = story
            Me.Id = id
        End Sub

        Friend ReadOnly Property Data As TableData
            Get
                Return Story.Doc.TableData(Id)
            End Get
        End Property

        ' The cells as {row, column, start, end}, in text order.
        Friend Function CellSpans() As List(Of Integer())
            Dim spans As New List(Of Integer())
            For i = 0 To Story.Length - 1
                Dim p = Story.Props(i)
                If p.ContainsKey("T") AndAlso CInt(p("T")) = Id Then
                    Dim r = CInt(p("R")), c = CInt(p("C"))
                    If spans.Count > 0 AndAlso spans.Last()(0) = r AndAlso spans.Last()(1) = c Then
                        spans.Last()(3) = i + 1
                    Else
                        spans.Add({r, c, i, i + 1})
                    End If
                End If
            Next
            Return spans
        End Function

        Public ReadOnly Property Range As Range
            Get
                Dim spans = CellSpans()
                Return New Range(Story, spans.First()(2), spans.Last()(3))
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Me)
            End Get
        End Property

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Me)
            End Get
        End Property

        Public Function Cell(Row As Integer, Column As Integer) As Cell
            Return New Cell(Me, CellSpans().First(Function(s) s(0) = Row AndAlso s(1) = Column))
        End Function

        ' Each row becomes a paragraph, its cells joined by Separator.
        Public Function ConvertToText(Optional Separator As Object = Nothing, Optional NestedTables As Object = Nothing) As Range
            Dim spans = CellSpans()
            Dim s = spans.First()(2), e = spans.Last()(3)
            ' A character, or wdSeparateByParagraphs (0), wdSeparateByTabs (1, the default) or wdSeparateByCommas (2).
            Dim between = If(Separator Is Nothing, vbTab, If(TypeOf Separator Is String, CStr(Separator), {vbCr, vbTab, ","}(CInt(Separator))))
            For Each span In spans.AsEnumerable().Reverse()
                Dim lastInRow = Not spans.Any(Function(o) o(0) = span(0) AndAlso o(1) > span(1))
                Story.Replace(span(3) - 2, span(3), If(lastInRow, vbCr, between))
                e -= 1
            Next
            For i = s To e - 1
                Story.Props(i).Remove("T") : Story.Props(i).Remove("R") : Story.Props(i).Remove("C")
            Next
            Story.Doc.TableData.Remove(Id)
            Return New Range(Story, s, e)
        End Function

        Public Sub Delete()
            Dim r = Range
            Story.Replace(r.Start, r.End, "")
        End Sub

        Public Property ApplyStyleHeadingRows As Boolean
            Get
                Return Data.ApplyStyleHeadingRows
            End Get
            Set(value As Boolean)
                Data.ApplyStyleHeadingRows = value
            End Set
        End Property

        Public Property ApplyStyleLastRow As Boolean
            Get
                Return Data.ApplyStyleLastRow
            End Get
            Set(value As Boolean)
                Data.ApplyStyleLastRow = value
            End Set
        End Property

        Public Property ApplyStyleFirstColumn As Boolean
            Get
                Return Data.ApplyStyleFirstColumn
            End Get
            Set(value As Boolean)
                Data.ApplyStyleFirstColumn = value
            End Set
        End Property

        Public Property ApplyStyleLastColumn As Boolean
            Get
                Return Data.ApplyStyleLastColumn
            End Get
            Set(value As Boolean)
                Data.ApplyStyleLastColumn = value
            End Set
        End Property

        Public Property ApplyStyleRowBands As Boolean
            Get
                Return Data.ApplyStyleRowBands
            End Get
            Set(value As Boolean)
                Data.ApplyStyleRowBands = value
            End Set
        End Property

        Public Property ApplyStyleColumnBands As Boolean
            Get
                Return Data.ApplyStyleColumnBands
            End Get
            Set(value As Boolean)
                Data.ApplyStyleColumnBands = value
            End Set
        End Property

        Public Property PreferredWidthType As WdPreferredWidthType
            Get
                Return Data.PreferredWidthType
            End Get
            Set(value As WdPreferredWidthType)
                Data.PreferredWidthType = value
            End Set
        End Property

        Public Property PreferredWidth As Single
            Get
                Return Data.PreferredWidth
            End Get
            Set(value As Single)
                Data.PreferredWidth = value
            End Set
        End Property
    End Class

    Public Class Rows
        Implements IEnumerable
        Private ReadOnly table As Table
        Friend Sub New(table As Table)
            Me.table = table
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return table.CellSpans().Select(Function(s) s(0)).DefaultIfEmpty(0).Max()
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Row
            Get
                Return New Row(table, Index)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function

        Public Property Alignment As WdRowAlignment
            Get
                Return table.Data.RowsState.GetValue("Alignment", WdRowAlignment.wdAlignRowLeft)
            End Get
            Set(value As WdRowAlignment)
                table.Data.RowsState.SetValue("Alignment", value)
            End Set
        End Property
        Public Property WrapAroundText As Integer
            Get
                Return table.Data.RowsState.GetValue("WrapAroundText", 0)
            End Get
            Set(value As Integer)
                table.Data.RowsState.SetValue("WrapAroundText", value)
            End Set
        End Property
    End Class

    Public Class Row
        Private ReadOnly table As Table
        Public ReadOnly Property Index As Integer
        Friend Sub New(table As Table, index As Integer)
            Me.table = table
            Me.Index = index
        End Sub
        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(table, table.CellSpans().Where(Function(s) s(0) = Index).ToList())
            End Get
        End Property
        Public ReadOnly Property Range As Range
            Get
                Dim spans = table.CellSpans().Where(Function(s) s(0) = Index).ToList()
                Return New Range(table.Story, spans.First()(2), spans.Last()(3))
            End Get
        End Property
        Public Property HeadingFormat As Integer
            Get
                Return table.Data.RowStore(Index).GetValue("HeadingFormat", 0)
            End Get
            Set(value As Integer)
                table.Data.RowStore(Index).SetValue("HeadingFormat", value)
            End Set
        End Property
        Public ReadOnly Property Shading As Shading
            Get
                Return New Shading(table.Data.RowStore(Index))
            End Get
        End Property
    End Class

    Public Class Columns
        Implements IEnumerable
        Private ReadOnly table As Table
        Friend Sub New(table As Table)
            Me.table = table
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return table.CellSpans().Select(Function(s) s(1)).DefaultIfEmpty(0).Max()
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Column
            Get
                Return New Column(table, Index)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class Column
        Private ReadOnly table As Table
        Public ReadOnly Property Index As Integer
        Friend Sub New(table As Table, index As Integer)
            Me.table = table
            Me.Index = index
        End Sub
        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(table, table.CellSpans().Where(Function(s) s(1) = Index).ToList())
            End Get
        End Property
        Public Property Width As Single
            Get
                ' Width stays 0 until it is set here; Word's Column.Width gives the column's
                ' actual width in points.
                Return table.Data.ColumnStore(Index).GetValue("Width", 0!)
            End Get
            Set(value As Single)
                table.Data.ColumnStore(Index).SetValue("Width", value)
            End Set
        End Property
    End Class

    Public Class Cells
        Implements IEnumerable
        Private ReadOnly table As Table
        Private ReadOnly spans As List(Of Integer())
        Friend Sub New(table As Table, spans As List(Of Integer()))
            Me.table = table
            Me.spans = spans
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return spans.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Integer) As Cell
            Get
                Return New Cell(table, spans(Index - 1))
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class Cell
        Private ReadOnly table As Table
        Private ReadOnly span As Integer()
        Friend Sub New(table As Table, span As Integer())
            Me.table = table
            Me.span = span
        End Sub
        Public ReadOnly Property RowIndex As Integer
            Get
                Return span(0)
            End Get
        End Property
        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return span(1)
            End Get
        End Property
        Public ReadOnly Property Range As Range
            Get
                Return New Range(table.Story, span(2), span(3))
            End Get
        End Property

        ' Joins the cells of this row from this one to MergeTo into this one; the cells after them
        ' move left. A MergeTo below joins the cells of this column down to it (MergeDown).
        Public Sub Merge(MergeTo As Cell)
            If MergeTo.RowIndex <> RowIndex Then MergeDown(MergeTo) : Return
            Dim row = RowIndex, last = MergeTo.ColumnIndex
            Dim story = table.Story
            For Each other In table.CellSpans().Where(Function(s) s(0) = row AndAlso s(1) > ColumnIndex AndAlso s(1) <= last).Reverse().ToList()
                Dim inner = story.Slice(other(2), other(3) - 2)
                story.Replace(other(2), other(3), "")
                Dim target = table.CellSpans().First(Function(s) s(0) = row AndAlso s(1) = ColumnIndex)
                ' The merged texts run together with nothing between them; Word puts a paragraph
                ' mark between the texts of the cells it merges.
                story.Replace(target(3) - 2, target(3) - 2, inner)
            Next
            For Each other In table.CellSpans().Where(Function(s) s(0) = row AndAlso s(1) > last)
                For i = other(2) To other(3) - 1
                    story.Props(i)("C") = CInt(story.Props(i)("C")) - (last - ColumnIndex)
                Next
            Next
        End Sub

        Public ReadOnly Property Borders As Borders
            Get
                Return Range.Borders
            End Get
        End Property

        ' Joins the cells of this column from this row down to MergeTo's row into this one: their
        ' text moves into it and the rows below keep their other cells.
        Private Sub MergeDown(MergeTo As Cell)
            Dim column = ColumnIndex, first = RowIndex, last = MergeTo.RowIndex
            Dim story = table.Story
            For Each other In table.CellSpans().Where(Function(s) s(1) = column AndAlso s(0) > first AndAlso s(0) <= last).Reverse().ToList()
                Dim inner = story.Slice(other(2), other(3) - 2)
                story.Replace(other(2), other(3), "")
                Dim target = table.CellSpans().First(Function(s) s(0) = first AndAlso s(1) = column)
                story.Replace(target(3) - 2, target(3) - 2, inner)
            Next
        End Sub
    End Class

    Public Class Shading
        Private ReadOnly store As IStore
        Friend Sub New(store As IStore)
            Me.store = store
        End Sub
        Public Property BackgroundPatternColorIndex As WdColorIndex
            Get
                Return store.GetValue("BackgroundPatternColorIndex", WdColorIndex.wdNoHighlight)
            End Get
            Set(value As WdColorIndex)
                store.SetValue("BackgroundPatternColorIndex", value)
            End Set
        End Property
        Public Property BackgroundPatternColor As WdColor
            Get
                Return store.GetValue("BackgroundPatternColor", WdColor.wdColorAutomatic)
            End Get
            Set(value As WdColor)
                store.SetValue("BackgroundPatternColor", value)
            End Set
        End Property
    End Class

End Namespace
