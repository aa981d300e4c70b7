''' <summary>
''' Holds a chart constant, declarations of the kernel32 functions for reading the user's default
''' locale settings, and the numeric codes that tag column data types.
''' </summary>
Friend Module modVPControls

    Public Const PIE_VALUES As Integer = 6

    Public Declare Function GetUserDefaultLCID Lib "kernel32" () As Integer
    Public Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer

  Public Enum ColumnDataTypes
    COLUMN_BINARY = 1
    COLUMN_FLOAT = 2
    COLUMN_ZONED = 3
    COLUMN_PACKED = 4
    COLUMN_CHAR = 5
    ''' <summary>
    ''' The two variable-length types use negative codes, unlike the other members.
    ''' </summary>
    COLUMN_VCHAR = -32763
    COLUMN_GRAPHIC = 6
    COLUMN_OPEN = 7
    COLUMN_VGRAPHIC = -32761
    COLUMN_DATE = 12
    COLUMN_TIME = 13
    COLUMN_TIMESTAMP = 14
  End Enum
End Module
