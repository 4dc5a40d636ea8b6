'CProgramTextBox is the editor's text box (frmProgram.txtProgram).

''' <summary>
''' Mono's TextBox numbers lines from 1 in GetLineFromCharIndex; Windows numbers them from 0, as
''' the editor's code expects. Everything else is the plain TextBox.
''' </summary>
Public Class CProgramTextBox
    Inherits TextBox

    Private Shared ReadOnly m_bMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

    Public Overrides Function GetLineFromCharIndex(ByVal index As Integer) As Integer
        Return MyBase.GetLineFromCharIndex(index) - If(m_bMono, 1, 0)
    End Function

End Class
