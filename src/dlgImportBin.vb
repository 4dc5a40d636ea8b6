''' <summary>
''' Collects and range-checks the settings for an import that writes data values onto numbered
''' lines: start line, line increment, values per line, and bytes to skip at the start of the file.
''' The caller must set m_nFileSize before OK is pressed, because the skip check compares against
''' it. OK copies the parsed values into the public fields and returns DialogResult.OK only when
''' every check passes; otherwise each failed check shows its own message and the dialog stays open.
''' </summary>
Public Class dlgImportBin
    Public m_nStartLine As Integer
    Public m_nIncrement As Integer
    Public m_nDATAValsPerLine As Integer
    ''' <summary>
    ''' When this is zero, even a skip of 0 fails the size check.
    ''' </summary>
    Public m_nFileSize As Integer
    Public m_nSkipBytes As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bValid As Boolean

        bValid = True
        ' Simple validation checks...
        If (Val(TxtStart.Text) < 0) Or (Val(TxtStart.Text) > 65535) Then
            MessageBox.Show("Enter a valid start line number (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bValid = False
        End If
        If (Val(TxtIncrement.Text) < 1) Or (Val(TxtIncrement.Text) > 100) Then
            MessageBox.Show("Enter a valid line number increment (1-100)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bValid = False
        End If
        If (Val(txtDATA.Text) < 1) Or (Val(txtDATA.Text) > 20) Then
            MessageBox.Show("Use between 1 and 20 for data values per line.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bValid = False
        End If
        If (Val(txtSkip.Text) < 0) Then
            MessageBox.Show("Enter a valid number of bytes to skip.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bValid = False
        End If
        ' At least one byte must remain; for a 100-byte file, 99 passes and 100 is rejected.
        If (Val(txtSkip.Text) >= m_nFileSize) Then
            MessageBox.Show("You can't skip more bytes than the file size.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bValid = False
        End If
        If (bValid = True) Then
            ' CInt rounds fractions, so "10.6" passes the range check and is stored as 11.
            m_nStartLine = CInt(Val(TxtStart.Text))
            m_nIncrement = CInt(Val(TxtIncrement.Text))
            m_nDATAValsPerLine = CInt(Val(txtDATA.Text))
            m_nSkipBytes = CInt(Val(txtSkip.Text))
            ' All is well. Set a flag and return.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' The public fields keep whatever values they held before.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgImportBin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtStart.Text = "1000"
        TxtIncrement.Text = "10"
        txtDATA.Text = "8"
        txtSkip.Text = "0"
        m_nSkipBytes = 0
    End Sub
End Class
