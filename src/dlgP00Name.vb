''' <summary>
''' Dialog that accepts a name of at most 16 characters, copies it into szName on OK and returns
''' DialogResult.OK, so callers should read szName only after an OK result.
''' </summary>
Public Class dlgP00Name
    Public szName As String
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A 17-character entry shows an error and leaves the dialog open, with szName unchanged.
        If txtP00Name.TextLength > 16 Then
            MessageBox.Show("The name must be 16 or fewer characters", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            szName = txtP00Name.Text
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
