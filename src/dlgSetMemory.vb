' Collects a start address, an end address and a fill byte from three text boxes, and checks each
' one before accepting the dialog. Each entry is read as decimal, or as hexadecimal when it starts
' with "$". The first failed check shows its own message and returns with the dialog still open.
' When every check passes, the three values are copied to the public fields and the dialog closes
' with an OK result. Cancel closes with a Cancel result and leaves the fields unchanged.
Imports System.Console

Public Class dlgSetMemory
    ''' <summary>
    ''' These three fields are written only on the accepted path in OK_Button_Click, so after a
    ''' cancel or failed input they keep their earlier values.
    ''' </summary>
    Public m_nStartAddr As Integer
    Public m_nEndAddr As Integer
    Public m_nValue As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bGood As Boolean = True
        Dim nStartAddr As Integer = 0
        Dim nEndAddr As Integer = 0
        Dim nValue As Integer = 0
        Dim sAddr As String = ""
        Dim sEndAddr As String = ""
        Dim sValue As String = ""

        sAddr = Trim(txtStartAddr.Text)
        sEndAddr = Trim(txtEndAddr.Text)
        sValue = Trim(txtValue.Text)

        ' Validate fields out for acceptable data
        Try
            ' Each failing check calls Return inside the Try block, so control never reaches
            ' Exit_Proc and only that specific message is shown.
            If sAddr = "" Then
                MessageBox.Show("Enter a valid start address (0-65535)", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                bGood = False
                Return
            ElseIf sAddr(0) = "$" Then
                ' The "$" prefix is dropped and the rest is parsed as base 16, so "$FF00" becomes
                ' "FF00" and gives 65280.
                sAddr = Microsoft.VisualBasic.Right(sAddr, sAddr.Length - 1)
                nStartAddr = Convert.ToInt32(sAddr, 16)
            Else
                nStartAddr = Convert.ToInt32(sAddr, 10)
            End If

            ' If no wrap is allowed, then must be between 0 and 65535
            If nStartAddr < 0 Or nStartAddr > 65535 Then
                MessageBox.Show("Enter a valid start address (0-65535)", My.Settings.cfgAppName, _
                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                bGood = False
                Return
            End If

            If sEndAddr = "" Then
                MessageBox.Show("Enter a valid end address (0-65535)", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                bGood = False
                Return
            ElseIf sEndAddr(0) = "$" Then
                sEndAddr = Microsoft.VisualBasic.Right(sEndAddr, sEndAddr.Length - 1)
                nEndAddr = Convert.ToInt32(sEndAddr, 16)
            Else
                nEndAddr = Convert.ToInt32(sEndAddr, 10)
            End If

            ' If no wrap is allowed, then must be between 0 and 65535
            If nEndAddr < 0 Or nEndAddr > 65535 Then
                MessageBox.Show("Enter a valid end address (0-65535)", My.Settings.cfgAppName, _
                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                bGood = False
                Return
            End If

            If sValue = "" Then
                MessageBox.Show("Enter a valid 'Set' value (0-255)", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                bGood = False
                Return
            ElseIf sValue(0) = "$" Then
                sValue = Microsoft.VisualBasic.Right(sValue, sValue.Length - 1)
                nValue = Convert.ToInt32(sValue, 16)
            Else
                nValue = Convert.ToInt32(sValue, 10)
            End If

            ' Value must be a byte, between 0 and 255
            If nValue < 0 Or nValue > 255 Then
                MessageBox.Show("Enter a valid 'Set' value (0-255)", My.Settings.cfgAppName, _
                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                bGood = False
                Return
            End If

            ' Equal start and end addresses pass this check, which allows a range of a single
            ' byte.
            If nEndAddr < nStartAddr Then
                MessageBox.Show("Start address must be before the end address.", My.Settings.cfgAppName, _
                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                bGood = False
                Return
            End If

        Catch ex As InvalidCastException
            bGood = False
        Catch ex As IndexOutOfRangeException
            bGood = False
        Catch ex As ArgumentOutOfRangeException
            bGood = False
        Catch ex As FormatException
            bGood = False
        Catch ex As OverflowException
            bGood = False
        Catch ex As ArgumentException
            bGood = False
        End Try
Exit_Proc:
        ' This is the only place where the parsed values reach the public fields and the dialog
        ' closes with OK.
        If bGood Then
            m_nStartAddr = nStartAddr
            m_nEndAddr = nEndAddr
            m_nValue = nValue
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("Enter valid address/value.", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
