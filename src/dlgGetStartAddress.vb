' Shows a modal dialog that reads a 16-bit hex load address from a text box and hands it to the
' caller through the public field m_nLoadAddress. OK parses and range-checks the trimmed text. It
' stores the value and closes with DialogResult.OK only when the text is valid; otherwise it shows
' a message and stays open. Cancel closes with DialogResult.Cancel and leaves the field as it was,
' so callers should read the field only after OK.
Imports System.Windows.Forms

Public Class dlgGetStartAddress
    ''' <summary>
    ''' Holds the last accepted address and starts at 0; a rejected or cancelled entry leaves it
    ''' unchanged.
    ''' </summary>
    Public m_nLoadAddress As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim IsOK As Boolean = True
        Dim nAddr As Integer = 0

        Dim strAddr As String = ""

        Try
            strAddr = Trim(txtLoadAddress.Text)
            If strAddr = "" Then
                IsOK = False
                ' Exit Try skips parsing, so an empty box goes straight to the error message
                ' below.
                Exit Try
            End If

            ' The address is hex, as the label asks, with or without a leading $.
            If strAddr(0) = "$" Then
                ' hex
                strAddr = Microsoft.VisualBasic.Strings.Right(strAddr, strAddr.Length - 1)
                ' Right drops the leading $, so "$C000" becomes "C000", which base-16 parsing
                ' reads as 49152.
                nAddr = Convert.ToInt32(strAddr, 16)
            Else
                nAddr = Convert.ToInt32(strAddr, 16)
            End If

            ' This catches hex that wrapped below zero.
            If nAddr < 0 Or nAddr > 65535 Then
                IsOK = False
            End If
        Catch InvEx As InvalidCastException
            IsOK = False
        Catch InxEx As IndexOutOfRangeException
            IsOK = False
        Catch rng As ArgumentOutOfRangeException
            IsOK = False
        Catch fmt As FormatException
            IsOK = False
        Catch ovrf As OverflowException
            IsOK = False
        Catch arg As ArgumentException
            IsOK = False
        End Try

        If IsOK = True Then
            m_nLoadAddress = nAddr
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("Enter a valid program start address ($0-$FFFF)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub dlgGetStartAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
