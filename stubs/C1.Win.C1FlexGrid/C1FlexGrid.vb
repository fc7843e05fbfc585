' Stand-in for ComponentOne's C1.Win.C1FlexGrid grid, which no package registry serves: a small
' grid on WinForms' DataGridView with only the members this program uses. Row 0 is the header
' row and column 0 the fixed column (the row headers), so data rows and columns start at 1.
' ColumnInfo has a plain format of its own: one entry a column from column 1 on, entries split by
' "|", each "name,caption,width", a width of 0 hiding the column; a column shows the DataSource
' field of its name. StyleInfo is kept as given and not applied.

Public Enum AllowDraggingEnum
    None
    Columns
End Enum

Public Enum ScrollFlags
    None
    DelayedScroll
End Enum

Public Enum SelectionModeEnum
    Cell
    Row
End Enum

Public Enum ShowThemedHeadersEnum
    None
    Columns
End Enum

Public Class RowColEventArgs
    Inherits EventArgs

    Public ReadOnly Row As Integer
    Public ReadOnly Col As Integer

    Public Sub New(ByVal row As Integer, ByVal col As Integer)
        Me.Row = row
        Me.Col = col
    End Sub
End Class

Public Delegate Sub RowColEventHandler(ByVal sender As Object, ByVal e As RowColEventArgs)

''' <summary>A grid column; a cell whose value is a key of DataMap shows that key's text.</summary>
Public Class Column
    Inherits DataGridViewTextBoxColumn

    Public Property DataMap As IDictionary
End Class

''' <summary>The grid's rows, the header row (row 0) counted.</summary>
Public Class RowCollection
    Private ReadOnly m_Grid As DataGridView

    Friend Sub New(ByVal grid As DataGridView)
        m_Grid = grid
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return m_Grid.Rows.Count + 1
        End Get
    End Property

    Public Property DefaultSize As Integer
        Get
            Return m_Grid.RowTemplate.Height
        End Get
        Set(ByVal value As Integer)
            m_Grid.RowTemplate.Height = value
        End Set
    End Property
End Class

Public Class C1FlexGrid
    Inherits DataGridView

    Public Event AfterEdit As RowColEventHandler

    Private m_ColumnInfo As String

    Public Sub New()
        AllowUserToAddRows = False
        Rows = New RowCollection(Me)
    End Sub

    Public Property AllowDragging As AllowDraggingEnum
    Public Property ScrollOptions As ScrollFlags
    Public Property ShowThemedHeaders As ShowThemedHeadersEnum
    Public Property StyleInfo As String
    Public Shadows ReadOnly Property Rows As RowCollection

    Public Property ColumnInfo As String
        Get
            Return m_ColumnInfo
        End Get
        Set(ByVal value As String)
            m_ColumnInfo = value
            Columns.Clear()
            For Each entry As String In value.Split("|"c)
                Dim parts() As String = entry.Split(","c)
                Dim col As New Column With {.Name = parts(0), .DataPropertyName = parts(0), .HeaderText = parts(1), .Visible = CInt(parts(2)) > 0}
                If col.Visible Then col.Width = CInt(parts(2))
                Columns.Add(col)
            Next
        End Set
    End Property

    Public Shadows Property SelectionMode As SelectionModeEnum
        Get
            Return If(MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect, SelectionModeEnum.Row, SelectionModeEnum.Cell)
        End Get
        Set(ByVal value As SelectionModeEnum)
            MyBase.SelectionMode = If(value = SelectionModeEnum.Row, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
        End Set
    End Property

    Public ReadOnly Property Cols(ByVal name As String) As Column
        Get
            Return CType(Columns(name), Column)
        End Get
    End Property

    ''' <summary>The stored value of a cell of a data row, not the text it shows.</summary>
    Default Public Shadows ReadOnly Property Item(ByVal row As Integer, ByVal colName As String) As Object
        Get
            Return MyBase.Rows(row - 1).Cells(colName).Value
        End Get
    End Property

    ''' <summary>Where the cell is on the grid; empty while it is scrolled out of sight.</summary>
    Public Function GetCellRect(ByVal row As Integer, ByVal col As Integer) As Rectangle
        ' Rows scroll whole: the first row shown is the one the scrolling offset falls in, but no
        ' later than the one that still fills the view down to the last row.
        Dim first As Integer = 0
        Dim firstTop As Integer = 0
        Do While first < MyBase.Rows.Count - DisplayedRowCount(False) AndAlso VerticalScrollingOffset >= firstTop + MyBase.Rows(first).Height
            firstTop += MyBase.Rows(first).Height
            first += 1
        Loop
        Dim top As Integer = ColumnHeadersHeight
        For index As Integer = first To row - 2
            top += MyBase.Rows(index).Height
        Next
        If row - 1 < first OrElse top >= ClientSize.Height Then
            Return Rectangle.Empty
        End If
        Dim left As Integer = RowHeadersWidth - HorizontalScrollingOffset
        For index As Integer = 0 To col - 2
            left += Columns(index).Width
        Next
        Return New Rectangle(left, top, Columns(col - 1).Width, MyBase.Rows(row - 1).Height)
    End Function

    Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
        MyBase.OnCellFormatting(e)
        Dim col As Column = TryCast(Columns(e.ColumnIndex), Column)
        If col IsNot Nothing AndAlso col.DataMap IsNot Nothing AndAlso e.Value IsNot Nothing AndAlso col.DataMap.Contains(e.Value) Then
            e.Value = col.DataMap(e.Value)
            e.FormattingApplied = True
        End If
    End Sub

    Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellEndEdit(e)
        RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex + 1))
    End Sub
End Class
