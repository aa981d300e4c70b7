''' <summary>
''' Wraps a DataGrid so it can be used as a source for a GSChart
''' </summary>
Public Class GraphGrid
    Implements ASCDataTable
    Private mGrid As DataGrid

    Public Sub New(ByVal grid As DataGrid)
        mGrid = grid
    End Sub

    ''' <summary>
    ''' Every row is reported as numeric whatever its contents.
    ''' </summary>
    Public Function isNumericRow(ByVal row As Integer) As Boolean Implements ASCDataTable.isNumericRow
        Return True
    End Function

    Public Function isNumericCol(ByVal row As Integer, ByVal col As Integer) As Boolean Implements ASCDataTable.isNumericCol
        Return True
    End Function

    ''' <summary>
    ''' Row 0 is a header row and data rows and columns are 1-based, so cell(1, 1) reads grid cell
    ''' (0, 0).
    ''' </summary>
    Public Function cell(ByVal row As Integer, ByVal col As Integer) As String Implements ASCDataTable.cell
        If row = 0 Then
            ' Header text comes from the DataTable bound as the grid's DataSource, so the grid
            ' must be bound to a DataTable for this cast to succeed.
            Return CType(mGrid.DataSource, DataTable).Columns(col - 1).ColumnName
        Else
            Return mGrid(row - 1, col - 1).ToString
        End If
    End Function

    ''' <summary>
    ''' Every column is reported as packed.
    ''' </summary>
    Public Function columnType(ByVal col As Integer) As Integer Implements ASCDataTable.columnType
        Return ColumnDataTypes.COLUMN_PACKED
    End Function
End Class
