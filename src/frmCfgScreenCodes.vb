''' <summary>
''' A form class whose Load handler, attached through Handles MyBase.Load, runs no code.
''' </summary>
Public Class frmCfgScreenCodes

    Private Sub frmCfgScreenCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
