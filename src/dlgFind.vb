''' <summary>
''' Shows m_szFind preselected in the text box when the dialog loads, and writes the box back to
''' m_szFind only on OK, so Cancel leaves the earlier search text unchanged.
''' </summary>
Public Class dlgFind
    Public m_szFind As String

    Private Sub dlgFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The box starts with the last text searched for.
        txtFind.Text = m_szFind
        ' With the old text selected, new typing replaces it at once.
        txtFind.SelectAll()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        m_szFind = txtFind.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
