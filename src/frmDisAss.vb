''' <summary>
''' Previews a text buffer in the configured memory font and colour, and lets the user copy all of
''' it or save it to a file. The caller fills m_szBuffer before showing the form, Load copies it in
''' once, and Resize keeps the controls fitted.
''' </summary>
Public Class frmDisAss

    ''' <summary>
    ''' Read only in Load, so later changes don't reach the preview.
    ''' </summary>
    Public m_szBuffer As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtPreview.Font = My.Settings.cfgMemFontName
        txtPreview.ForeColor = My.Settings.cfgMemFontColour
    End Sub

    Private Sub frmDisAss_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPreview.Text = vbCrLf
        txtPreview.Text += m_szBuffer
        txtPreview.SelectionStart = 0
        txtPreview.SelectionLength = 0
    End Sub

    Private Sub frmDisAss_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        txtPreview.Width = Me.Width - 15
        txtPreview.Height = Me.Height - 75
        btnSave.Left = Me.Width - 87
        ' Copy sits 80 pixels left of Save, so Save must be placed first; a 500-wide form puts
        ' Save at 413 and Copy at 333.
        btnCopy.Left = btnSave.Left - 80
        btnSave.Top = Me.Height - 70
        btnCopy.Top = btnSave.Top
    End Sub

    Private Sub btnCopy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        txtPreview.SelectionStart = 0
        ' Selects everything because Copy only copies the current selection.
        txtPreview.SelectionLength = txtPreview.TextLength
        txtPreview.Copy()
    End Sub

    Private Sub btnSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save the text to file.
        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog1.Filter = "Assembly Files (*.asm)|*.asm|All Files (*.*)|*.*"
        If (SaveFileDialog1.ShowDialog(Me) = DialogResult.OK) Then
            Dim objFilename As String = SaveFileDialog1.FileName
            Dim objBuffer As String = txtPreview.Text
            ' ASCII encoding writes any non-ASCII character as a question mark.
            IO.File.WriteAllText(objFilename, objBuffer, System.Text.Encoding.ASCII)
        End If
    End Sub

End Class
