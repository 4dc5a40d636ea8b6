''' <summary>
''' Dialog that collects three choices for reading sprite data: whether to start at a typed label,
''' whether to store from a typed sprite number or the current one, and whether to take a typed
''' count or keep going. The radio-button handlers set the Use flags and enable the matching text
''' boxes. OK validates the numbers and copies all three text boxes into the fields behind the
''' read-only properties. Callers should read the properties after ShowDialog returns OK.
''' </summary>
Public Class dlgGetSpriteDataFromAssy

    Dim m_szStartLabel As String
    Dim m_nStartSprite As Integer
    Dim m_nGetThisManySprites As Integer
    Dim m_bUseStartLabel As Boolean
    Dim m_bUseStartSprite As Boolean
    Dim m_bUseGetThisManySprites As Boolean

    Public ReadOnly Property StartLabel() As String
        Get
            Return m_szStartLabel
        End Get
    End Property

    Public ReadOnly Property StartSprite() As Integer
        Get
            Return m_nStartSprite
        End Get
    End Property

    Public ReadOnly Property UseStartSprite() As Boolean
        Get
            Return m_bUseStartSprite
        End Get
    End Property

    Public ReadOnly Property UseStartLabel() As Boolean
        Get
            Return m_bUseStartLabel
        End Get
    End Property

    Public ReadOnly Property UseGetThisManySprites() As Boolean
        Get
            Return m_bUseGetThisManySprites
        End Get
    End Property

    Public ReadOnly Property GetThisManySprites() As Integer
        Get
            Return m_nGetThisManySprites
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bOK As Boolean = True


        'Validate
        If optStoreAt.Checked And (Val(txtSprite.Text) < 0 Or Val(txtSprite.Text) > 127) Then
            MessageBox.Show("Enter a valid sprite number (0-127)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Both checks always run, so two messages can appear before the dialog stays open.
            bOK = False
        End If
        If optGetThisLot.Checked And (Val(txtGet.Text) < 0 Or Val(txtGet.Text) > 127) Then
            MessageBox.Show("Enter a valid sprite range (0-127)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bOK = False
        End If

        If bOK Then
            m_szStartLabel = txtLabel.Text
            ' All three values are stored even when their option is off. The Use flags tell the
            ' caller which ones apply.
            m_nStartSprite = Val(txtSprite.Text)
            m_nGetThisManySprites = Val(txtGet.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub optFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFind.CheckedChanged
        ' Sets only the flag. Enabling the label box is left to optStart's handler, which runs
        ' when optStart is checked and when it is unchecked.
        m_bUseStartLabel = False
    End Sub

    Private Sub optStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStart.CheckedChanged
        ' Enabled follows optStart's new state on both checking and unchecking.
        txtLabel.Enabled = optStart.Checked
        m_szStartLabel = txtLabel.Text
        m_bUseStartLabel = True
    End Sub

    Private Sub optStoreAt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStoreAt.CheckedChanged
        txtSprite.Enabled = optStoreAt.Checked
        m_nStartSprite = Val(txtSprite.Text)
        m_bUseStartSprite = True
    End Sub

    Private Sub optStoreCurrent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStoreCurrent.CheckedChanged
        m_bUseStartSprite = False
    End Sub

    Private Sub optGetThisLot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGetThisLot.CheckedChanged
        txtGet.Enabled = optGetThisLot.Checked
        m_nGetThisManySprites = Val(txtGet.Text)
        m_bUseGetThisManySprites = True
    End Sub

    Private Sub optKeepGoing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKeepGoing.CheckedChanged
        m_bUseGetThisManySprites = False
    End Sub

    Private Sub dlgGetSpriteDataFromAssy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked raises the handlers above, so the three Use flags start True and the
        ' text boxes start enabled.
        optStart.Checked = True
        optStoreAt.Checked = True
        optGetThisLot.Checked = True
        ' The defaults are set after the handlers have read the text boxes, so OK re-reads them.
        txtSprite.Text = "1"
        txtGet.Text = "1"
    End Sub
End Class
