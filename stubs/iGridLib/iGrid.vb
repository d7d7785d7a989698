' Stand-in for the grid control's library, which no registry serves: a small working replacement
' with only the members that dbmngr calls, drawn by WinForms' own DataGridView.
Imports System.ComponentModel

Public Enum iGBorderStyle
    None
    [Single]
    Sunken
    Flat
End Enum

Public Enum iGRowResizeMode
    None
End Enum

Public Class iGColHdrDoubleClickEventArgs
    Inherits EventArgs
End Class

Public Class iGRowPattern
    Public Property Height As Integer
    Public Property NormalCellHeight As Integer
End Class

Public Class iGHeader
    Private ReadOnly grid As DataGridView
    Public Property AllowPress As Boolean = True

    Friend Sub New(ByVal owner As DataGridView)
        grid = owner
    End Sub

    Public Property Height As Integer
        Get
            Return grid.ColumnHeadersHeight
        End Get
        Set(ByVal value As Integer)
            grid.ColumnHeadersHeight = value
        End Set
    End Property
End Class

Public Class iGCol
    Inherits DataGridViewTextBoxColumn
    ''' <summary>
    ''' Stored but never read, and the grid inside never lets users reorder columns, so no column
    ''' here can be dragged to a new position whatever this is set to; in iGrid this flag decides
    ''' whether the user may drag that column elsewhere.
    ''' </summary>
    Public Property AllowMoving As Boolean = True

    Public Property Key As String
        Get
            Return Name
        End Get
        Set(ByVal value As String)
            Name = value
        End Set
    End Property

    Public Property Text As String
        Get
            Return HeaderText
        End Get
        Set(ByVal value As String)
            HeaderText = value
        End Set
    End Property

    Public Property AllowSizing As Boolean
        Get
            Return Resizable <> DataGridViewTriState.False
        End Get
        Set(ByVal value As Boolean)
            Resizable = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
        End Set
    End Property

    ''' <summary>Sizes the column to its widest text, the header's included.</summary>
    Public Sub AutoWidth()
        Dim iWidth As Integer = TextRenderer.MeasureText(HeaderText, DataGridView.ColumnHeadersDefaultCellStyle.Font).Width
        For Each row As DataGridViewRow In DataGridView.Rows
            iWidth = Math.Max(iWidth, TextRenderer.MeasureText(row.Cells(Index).FormattedValue.ToString, DataGridView.DefaultCellStyle.Font).Width)
        Next
        Width = iWidth + 8
    End Sub
End Class

