' TEMPORARY placeholder until the real class lands (issue 3)
Public Class CVIC20Basic
    Public m_cKeywords As New Collection
    Public m_cConstants As New Collection
    Public m_cScreenCodes As New Collection
    Public Sub LoadScreenCodes()
    End Sub
    Public Function GetScreenCodeString(ByVal b As Byte, ByVal bFlag As Boolean) As String
        Return ""
    End Function
    Public Function GetTokenString(ByVal b As Byte) As String
        Return ""
    End Function
    Public Function ValidScreenCode(ByVal szName As String) As Integer
        Return -1
    End Function
    Public Function GetScreenCode(ByVal szToken As String) As Integer
        Return -1
    End Function
End Class
