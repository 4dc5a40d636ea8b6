'CCopyBuffer is designed to create an application-wide clipboard.

Public Class CCopyBuffer
    ''' <summary>
    ''' Holds only the latest copied text; Copy replaces it and Clear empties it.
    ''' </summary>
    Private m_szBuffer As String = ""

    Public Sub Copy(ByVal szCopy As String)
        m_szBuffer = szCopy
    End Sub

    Public Function Paste() As String
        Return m_szBuffer
    End Function

    Public Sub Clear()
        m_szBuffer = ""
    End Sub

End Class