Public Class iGColCollection
    Private ReadOnly grid As DataGridView
    Private ReadOnly header As iGHeader

    Friend Sub New(ByVal owner As DataGridView, ByVal ownerHeader As iGHeader)
        grid = owner
        header = ownerHeader
    End Sub

    Public Function Add() As iGCol
        Dim col As New iGCol
        ' AllowPress is read only here, once for each new column, so changing it later leaves
        ' existing columns sorting as before; in iGrid the header's AllowPress governs clicks on
        ' the column headers whenever it is set.
        col.SortMode = If(header.AllowPress, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
        grid.Columns.Add(col)
        Return col
    End Function

    Public Sub AddRange(ByVal count As Integer)
        For i As Integer = 1 To count
            Add()
        Next
    End Sub

    Public Sub Clear()
        grid.Columns.Clear()
    End Sub

    Public ReadOnly Property Item(ByVal key As String) As iGCol
        Get
            Return DirectCast(grid.Columns(key), iGCol)
        End Get
    End Property
End Class

Public Class iGCell
    Private ReadOnly cell As DataGridViewCell

    Friend Sub New(ByVal gridCell As DataGridViewCell)
        cell = gridCell
    End Sub

    Public Property Value As Object
        Get
            Return cell.Value
        End Get
        Set(ByVal value As Object)
            cell.Value = value
        End Set
    End Property

    Public ReadOnly Property Text As String
        Get
            Return cell.Value?.ToString()
        End Get
    End Property
End Class

Public Class iGRow
    Private ReadOnly row As DataGridViewRow

    Friend Sub New(ByVal gridRow As DataGridViewRow)
        row = gridRow
    End Sub

    Public ReadOnly Property Cells(ByVal key As String) As iGCell
        Get
            Return New iGCell(row.Cells(key))
        End Get
    End Property
End Class

Public Class iGRowCollection
    Private ReadOnly owner As iGrid
    Private ReadOnly grid As DataGridView

    Friend Sub New(ByVal ownerGrid As iGrid, ByVal gridView As DataGridView)
        owner = ownerGrid
        grid = gridView
    End Sub

    Public Function Add() As iGRow
        Dim row As DataGridViewRow = grid.Rows(grid.Rows.Add())
        If owner.DefaultRow.Height > 0 Then row.Height = owner.DefaultRow.Height
        Return New iGRow(row)
    End Function

    Public Sub AddRange(ByVal count As Integer)
        For i As Integer = 1 To count
            Add()
        Next
    End Sub

    Public Sub Clear()
        grid.Rows.Clear()
    End Sub
End Class

Public Class iGrid
    Inherits UserControl
    Implements ISupportInitialize

    Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False,
        .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .MultiSelect = False,
        .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing}
    Private eBorder As iGBorderStyle
    Private eRowResize As iGRowResizeMode
    Private bAutoResize As Boolean
    Private bFilling As Boolean

    Public ReadOnly Property Header As iGHeader
    Public ReadOnly Property Cols As iGColCollection
    Public ReadOnly Property Rows As iGRowCollection
    Public ReadOnly Property DefaultRow As New iGRowPattern
    Public ReadOnly Property DefaultAutoGroupRow As New iGRowPattern
    ''' <summary>
    ''' Stored but never read, so the focus cue the inner DataGridView draws stays the same either
    ''' way; in iGrid this turns the focus rectangle around the current cell on or off.
    ''' </summary>
    Public Property FocusRect As Boolean = True

    Public Event ColHdrDoubleClick(ByVal sender As Object, ByVal e As iGColHdrDoubleClickEventArgs)

    Public Sub New()
        Header = New iGHeader(grid)
        Cols = New iGColCollection(grid, Header)
        Rows = New iGRowCollection(Me, grid)
        Controls.Add(grid)
        AddHandler grid.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then OnDoubleClick(EventArgs.Empty)
        AddHandler grid.SizeChanged, Sub(s, e) FillCols()
        AddHandler grid.ColumnStateChanged, Sub(s, e) FillCols()
        AddHandler grid.ColumnWidthChanged, Sub(s, e) FillCols()
        AddHandler grid.ColumnHeaderMouseDoubleClick, Sub(s, e) RaiseEvent ColHdrDoubleClick(Me, New iGColHdrDoubleClickEventArgs)
    End Sub

    Public Shadows Property BorderStyle As iGBorderStyle
        Get
            Return eBorder
        End Get
        Set(ByVal value As iGBorderStyle)
            eBorder = value
            grid.BorderStyle = If(value = iGBorderStyle.None, Global.System.Windows.Forms.BorderStyle.None,
                If(value = iGBorderStyle.Sunken, Global.System.Windows.Forms.BorderStyle.Fixed3D, Global.System.Windows.Forms.BorderStyle.FixedSingle))
        End Set
    End Property

    Public Property RowResizeMode As iGRowResizeMode
        Get
            Return eRowResize
        End Get
        Set(ByVal value As iGRowResizeMode)
            eRowResize = value
            grid.AllowUserToResizeRows = value <> iGRowResizeMode.None
        End Set
    End Property

    Public Property RowMode As Boolean
        Get
            Return grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End Get
        Set(ByVal value As Boolean)
            grid.SelectionMode = If(value, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return grid.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            grid.ReadOnly = value
        End Set
    End Property

    Public Property AutoResizeCols As Boolean
        Get
            Return bAutoResize
        End Get
        Set(ByVal value As Boolean)
            bAutoResize = value
            FillCols()
        End Set
    End Property

    ''' <summary>The row the user selected, or Nothing.</summary>
    Public ReadOnly Property CurRow As iGRow
        Get
            Return If(grid.CurrentRow Is Nothing, Nothing, New iGRow(grid.CurrentRow))
        End Get
    End Property

    ''' <summary>The height a row needs for one line of text in the grid's font.</summary>
    Public Function GetPreferredRowHeight(ByVal bCells As Boolean, ByVal bHidden As Boolean) As Integer
        Return Font.Height + grid.RowTemplate.DefaultCellStyle.Padding.Vertical + 6
    End Function

    ''' <summary>While AutoResizeCols is on, the visible columns share the grid's width in proportion to their widths.</summary>
    Private Sub FillCols()
        Dim cols As List(Of DataGridViewColumn) = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).ToList
        If Not bAutoResize OrElse bFilling OrElse cols.Count = 0 Then Exit Sub
        bFilling = True
        Dim iRoom As Integer = grid.ClientSize.Width - If(grid.Controls.OfType(Of VScrollBar).Any(Function(b) b.Visible), SystemInformation.VerticalScrollBarWidth, 0)
        Dim iTotal As Integer = cols.Sum(Function(c) c.Width)
        For Each col As DataGridViewColumn In cols
            Dim iWidth As Integer = If(col Is cols.Last, iRoom, col.Width * iRoom \ iTotal)
            iTotal -= col.Width
            iRoom -= iWidth
            col.Width = Math.Max(iWidth, col.MinimumWidth)
        Next
        bFilling = False
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        MyBase.OnFontChanged(e)
        grid.DefaultCellStyle.Font = Font
    End Sub

    Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        DirectCast(grid, ISupportInitialize).BeginInit()
    End Sub

    Private Sub EndInit() Implements ISupportInitialize.EndInit
        DirectCast(grid, ISupportInitialize).EndInit()
    End Sub
End Class
