''' <summary>
''' Collects a tool's display name, executable path and optional parameters in a modal dialog. Each
''' load clears the three text boxes, and Browse can fill the executable box from a file picker. On
''' OK, once the name and executable are non-blank, the text is copied into the public fields and
''' the dialog closes with DialogResult.OK for the caller to read. Cancel closes with
''' DialogResult.Cancel and leaves the fields as they were.
''' </summary>
Public Class dlgAddTool
    Public m_szExe As String
    Public m_szParams As String
    Public m_szTool As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bOK As Boolean

        bOK = True

        ' Both checks always run, so the user may see two messages in a row; whitespace-only input
        ' counts as blank.
        If Trim(txtTool.Text) = "" Then
            MessageBox.Show("Enter a valid Tool name", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bOK = False
        End If

        If Trim(txtExe.Text) = "" Then
            MessageBox.Show("Enter the Executable and path", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bOK = False
        End If

        ' On failure the dialog stays open, and the values are stored untrimmed.
        If bOK Then
            Me.m_szExe = txtExe.Text
            Me.m_szParams = txtParams.Text
            Me.m_szTool = txtTool.Text

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim FileDialog As New OpenFileDialog

        ' Select an executable (*.exe) or any file (*.*) for the tool
        FileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        FileDialog.Filter = "Executable files (*.exe)|*.exe|" & "All Files (*.*)|*.*"

        ' The picker is owned by FrmMain, and the path changes only if the user confirms a file.
        If FileDialog.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK Then
            txtExe.Text = FileDialog.FileName
        End If
    End Sub

    Private Sub dlgAddTool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtExe.Text = ""
        txtParams.Text = ""
        txtTool.Text = ""
    End Sub
End Class
