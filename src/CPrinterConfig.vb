''' <summary>
''' Holds public fields, including a flag for showing the filename.
''' </summary>
Public Class CPrinterConfig
    Public bShowFilename As Boolean
    Public n
End Class
