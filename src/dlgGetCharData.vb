''' <summary>
''' A dialog that collects a start line, a start character position and a character count, each
''' switched on or off by a pair of option buttons. The CheckedChanged handlers set the Use flags
''' and enable the matching text box. OK validates only the entries whose option is checked, then
''' copies all three text boxes into the fields and closes with DialogResult.OK. The caller reads
''' the properties after the dialog closes and should test the Use flags before using the numbers.
''' </summary>
Public Class dlgGetCharData

  ''' <summary>
  ''' The start values are also written by the CheckedChanged handlers, but OK overwrites all three
  ''' fields from the text boxes.
  ''' </summary>
  Private m_nStartLine As Integer
  Private m_nStartChar As Integer
  Private m_nGetThisManyChars As Integer
  Private m_bUseStartLine As Boolean
  Private m_bUseStartChar As Boolean
  Private m_bUseGetThisManyChars As Boolean

  Public ReadOnly Property StartLine() As Integer
    Get
      Return m_nStartLine
    End Get
  End Property
  Public ReadOnly Property StartChar() As Integer
    Get
      Return m_nStartChar
    End Get
  End Property
  Public ReadOnly Property UseStartChar() As Boolean
    Get
      Return m_bUseStartChar
    End Get
  End Property
  Public ReadOnly Property UseStartLine() As Boolean
    Get
      Return m_bUseStartLine
    End Get
  End Property
  Public ReadOnly Property UseGetThisManyChars() As Boolean
    Get
      Return m_bUseGetThisManyChars
    End Get
  End Property
  Public ReadOnly Property GetThisManyChars() As Integer
    Get
      Return m_nGetThisManyChars
    End Get
  End Property

  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    Dim bOK As Boolean = True

    ' validate input
    If optStart.Checked And ((Val(txtLineNo.Text) < 0) Or (Val(txtLineNo.Text) > 65000)) Then
      MessageBox.Show("Enter a valid start line number (0-65000)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
      bOK = False
    End If
    If optStoreAt.Checked And ((Val(txtChar.Text) < 0) Or (Val(txtChar.Text) > 511)) Then
      MessageBox.Show("Enter a valid character number (0-511)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
      bOK = False
    End If

    If optGetThisLot.Checked And ((Val(txtGet.Text) < 0) Or (Val(txtGet.Text) > 511)) Then
      MessageBox.Show("Enter a valid character range (0-511)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
      bOK = False
    End If

    ' Each failed check shows its own message, so one click can show several, and the dialog stays
    ' open until every checked entry is in range.
    If bOK Then
      ' CInt rounds Val's result, so "12.7" becomes 13. Fields are filled even when their text box
      ' is disabled.
      m_nStartLine = CInt(Val(txtLineNo.Text))
      m_nStartChar = CInt(Val(txtChar.Text))
      m_nGetThisManyChars = CInt(Val(txtGet.Text))

      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    End If
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub optFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFind.CheckedChanged
    ' look from current line no onwards
    m_bUseStartLine = False
  End Sub

  ''' <summary>
  ''' CheckedChanged fires on both check and uncheck, so this handler sets the flag to True in
  ''' either direction.
  ''' </summary>
  Private Sub optStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStart.CheckedChanged
    txtLineNo.Enabled = optStart.Checked
    m_nStartLine = CInt(Val(txtLineNo.Text))
    m_bUseStartLine = True
  End Sub

  Private Sub optStoreAt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStoreAt.CheckedChanged
    txtChar.Enabled = optStoreAt.Checked
    m_nStartChar = CInt(Val(txtChar.Text))
    m_bUseStartChar = True
  End Sub

  Private Sub optStoreCurrent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStoreCurrent.CheckedChanged
    m_bUseStartChar = False
  End Sub

  Private Sub optGetThisLot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGetThisLot.CheckedChanged
    txtGet.Enabled = optGetThisLot.Checked
    m_nGetThisManyChars = CInt(Val(txtGet.Text))
    m_bUseGetThisManyChars = True
  End Sub

  Private Sub optKeepGoing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKeepGoing.CheckedChanged
    m_bUseGetThisManyChars = False
  End Sub

  ''' <summary>
  ''' txtLineNo gets no default, and Val of empty text gives 0.
  ''' </summary>
  Private Sub dlgGetCharData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    optStart.Checked = True
    optStoreAt.Checked = True
    optGetThisLot.Checked = True
    txtChar.Text = "0"
    txtGet.Text = "1"
  End Sub
End Class
