' Plain data holder grouping snippet code lines, a description, a line count and a code type.
Option Strict On
Option Explicit On

Public Class CSnippet

    ''' <summary>
    ''' Upper bound 50 gives 51 slots, indexes 0 through 50.
    ''' </summary>
    Public sCodeLine(50) As String
    Public sDescription As String = ""
    Public nLines As Integer = 0
    Public eType As enumCodeType = enumCodeType.none

End Class
