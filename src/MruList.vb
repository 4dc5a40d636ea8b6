''' <summary>
''' The most-recently-used file list that frmProgram declares; nothing fills or reads it yet.
''' </summary>
Public Class MruList
End Class
