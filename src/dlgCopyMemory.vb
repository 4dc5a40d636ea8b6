''' <summary>
''' Modal dialog that collects a start, end and destination address for a memory copy and hands them
''' back through its three public fields. The OK handler trims each text box, parses it as hex when
''' prefixed with "$" and as decimal otherwise, and checks each value lies in 0-65535 before
''' checking block order and overlap. The fields are written, and DialogResult set to OK, only after
''' every check passes. Cancel closes with DialogResult Cancel and leaves them untouched, so callers
''' should read the fields only after an OK result.
''' </summary>
Public Class dlgCopyMemory

  ''' <summary>
  ''' These hold the last accepted addresses. Each stays 0 until OK succeeds, and a later failed OK
  ''' does not change them.
  ''' </summary>
  Public m_nStartAddr As Integer
  Public m_nEndAddr As Integer
  Public m_nDestAddr As Integer

  Private Sub OK_Button_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles OK_Button.Click
    ' Starts True. Each specific check sets it False and returns after its own message, so the
    ' generic message below appears only when parsing throws.
    Dim bErr As Boolean = True
    Dim nStartAddr, nEndAddr, nDestAddr As Integer
    Dim sStartAddr, sEndAddr, sDestAddr As String

    nStartAddr = 0
    nEndAddr = 0
    nDestAddr = 0
    sStartAddr = ""
    sEndAddr = ""
    sDestAddr = ""

    '
    'Obtain TextBox text
    '
    sStartAddr = Trim(txtStartAddr.Text)
    sEndAddr = Trim(txtEndAddr.Text)
    sDestAddr = Trim(txtDestAddr.Text)

    Try
      If (sStartAddr = "") Then
        MessageBox.Show("Enter a valid start address (0-65535)", _
                        My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bErr = False
        Return
      End If
      ' A leading "$" selects hex, so "$FF" gives 255. Hex parsing reads up to 32 bits as two's
      ' complement, so "$FFFFFFFF" gives -1 and fails the range check below.
      If (sStartAddr(0) = "$") Then
        sStartAddr = Microsoft.VisualBasic.Right(sStartAddr, sStartAddr.Length - 1)
        nStartAddr = Convert.ToInt32(sStartAddr, 16)
      Else
        nStartAddr = Convert.ToInt32(sStartAddr, 10)
      End If
      If (nStartAddr < 0 Or nStartAddr > 65535) Then
        MessageBox.Show("Enter a valid start address (0-65535)", _
                        My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bErr = False
        Return
      End If

      If (sEndAddr = "") Then
        MessageBox.Show("Enter a valid end address (0-65535)", _
                        My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bErr = False
        Return
      End If
      If (sEndAddr(0) = "$") Then
        sEndAddr = Microsoft.VisualBasic.Right(sEndAddr, sEndAddr.Length - 1)
        nEndAddr = Convert.ToInt32(sEndAddr, 16)
      Else
        nEndAddr = Convert.ToInt32(sEndAddr, 10)
      End If
      If (nEndAddr < 0 Or nEndAddr > 65535) Then
        MessageBox.Show("Enter a valid end address (0-65535)", _
                        My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bErr = False
        Return
      End If

      If (sDestAddr = "") Then
        MessageBox.Show("Enter a valid destination address (0-65535)", _
                        My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bErr = False
        Return
      End If
      If (sDestAddr(0) = "$") Then
        sDestAddr = Microsoft.VisualBasic.Right(sDestAddr, sDestAddr.Length - 1)

        nDestAddr = Convert.ToInt32(sDestAddr, 16)
      Else
        nDestAddr = Convert.ToInt32(sDestAddr, 10)
      End If
      If (nDestAddr < 0 Or nDestAddr > 65535) Then
        MessageBox.Show("Enter a valid destination address (0-65535)", _
                        My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bErr = False
        Return
      End If
      If (nEndAddr < nStartAddr) Then
        MessageBox.Show("Start address must be before the end address.", _
                        My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bErr = False
        Return
      End If
      ' This rejects destinations that fall after the start but inside the block. For example,
      ' start 100, end 200, dest 150 is rejected, while a dest equal to 100 or outside 100-200
      ' passes.
      If (nDestAddr > nStartAddr And nDestAddr <= nEndAddr) Then
        MessageBox.Show("The destination address cannot be in the start/end address block.", _
                        My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bErr = False
        Return
      End If
    Catch ex0 As InvalidCastException
      bErr = False
    Catch ex1 As IndexOutOfRangeException
      bErr = False
    Catch ex2 As ArgumentOutOfRangeException
      bErr = False
    Catch ex3 As FormatException
      bErr = False
    Catch ex4 As OverflowException
      bErr = False
    Catch ex5 As ArgumentException
      bErr = False
    End Try

    ' The Return statements inside Try skip this block, so it runs only on success or after a
    ' caught exception.
    If (bErr) Then
      m_nStartAddr = nStartAddr
      m_nEndAddr = nEndAddr
      m_nDestAddr = nDestAddr
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    Else
      MessageBox.Show("Enter valid address/value.", _
                      My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub dlgCopyMemory_Load(ByVal sender As Object, _
                                 ByVal e As EventArgs) Handles MyBase.Load

  End Sub
End Class
