' TEMPORARY placeholders until the real forms land (issue 6)
Public Class frmMemory
    Inherits Form
    Public Sub DisplayMemory()
    End Sub
End Class
Public Class frmTools
    Inherits Form
End Class
Public Class dlgFind
    Inherits Form
    Public m_szFind As String
End Class
