''' <summary>
''' Collects a library name and two 16-bit addresses, and checks them before accepting. The load
''' handler fills both address boxes with hex defaults. The OK handler trims the inputs, reads each
''' address as hex when it starts with "$" and as decimal otherwise, and checks that each lies in
''' 0-65535. A failed check or a parse exception leaves the dialog open. Only when every check
''' passes are the public fields set and the dialog closed with OK, so callers read those fields
''' after an OK result.
''' </summary>
Public Class dlgNewLibrary

    ''' <summary>
    ''' These public results are written only when the OK checks succeed, so after a failed check or
    ''' Cancel they keep their earlier values.
    ''' </summary>
    Public m_szName As String
    Public m_nStartAddress As Integer
    Public m_nVarBlockAddress As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim bError As Boolean
        Dim nStartAddress As Integer = Nothing
        Dim nVarblockAddress As Integer = Nothing
        Dim szName As String = ""
        Dim szStartAddress As String = ""
        Dim szVarBlockAddress As String = ""

        ' Despite its name, True here means the input is acceptable; each failed check sets it
        ' False and jumps past the remaining checks.
        bError = True

        szName = Trim(txtLibName.Text)
        szStartAddress = Trim(txtStartAddress.Text)
        szVarBlockAddress = Trim(txtVarblockAddress.Text)

        Try

            If Trim(szName) = "" Then
                MessageBox.Show("Enter a valid Library name", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                bError = False
                GoTo update_values
            End If

            If szStartAddress = "" Then
                MessageBox.Show("Enter a valid library start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
                GoTo update_values
            End If

            'check for $, else, decimal
            If szStartAddress.Chars(0) = "$" Then
                ' Drops the "$" and reads the rest as hex, so the default "$7000" becomes 28672.
                szStartAddress = Microsoft.VisualBasic.Right(szStartAddress, szStartAddress.Length - 1)
                nStartAddress = Convert.ToInt32(szStartAddress, 16)
            Else
                nStartAddress = Convert.ToInt32(szStartAddress, 10)
            End If

            ' Catches values that parse but do not fit in 16 bits, such as decimal "70000" or hex
            ' "$10000" (65536).
            If nStartAddress < 0 Or nStartAddress > 65535 Then
                MessageBox.Show("Enter a valid library start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
                GoTo update_values
            End If

            If szVarBlockAddress = "" Then
                MessageBox.Show("Enter a valid Varblock address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
                GoTo update_values
            End If

            'check for $, else, decimal
            If szVarBlockAddress.Chars(0) = "$" Then
                szVarBlockAddress = Microsoft.VisualBasic.Right(szVarBlockAddress, szVarBlockAddress.Length - 1)
                ' Uses the same rule as the start address, so the default "$C000" becomes 49152.
                nVarblockAddress = Convert.ToInt32(szVarBlockAddress, 16)
            Else
                nVarblockAddress = Convert.ToInt32(szVarBlockAddress, 10)
            End If

            If nVarblockAddress < 0 Or nVarblockAddress > 65535 Then
                MessageBox.Show("Enter a valid Varblock address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bError = False
                GoTo update_values
            End If


        Catch ex As InvalidCastException
            ' A parse failure ends up in one of these handlers and shows no message; the dialog
            ' stays open so the user can correct the entry.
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

update_values:

        If bError Then
            m_nStartAddress = nStartAddress
            m_nVarBlockAddress = nVarblockAddress
            ' Spaces inside the name become underscores, so "my lib" is stored as "my_lib".
            m_szName = Replace(szName, " ", "_")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgNewLibrary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtStartAddress.Text = "$7000"
        txtVarblockAddress.Text = "$C000"
    End Sub
End Class
