''' <summary>
''' Collects three sprite-fetch settings in a modal dialog: a start line, a starting sprite slot and
''' a sprite count. The caller reads them through read-only properties after the dialog closes. The
''' option-button handlers set or clear the Use flags and enable each text box only while its
''' numeric option is checked. The OK handler range-checks only the values whose option is checked,
''' then stores all three numbers, sets DialogResult and closes. If any check fails, the dialog
''' stays open.
''' </summary>
Public Class dlgGetSpriteData

#Region " Declarations "

    Private m_nStartLine As Integer
    Private m_nStartSprite As Integer
    Private m_nGetThisManySprites As Integer
    Private m_bUseStartLine As Boolean
    Private m_bUseStartSprite As Boolean
    Private m_bUseGetThisManySprites As Boolean

#End Region

#Region " Properties "

    Public ReadOnly Property StartLine() As Integer
        Get
            StartLine = m_nStartLine
        End Get
    End Property

    Public ReadOnly Property StartSprite() As Integer
        Get
            StartSprite = m_nStartSprite
        End Get
    End Property

    Public ReadOnly Property UseStartSprite() As Boolean
        Get
            UseStartSprite = m_bUseStartSprite
        End Get
    End Property

    Public ReadOnly Property UseStartLine() As Boolean
        Get
            UseStartLine = m_bUseStartLine
        End Get
    End Property

    Public ReadOnly Property UseGetThisManySprites() As Boolean
        Get
            UseGetThisManySprites = m_bUseGetThisManySprites
        End Get
    End Property

    Public ReadOnly Property GetThisManySprites() As Integer
        Get
            GetThisManySprites = m_nGetThisManySprites
        End Get
    End Property

#End Region
   
#Region " Button Click Events "

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim bOK As Boolean = True

        ' My.Settings supplies only the application name, which is used as the caption of each
        ' message box.
        With My.Settings

            ' Val reads the leading numeric part of the text, so "12abc" gives 12 and "abc" gives
            ' 0, which passes. "70000" fails because it is above 65000. Each failed check shows
            ' its own message, so up to three boxes can appear in turn.
            If optStart.Checked And (Val(txtLineNo.Text) < 0 Or Val(txtLineNo.Text) > 65000) Then
                MessageBox.Show("Enter a valid start line number (0-65000)", .cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
            End If

            If optStoreAt.Checked And (Val(txtSprite.Text) < 0 Or Val(txtSprite.Text) > 127) Then
                MessageBox.Show("Enter a valid sprite number (0-127)", .cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
            End If

            If optGetThisLot.Checked And (Val(txtGet.Text) < 0 Or Val(txtGet.Text) > 127) Then
                MessageBox.Show("Enter a valid sprite range (0-127)", .cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOK = False
            End If

            If bOK Then
                ' All three fields are overwritten even when their option is unchecked, so callers
                ' should test the matching Use flag before reading a value. Val returns a Double,
                ' and assigning it to an Integer rounds it, so "2.5" stores 2 and "3.5" stores 4.
                m_nStartLine = Val(txtLineNo.Text)
                m_nStartSprite = Val(txtSprite.Text)
                m_nGetThisManySprites = Val(txtGet.Text)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If

        End With

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

#Region " Form Control "

    Private Sub optFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFind.CheckedChanged
        m_bUseStartLine = False
    End Sub

    Private Sub optStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStart.CheckedChanged
        ' CheckedChanged fires when the button is checked and again when it is unchecked, so this
        ' handler runs both times and sets the flag to True each time. The value captured here is
        ' replaced when OK is pressed.
        txtLineNo.Enabled = optStart.Checked
        m_nStartLine = Val(txtLineNo.Text)
        m_bUseStartLine = True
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

    Private Sub dlgGetSpriteData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Default to:
        '--Start from line number
        '--Store starting at sprite
        '--Get this many sprites

        optStart.Checked = True
        ' Setting Checked raises the handlers above, which enable the text boxes and set the Use
        ' flags before the form is shown.
        optStoreAt.Checked = True
        optGetThisLot.Checked = True
        ' Both the sprite and count boxes start at 1, which lies inside the 0-127 range checked on
        ' OK.
        txtSprite.Text = "1"
        txtGet.Text = "1"

    End Sub

#End Region

End Class
