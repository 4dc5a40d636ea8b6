''' <summary>
''' Collects a memory block range in a dialog, checks it, and leaves the result in public fields for
''' the caller to read once the dialog returns OK. Start and end text may be decimal or "$"-prefixed
''' hex, must each lie in 0–65535, and the end may not be below the start. In BASIC-block mode the
''' text is ignored and the fixed range 2048–32767 is stored instead. The include-address and
''' BASIC-block flags mirror their checkboxes through change handlers, and Load resets the addresses
''' and the include flag each time the form opens.
''' </summary>
Public Class dlgSaveMemBlock
    Public m_nStartAddress As Integer
    Public m_nEndAddress As Integer
    Public m_bIncludeAddress As Boolean
    Public m_bSaveBASICBlock As Boolean
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' True means the input is accepted; every rejection path, including the exception
        ' handlers, sets it False, so the dialog stays open and the fields stay unchanged.
        Dim bError As Boolean = True

        Dim nStartAddress As Integer = 0
        Dim nEndAddress As Integer = 0
        Dim strTempStartAddress As String = ""
        Dim strTempEndAddress As String = ""
        strTempStartAddress = Trim(txtBlockStart.Text)
        strTempEndAddress = Trim(txtBlockEnd.Text)

        Try
            If Not m_bSaveBASICBlock Then
                If strTempStartAddress = "" Then
                    MessageBox.Show("Enter a valid block start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bError = False
                    Exit Try
                Else

                    ' A leading "$" selects hex, so "$C000" becomes "C000" and then 49152.
                    ' "$FFFFFFFF" parses as -1 through two's complement and is then rejected by
                    ' the range check.
                    If strTempStartAddress(0) = "$" Then
                        strTempStartAddress = Microsoft.VisualBasic.Right(strTempStartAddress, strTempStartAddress.Length - 1)
                        nStartAddress = Convert.ToInt32(strTempStartAddress, 16)
                    Else
                        ' Decimal text such as "70000" parses without error but is stopped by the
                        ' range check that follows.
                        nStartAddress = Convert.ToInt32(strTempStartAddress, 10)
                    End If
                End If

                'Make sure it isn't below 0 or over 65535, the limits of the address space
                If nStartAddress < 0 Or nStartAddress > 65535 Then
                    MessageBox.Show("Enter a valid block start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bError = False
                    Exit Try
                End If

                If strTempEndAddress = "" Then
                    MessageBox.Show("Enter a valid block end address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bError = False
                    Exit Try
                Else

                    If strTempEndAddress(0) = "$" Then
                        strTempEndAddress = Microsoft.VisualBasic.Right(strTempEndAddress, strTempEndAddress.Length - 1)
                        nEndAddress = Convert.ToInt32(strTempEndAddress, 16)
                    Else
                        nEndAddress = Convert.ToInt32(strTempEndAddress, 10)
                    End If
                End If

                'Make sure it isn't below 0 or over 65535, the limits of the address space
                If nEndAddress < 0 Or nEndAddress > 65535 Then
                    MessageBox.Show("Enter a valid block end address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bError = False
                    Exit Try
                End If

                'Make sure the end address is after the start address
                If nEndAddress < nStartAddress Then
                    MessageBox.Show("Start address must be before the end address.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bError = False
                    Exit Try

                End If
            Else
                ' BASIC-block mode skips all parsing, so bad or empty text in the boxes does not
                ' block OK.
                bError = True
            End If


        Catch exc As InvalidCastException
            bError = False
        Catch exc As IndexOutOfRangeException
            bError = False
        Catch exc As System.ArgumentOutOfRangeException
            bError = False
        Catch exc As System.FormatException
            bError = False
        Catch exc As System.OverflowException
            bError = False
        Catch exc As System.ArgumentException
            bError = False
        End Try


        If bError Then
            ' The fixed BASIC range replaces whatever the boxes held.
            If m_bSaveBASICBlock Then
                m_nStartAddress = 2048
                m_nEndAddress = 32767
            Else
                m_nStartAddress = nStartAddress
                m_nEndAddress = nEndAddress
            End If

            ' DialogResult is set before Close so a ShowDialog caller sees OK and can then read
            ' the fields.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

   
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSaveMemBlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resetting here means a cancelled or reopened dialog never returns the previous
        ' addresses. m_bSaveBASICBlock is not reset and keeps its last value.
        m_nStartAddress = 0
        m_nEndAddress = 0
        ' Read directly because CheckedChanged does not fire for the checkbox's initial state.
        m_bIncludeAddress = optIncludeAddress.Checked
    End Sub

    Private Sub optIncludeAddress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIncludeAddress.CheckedChanged
        m_bIncludeAddress = optIncludeAddress.Checked
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Keeps the BASIC-block flag in step with its checkbox and disables GroupBox1 while that mode
    ''' is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSaveBASICBlock.CheckedChanged
        m_bSaveBASICBlock = optSaveBASICBlock.Checked
        GroupBox1.Enabled = Not optSaveBASICBlock.Checked
    End Sub
End Class
