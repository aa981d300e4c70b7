''' <summary>
''' Contract for reading a grid by integer row and column indices, giving cell text, numeric checks
''' per row or cell, and an integer type code per column.
''' </summary>
Public Interface ASCDataTable
    Function isNumericRow(ByVal row As Integer) As Boolean
    Function isNumericCol(ByVal row As Integer, ByVal col As Integer) As Boolean
    Function cell(ByVal row As Integer, ByVal col As Integer) As String
    Function columnType(ByVal col As Integer) As Integer
End Interface
