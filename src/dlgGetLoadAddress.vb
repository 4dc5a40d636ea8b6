''' <summary>
''' A modal dialog that reads a load start address, typed in decimal or as hex with a leading '$',
''' and accepts it only if it parses and lies in 0-65535. On success the value goes into
''' m_nLoadAddress and the dialog closes with OK, so callers should read the field only after that
''' result. Any failure shows a message and leaves the dialog open for another try. Cancel closes it
''' without touching the field.
''' </summary>
Public Class dlgGetLoadAddress
    ''' <summary>
    ''' Written only by a successful OK, so after a cancel it keeps whatever value it had before.
    ''' </summary>
    Public m_nLoadAddress As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bLoadAddrOk As Boolean = True
        Dim nAddr As Integer = 0
        Dim szTmp As String = ""
        Try
            szTmp = Trim(txtLoadAddress.Text)
            If szTmp = "" Then
                MessageBox.Show("Enter a valid load start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bLoadAddrOk = False
                ' Returning here skips the final check below, so only this message appears and the
                ' dialog stays open.
                Return
            End If
            ' if the '$' char, convert from hex
            If szTmp(0) = "$" Then
                ' Removes the '$' so the rest parses as base 16, e.g. "$C000" becomes "C000",
                ' which gives 49152.
                szTmp = Microsoft.VisualBasic.Right(szTmp, szTmp.Length - 1)
                nAddr = Convert.ToInt32(szTmp, 16)
            Else
                nAddr = Convert.ToInt32(szTmp, 10)
            End If
            ' check addr
            If nAddr < 0 Or nAddr > 65535 Then
                MessageBox.Show("Enter a valid block start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bLoadAddrOk = False
                Return
            End If
        Catch ex As InvalidCastException
            bLoadAddrOk = False
        Catch ex As IndexOutOfRangeException
            bLoadAddrOk = False
        Catch ex As System.ArgumentOutOfRangeException
            bLoadAddrOk = False
        Catch ex As System.FormatException
            bLoadAddrOk = False
        Catch ex As System.ArgumentException
            bLoadAddrOk = False
        Catch ex As System.OverflowException
            bLoadAddrOk = False
        End Try
        ' Every catch above clears the flag, so all parse failures end in this single message.
        If bLoadAddrOk Then
            m_nLoadAddress = nAddr
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("Enter a valid block start address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgGetLoadAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
