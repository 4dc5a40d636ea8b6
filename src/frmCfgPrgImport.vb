''' <summary>
''' Declares a class body with no members or event handlers.
''' </summary>
Public Class frmCfgPrgImport

End Class
