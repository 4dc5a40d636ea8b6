''' <summary>
''' Collects and checks a start and end address for a memory printout, passing them in and out as
''' hex text through two public fields. The caller sets the fields before showing the dialog so Load
''' can fill the boxes, and reads the upper-cased text back once the dialog returns OK. OK parses
''' both values and checks each against the 16-bit range, their order and 8-byte alignment. On any
''' failure it shows a message and the dialog stays open.
''' </summary>
Public Class dlgPrintMemory
    Public m_szStartAddress, m_szEndAddress As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        m_szStartAddress = txtStartAddress.Text.ToUpper
        m_szEndAddress = txtEndAddress.Text.ToUpper

        Try
            Dim startAddr As Integer
            Dim endAddr As Integer

            ' Non-hex text throws into the Catch, which shows a message and keeps the dialog
            ' open. "FFFFFFFF" parses as -1 and fails the range check.
            startAddr = Convert.ToInt32(m_szStartAddress, 16)
            endAddr = Convert.ToInt32(m_szEndAddress, 16)

            If (startAddr < 0 Or startAddr > &HFFFF) Then
                MessageBox.Show("Enter a valid Start address (0-$FFFF)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If (endAddr < 0 Or endAddr > &HFFFF) Then
                MessageBox.Show("Enter a valid End address (0-$FFFF)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If (startAddr >= endAddr) Then
                MessageBox.Show("Start address must be before End address", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Mod 8 enforces alignment: "1008" is 4104, remainder 0, and passes; "1004" is 4100,
            ' leaves 4 and is rejected.
            If ((startAddr Mod 8) <> 0) Then
                MessageBox.Show("Start address must be on an 8 byte boundary", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' With both ends aligned and start below end, the range spans at least 8 bytes, e.g. 0
            ' to 8.
            If ((endAddr Mod 8) <> 0) Then
                MessageBox.Show("End address must be on an 8 byte boundary", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            m_szStartAddress = txtStartAddress.Text.ToUpper
            m_szEndAddress = txtEndAddress.Text.ToUpper

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Enter valid hexadecimal Start and End addresses (0-$FFFF)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Throws if the caller left either field unset, since ToUpper is called on it directly.
    ''' </summary>
    Private Sub dlgPrintMemory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtStartAddress.Text = m_szStartAddress.ToUpper
        txtEndAddress.Text = m_szEndAddress.ToUpper
    End Sub
End Class
