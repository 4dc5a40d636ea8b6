''' <summary>
''' Collects the settings for a binary export: a file name, an optional load address, a start line
''' (or the find option) and a byte count (or the keep-going option). The option handlers enable the
''' matching text boxes and set the Use flags as the user switches between options. OK checks every
''' entry and shows one message for each failed check. Only when all checks pass does it store the
''' values and close with DialogResult.OK, after which the caller reads them through the read-only
''' properties.
''' </summary>
Public Class dlgExportBin
  Private m_szFileName As String
  ''' <summary>
  ''' Holds -1 when no load address is wanted, and otherwise a value from 0 to 65535.
  ''' </summary>
  Private m_nLoadAddress As Integer
  Private m_nStartLine As Integer
  Private m_nGetThisManyBytes As Integer
  Private m_bUseStartLine As Boolean
  Private m_bUseGetThisManyBytes As Boolean
  Public ReadOnly Property StartLine() As Integer
    Get
      Return m_nStartLine
    End Get
  End Property
  Public ReadOnly Property FileName() As String
    Get
      Return m_szFileName
    End Get
  End Property
  Public ReadOnly Property LoadAddress() As Integer
    Get
      Return m_nLoadAddress
    End Get
  End Property
  Public ReadOnly Property UseStartLine() As Boolean
    Get
      Return m_bUseStartLine
    End Get
  End Property
  Public ReadOnly Property UseGetThisManyBytes() As Boolean
    Get
      Return m_bUseGetThisManyBytes
    End Get
  End Property
  Public ReadOnly Property GetThisManyBytes() As Integer
    Get
      Return m_nGetThisManyBytes
    End Get
  End Property

  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    ' Stays True only if no check below fails, so the user can see several messages before the
    ' dialog stays open.
    Dim bFound As Boolean = True
    If (Trim(txtFilename.Text) = "") Then
      MessageBox.Show("Enter a filename.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
      bFound = False
    End If
    If (Trim(txtLoadAddress.Text) = "") Then
      MessageBox.Show("Enter a load address, or <none> if not required.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
      bFound = False
    End If
    If (optStart.Checked = True) Then
      ' Val reads only leading numeric text, so "12ab" passes as 12.
      If (Trim(txtLineNo.Text) = "" Or Val(txtLineNo.Text) < 0 Or Val(txtLineNo.Text) > 65000) Then
        MessageBox.Show("Enter a valid start line number (0-65000)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bFound = False
      End If
    End If
    If (optGetThisLot.Checked = True) Then
      If (Trim(txtGet.Text) = "" Or Val(txtGet.Text) < 0 Or Val(txtGet.Text) > 65535) Then
        MessageBox.Show("Enter a valid byte count (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bFound = False
      End If
    End If
    Dim szAddress As String = Trim(txtLoadAddress.Text)
    If (txtLoadAddress.Text <> "<none>") Then

      ' A leading "$" marks hex. For example, "$C000" becomes "&HC000", which converts to 49152.
      If (szAddress <> "" AndAlso szAddress(0) = "$") Then
        Dim szHex As String = Microsoft.VisualBasic.Right(szAddress, Len(szAddress) - 1)
        Dim nHexAddress As Integer
        ' Convert Hex to int. Text that is not hex, or too big, fails the range check below.
        Try
          nHexAddress = CType("&H" & szHex, Long)
        Catch ex As InvalidCastException
          nHexAddress = -1
        Catch ex As OverflowException
          nHexAddress = -1
        End Try
        m_nLoadAddress = nHexAddress
      Else
        ' Try as decimal.
        m_nLoadAddress = Val(txtLoadAddress.Text)
      End If
      ' This also catches the -1 left by a failed hex conversion.
      If m_nLoadAddress < 0 Or m_nLoadAddress > 65535 Then
        MessageBox.Show("Enter a valid load address (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        bFound = False
      End If
    Else
      m_nLoadAddress = -1
    End If
    ' The file name is taken from the text box here, so a name typed after browsing replaces the
    ' one chosen in btnBrowse_Click.
    If (bFound = True) Then
      m_szFileName = txtFilename.Text
      ' Both values are stored even when their options are not selected, so consumers should check
      ' UseStartLine and UseGetThisManyBytes first.
      m_nStartLine = Val(txtLineNo.Text)
      m_nGetThisManyBytes = Val(txtGet.Text)
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()
    End If
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    ' The fields are left unchanged, so the caller should ignore the properties on Cancel.
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
    Dim fileDialog As OpenFileDialog = New OpenFileDialog()
    fileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    ' The filter lists .bin files first, so they are shown by default.
    fileDialog.Filter = "Binary files (*.bin)|*.bin|All Files (*.*)|*.*"
    If (fileDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
      m_szFileName = fileDialog.FileName
      txtFilename.Text = fileDialog.FileName
    End If
  End Sub

  ''' <summary>
  ''' Sets the defaults each time the form loads: no load address, and both the start-line and
  ''' byte-count options on.
  ''' </summary>
  Private Sub dlgExportBin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    txtLoadAddress.Text = "<none>"
    m_nLoadAddress = -1
    optStart.Checked = True
    optGetThisLot.Checked = True
    m_bUseStartLine = True
    m_bUseGetThisManyBytes = True
  End Sub

  ''' <summary>
  ''' Runs on both check and uncheck, and txtLineNo is enabled only while optStart is checked.
  ''' </summary>
  Private Sub optStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStart.CheckedChanged
    txtLineNo.Enabled = optStart.Checked
    m_nStartLine = Val(txtLineNo.Text)
    m_bUseStartLine = True
  End Sub

  ''' <summary>
  ''' Clears the start-line flag and disables the line-number box.
  ''' </summary>
  Private Sub optFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFind.CheckedChanged
    m_bUseStartLine = False
    txtLineNo.Enabled = False
  End Sub

  Private Sub optGetThisLot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGetThisLot.CheckedChanged
    ' Enables txtGet only while optGetThisLot is checked, and reads its current value.
    txtGet.Enabled = optGetThisLot.Checked
    m_nGetThisManyBytes = Val(txtGet.Text)
    m_bUseGetThisManyBytes = True
  End Sub

  Private Sub optKeepGoing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKeepGoing.CheckedChanged
    ' Clears the byte-count flag, so the stored count is not meant to be used.
    m_bUseGetThisManyBytes = False
  End Sub
End Class
