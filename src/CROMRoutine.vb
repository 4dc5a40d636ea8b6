''' <summary>
''' Pairs a name with an address, both as strings; the constructor takes the address first.
''' </summary>
Public Class CROMRoutine
    Public m_szName As String
    Public m_szAddress As String

    Public Sub New(ByVal szAddress As String, ByVal szName As String)
        m_szName = szName
        m_szAddress = szAddress
    End Sub
End Class
