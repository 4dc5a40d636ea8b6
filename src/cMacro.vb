''' <summary>
''' Declares a public class with no fields, properties or methods.
''' </summary>
Public Class cMacro

End Class
