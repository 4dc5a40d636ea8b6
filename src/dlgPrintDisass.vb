''' <summary>
''' Collects a start and end address for a disassembly printout as hex text, checks them when OK is
''' clicked and returns the upper-cased text through two public fields. The caller sets both fields
''' before showing the dialog so Load can fill the text boxes, then reads them back after a
''' DialogResult of OK. Invalid entries show a message and keep the dialog open.
''' </summary>
Public Class dlgPrintDisass
    Public m_szStartAddress, m_szEndAddress As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        m_szStartAddress = txtStartAddress.Text.ToUpper
        m_szEndAddress = txtEndAddress.Text.ToUpper

        Try
            Dim startAddr As Integer
            Dim endAddr As Integer

            ' Eight hex digits with the top bit set parse as negative, e.g. "FFFFFFFF" gives -1,
            ' so the range checks also test below zero. Non-hex text jumps to the Catch,
            ' which shows a message and leaves the dialog open.
            startAddr = Convert.ToInt32(m_szStartAddress, 16)
            endAddr = Convert.ToInt32(m_szEndAddress, 16)

            ' Both ends must fit in a 16-bit address space; e.g. "10000" parses to 65536 and is
            ' rejected.
            If (startAddr < 0 Or startAddr > &HFFFF) Then
                MessageBox.Show("Enter a valid Start address (0-$FFFF)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If (endAddr < 0 Or endAddr > &HFFFF) Then
                MessageBox.Show("Enter a valid End address (0-$FFFF)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Equal addresses are rejected as well, so "C000" to "C000" fails and the range is
            ' never empty.
            If (startAddr >= endAddr) Then
                MessageBox.Show("Start address must be before End address", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            m_szStartAddress = txtStartAddress.Text.ToUpper
            m_szEndAddress = txtEndAddress.Text.ToUpper

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Enter valid hex addresses (0-$FFFF)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both fields must be set before the dialog is shown, because ToUpper is called on them here.
    ''' </summary>
    Private Sub dlgPrintDisass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtStartAddress.Text = m_szStartAddress.ToUpper
        txtEndAddress.Text = m_szEndAddress.ToUpper
    End Sub
End Class
