''' <summary>
''' Shared values, including sValue, the result string the dialogs return.
''' </summary>
Module mdlDop
    Public sValue As String
    Public tmpValue As String = ""
    Public ddx, ddy As Double
    Public nx, ny As Double
End Module
