''' <summary>
''' Collects a memory address block and line-numbering settings, checks them, and hands them back
''' through public fields. Addresses may be decimal or $-prefixed hex, must lie in 0-65535, and the
''' start must not exceed the end. The start line, increment and values-per-line are range-checked
''' through Val. The fields are filled and DialogResult set to OK only when every check passes, so a
''' caller should read them only after ShowDialog returns OK.
''' </summary>
Public Class dlgCreateDATAFromMemory

    ''' <summary>
    ''' Line-numbering settings, filled from the text boxes only when OK succeeds.
    ''' </summary>
    Public m_nStartLine As Integer
    Public m_nIncrement As Integer
    Public m_nDATAValsPerLine As Integer

    ''' <summary>
    ''' Inclusive block bounds, each within 0-65535 and with start not above end once set.
    ''' </summary>
    Public m_nStartAddress As Integer
    Public m_nEndAddress As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' True means the input is valid; any failed check or caught exception sets it False.
        Dim bError As Boolean = True
        Dim nStartAddress As Integer
        Dim nEndAddress As Integer

        Dim szBlockStart As String
        Dim szBlockEnd As String

        szBlockStart = Trim(txtBlockStart.Text)
        szBlockEnd = Trim(txtBlockEnd.Text)
        Try

            If szBlockStart = "" Then
                MessageBox.Show("Enter a valid block start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
                Exit Try
            Else
                ' A leading $ marks hex, so "$C000" becomes "C000" and parses as 49152; without
                ' it, base 10 is used. Text that can't be parsed, or is too large, throws and is
                ' caught below.
                If szBlockStart(0) = "$" Then
                    szBlockStart = Microsoft.VisualBasic.Right(szBlockStart, szBlockStart.Length - 1)
                    nStartAddress = Convert.ToInt32(szBlockStart, 16)
                Else
                    nStartAddress = Convert.ToInt32(szBlockStart, 10)
                End If

                If nStartAddress < 0 Or nStartAddress > &HFFFF Then
                    MessageBox.Show("Enter a valid block start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bError = False
                    Exit Try
                End If

            End If

            If szBlockEnd = "" Then
                MessageBox.Show("Enter a valid block end address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
                Exit Try
            Else
                If szBlockEnd(0) = "$" Then
                    szBlockEnd = Microsoft.VisualBasic.Right(szBlockEnd, szBlockEnd.Length - 1)
                    nEndAddress = Convert.ToInt32(szBlockEnd, 16)
                Else
                    nEndAddress = Convert.ToInt32(szBlockEnd, 10)
                End If

                If nEndAddress < 0 Or nEndAddress > &HFFFF Then
                    MessageBox.Show("Enter a valid block end address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bError = False
                    ' Exit Try and GoTo earlyexit both land at the result check with bError False,
                    ' so the generic message follows the specific one.
                    GoTo earlyexit
                End If
            End If

            If nEndAddress < nStartAddress Then
                MessageBox.Show("Start address must be before the end address.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
                GoTo earlyexit
            End If

            ' Val reads the leading number and gives 0 for blank text, so a blank increment or
            ' values count fails its range check. These three checks don't stop early, so one
            ' click can show several messages.
            If Val(TxtStart.Text) < 0 Or Val(TxtStart.Text) > &HFFFF Then
                MessageBox.Show("Enter a valid start line number (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
            End If

            If Val(TxtIncrement.Text) < 1 Or Val(TxtIncrement.Text) > 100 Then
                MessageBox.Show("Enter a valid line number increment (1-100)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
            End If
            If Val(txtDATA.Text) < 1 Or Val(txtDATA.Text) > 20 Then
                MessageBox.Show("Use between 1 and 20 for data values per line.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
            End If

        Catch ex As InvalidCastException
            bError = False
        Catch ex As IndexOutOfRangeException
            bError = False
        Catch ex As ArgumentOutOfRangeException
            bError = False
        Catch ex As FormatException
            bError = False
        Catch ex As OverflowException
            bError = False
        Catch ex As ArgumentException
            bError = False
        End Try
earlyexit:
        If bError Then
            ' Val returns a Double, which is converted to Integer on assignment.
            m_nStartLine = Val(TxtStart.Text)
            m_nIncrement = Val(TxtIncrement.Text)
            m_nDATAValsPerLine = Val(txtDATA.Text)
            m_nStartAddress = nStartAddress
            m_nEndAddress = nEndAddress

            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' The dialog stays open so the user can correct the input.
            MessageBox.Show("Enter valid address/value.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgCreateDATAFromMemory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtStart.Text = "1000"
        TxtIncrement.Text = "10"
        txtDATA.Text = "8"
    End Sub
End Class
