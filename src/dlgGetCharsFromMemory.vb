''' <summary>
''' Dialog that collects a memory start address, a character count and a starting character number,
''' and exposes them through the public fields below once the user confirms valid input.
''' </summary>
Public Class dlgGetCharsFromMemory
    ''' <summary>
    ''' The three public fields are written only when every check in OK_Button_Click passes, so
    ''' callers should read them only after the dialog returns DialogResult.OK.
    ''' </summary>
    Public m_nStartAddr As Integer
    Public m_nChars As Integer
    Public m_nStartChar As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Validate the user input and save to member variables
        Dim bOK As Boolean = True

        Dim nStartAddr As Integer = 0
        Dim nChars As Integer = 0
        Dim nStartChar As Integer = 1

        Dim strStartAddr As String = ""
        Dim strNumChars As String = ""
        Dim strStartChar As String = ""

        ' Trimming first means input that is only whitespace counts as empty and gets the matching
        ' message instead of a parse failure.
        strStartAddr = Trim(txtStartAddr.Text)
        strNumChars = Trim(txtNumChars.Text)
        strStartChar = Trim(txtStartChar.Text)

        Try
            ' Check for valid start address
            If strStartAddr = "" Then
                MessageBox.Show("Enter a valid start address (0-65535)", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
                GoTo Get_Out
            End If

            ' Always process as text, clear out leading $
            If strStartAddr(0) = "$" Then
                strStartAddr = Microsoft.VisualBasic.Right(strStartAddr, strStartAddr.Length - 1)
                ' Convert it to an integer
                nStartAddr = Convert.ToInt32(strStartAddr, 16)
            Else
                nStartAddr = Convert.ToInt32(strStartAddr, 10)
            End If

            If nStartAddr < 0 Or nStartAddr > 65535 Then
                MessageBox.Show("Enter a valid start address (0-65535)", My.Settings.cfgAppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
                GoTo Get_Out
            End If

            ' Check for valid number of chars to get
            If strNumChars = "" Then
                MessageBox.Show("Enter a valid number of characters to extract (0-512)", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
                GoTo Get_Out
            End If

            ' Convert number to integer
            nChars = Convert.ToInt32(strNumChars, 10)

            If nChars < 0 Or nChars > 512 Then
                MessageBox.Show("Enter a valid number of characters to extract (0-512)", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
                GoTo Get_Out
            End If

            ' Check for valid starting char number
            If strStartChar = "" Then
                MessageBox.Show("Enter a valid starting character number (0-512)", My.Settings.cfgAppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
                GoTo Get_Out
            End If

            ' Convert number to integer
            nStartChar = Convert.ToInt32(strStartChar, 10)

            If nStartChar < 0 Or nStartChar > 512 Then
                MessageBox.Show("Enter a valid starting character number (0-512)", My.Settings.cfgAppName, _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
                GoTo Get_Out
            End If

            ' Make sure we aren't trying to read beyond the top of memory
            If (nStartAddr + (8 * nChars)) > 65535 Then
                MessageBox.Show("Cannot extract characters from addresses higher than 65535.", My.Settings.cfgAppName, _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
                GoTo Get_Out
            End If

            ' The character numbers must fit within 512, so 492 plus 20 (512) passes while 500
            ' plus 20 (520) fails.
            If (nStartChar + nChars) > 512 Then
                MessageBox.Show("Cannot extract more characters than the max. number of characters (512).", My.Settings.cfgAppName, _
       MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
                GoTo Get_Out
            End If

            'Success, return all of the values
        Catch exInvalidCast As InvalidCastException
            bOK = False
        Catch exOutOfRange As IndexOutOfRangeException
            bOK = False
        Catch exArgOutOfRange As ArgumentOutOfRangeException
            bOK = False
        Catch exFormat As FormatException
            bOK = False
        Catch exOverflow As OverflowException
            bOK = False
        Catch exArgument As ArgumentException
            bOK = False
        End Try


' Every rejection jumps here with bOK False, which skips the assignments and leaves the form open
' so the user can correct the input.
Get_Out:
        If bOK = True Then
            m_nStartAddr = nStartAddr
            m_nChars = nChars
            m_nStartChar = nStartChar
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel and Return
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dlgGetCharsFromMemory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
