' TEMPORARY placeholder until the real class lands (issue 4)
Public Class cAssembler
    Public Function Assemble(ByVal szDestination As String, ByVal szFileName As String) As Integer
        Return 0
    End Function
    Public Function GetStartAddress(ByVal szLine As String) As Integer
        Return gnErrInvalidStartAddress
    End Function
    Public Sub GenerateBASIC()
    End Sub
    Public Sub AssembleLibrary(ByVal szType As String)
    End Sub
End Class
