''' <summary>
''' A dialog that collects three settings: a start label, a starting character number and a count of
''' characters to get. Three pairs of radio buttons set the Use flags in their CheckedChanged
''' handlers and enable the matching text box. OK checks the two numbers, copies all three text
''' values into fields, and closes with DialogResult.OK. The caller reads the read-only properties
''' after the dialog returns OK.
''' </summary>
Public Class dlgGetCharDataFromAssy

    Private m_szStartLabel As String
    Private m_nStartChar As Integer
    Private m_nGetThisManyChars As Integer
    Private m_bUseStartLabel As Boolean
    Private m_bUseStartChar As Boolean
    Private m_bUseGetThisManyChars As Boolean

    Public ReadOnly Property StartLabel() As String
        Get
            StartLabel = m_szStartLabel
        End Get
    End Property

    Public ReadOnly Property StartChar() As Integer
        Get
            StartChar = m_nStartChar
        End Get
    End Property

    Public ReadOnly Property UseStartChar() As Boolean
        Get
            UseStartChar = m_bUseStartChar
        End Get
    End Property

    ''' <summary>
    ''' Despite its name, this reports the start-label flag.
    ''' </summary>
    Public ReadOnly Property UseStartLine() As Boolean
        Get
            UseStartLine = m_bUseStartLabel
        End Get
    End Property

    Public ReadOnly Property UseGetThisManyChars() As Boolean
        Get
            UseGetThisManyChars = m_bUseGetThisManyChars
        End Get
    End Property

    Public ReadOnly Property GetThisManyChars() As Integer
        Get
            GetThisManyChars = m_nGetThisManyChars
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bIsOK As Boolean = True
        ' Val reads only the leading number, so "12abc" gives 12 and non-numeric text gives 0,
        ' which passes; "600" fails the 0-511 check. Both checks always run, so both messages can
        ' appear in turn.
        If (optStoreAt.Checked And (Val(txtChar.Text) < 0 Or Val(txtChar.Text) > 511)) Then
            MessageBox.Show("Enter a valid character number (0-511)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            bIsOK = False
        End If
        If (optGetThisLot.Checked And (Val(txtGet.Text) < 0 Or Val(txtGet.Text) > 511)) Then
            MessageBox.Show("Enter a valid character range (0-511)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            bIsOK = False
        End If
        ' On failure the dialog stays open. On success all three texts are stored even when their
        ' boxes are disabled; CInt rounds, so "7.6" becomes 8.
        If (bIsOK) Then
            m_szStartLabel = txtLabel.Text
            m_nStartChar = CInt(Val(txtChar.Text))
            m_nGetThisManyChars = CInt(Val(txtGet.Text))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub optFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFind.CheckedChanged
        m_bUseStartLabel = False
    End Sub

    Private Sub optStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStart.CheckedChanged
        ' Each handler runs when its button is checked or unchecked.
        txtLabel.Enabled = optStart.Checked
        m_szStartLabel = txtLabel.Text
        m_bUseStartLabel = True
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

    Private Sub dlgGetCharDataFromAssy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking these buttons runs their CheckedChanged handlers before the default texts below
        ' are set. OK reads the texts again, so the stored numbers still match what is shown.
        optStart.Checked = True
        optStoreAt.Checked = True
        optGetThisLot.Checked = True
        txtChar.Text = "0"
        txtGet.Text = "1"
    End Sub
End Class
