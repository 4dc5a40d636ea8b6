''' <summary>
''' Asks for a program name of up to 16 characters, stores it in szName and closes with OK; a longer
''' name shows an error and keeps the dialog open.
''' </summary>
Public Class dlgGetPrgName
    ''' <summary>
    ''' Set only when OK succeeds.
    ''' </summary>
    Public szName As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Exactly 16 characters is still accepted.
        If txtPrgName.TextLength > 16 Then
            MessageBox.Show("The name must be 16 or fewer characters", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            szName = txtPrgName.Text
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
