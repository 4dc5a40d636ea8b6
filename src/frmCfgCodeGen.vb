''' <summary>
''' Declares a public class with no members, so it adds no behavior of its own.
''' </summary>
Public Class frmCfgCodeGen

End Class
