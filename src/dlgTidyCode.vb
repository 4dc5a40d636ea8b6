''' <summary>
''' A dialog for choosing code-tidy options: whether to remove blank lines, whether to insert a
''' space after line numbers, and a case choice. On load it copies the saved settings into three
''' private fields and sets the check boxes and option buttons from them. Each control's change
''' handler writes its new state back into the matching field. OK saves the fields to My.Settings
''' and persists them, while Cancel closes without saving. Callers read the choices through the
''' three public properties.
''' </summary>
Public Class dlgTidyCode

    Private bInsertSpace As Boolean         'Are we to insert a 'space' after any line numbers
    Private bRemoveBlankLines As Boolean    'Are we to strip out 'empty' lines
    ''' <summary>
    ''' Holds one of the assyCaseOpts values.
    ''' </summary>
    Private nCaseOpts As Integer            'Indicates case choice

    ''' <summary>
    ''' A value assigned before the dialog loads is replaced, because Load reads the field again
    ''' from My.Settings.
    ''' </summary>
    Public Property CaseOpts() As Integer
        Get
            Return nCaseOpts
        End Get
        Set(ByVal value As Integer)
            nCaseOpts = value
        End Set
    End Property


    'Do we remove blank lines
    Public Property RemoveBlankLines() As Boolean
        Get
            Return bRemoveBlankLines
        End Get
        Set(ByVal value As Boolean)
            bRemoveBlankLines = value
        End Set
    End Property

    'Were we to insert a space after the new line number
    Public Property InsertSpace() As Boolean
        Get
            Return bInsertSpace
        End Get
        Set(ByVal value As Boolean)
            bInsertSpace = value
        End Set
    End Property


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' The fields already hold the current control states, since each change handler updates
        ' its field as the user clicks.
        My.Settings.cfgCaseOpts = nCaseOpts                         'Store settings
        My.Settings.cfgInsertSpace = bInsertSpace
        My.Settings.cfgRemoveBlankLines = bRemoveBlankLines
        My.Settings.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' My.Settings is not written here, so the saved options stay as they were, though the
        ' fields keep any changes made while the dialog was open.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dlgTidyCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        bInsertSpace = My.Settings.cfgInsertSpace
        bRemoveBlankLines = My.Settings.cfgRemoveBlankLines
        nCaseOpts = My.Settings.cfgCaseOpts

        ' Setting Checked raises the CheckedChanged handlers below, which write the same values
        ' back into the fields.
        chkInsertSpace.Checked = bInsertSpace
        chkRemoveBlankLines.Checked = bRemoveBlankLines
        ' Only casNormal, casTxtUp and casTxtLo select a button here; any other value leaves the
        ' option buttons as they are.
        Select Case nCaseOpts
            Case assyCaseOpts.casNormal
                optNoConvert.Checked = True
            Case assyCaseOpts.casTxtUp
                optTextUpper.Checked = True
            Case assyCaseOpts.casTxtLo
                optTextLower.Checked = True
        End Select

    End Sub


    Private Sub optKeyUpper_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        nCaseOpts = assyCaseOpts.casAllUp

    End Sub

    Private Sub optKeyTextUpper_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        nCaseOpts = assyCaseOpts.casTxtUp
    End Sub

    Private Sub optTextUpper_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTextUpper.CheckedChanged
        nCaseOpts = assyCaseOpts.casTxtUp
    End Sub

    Private Sub optKeyLower_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        nCaseOpts = assyCaseOpts.casAllLo
    End Sub

    Private Sub optKeyTextLower_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        nCaseOpts = assyCaseOpts.casTxtLo
    End Sub

    Private Sub optTextLower_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTextLower.CheckedChanged
        nCaseOpts = assyCaseOpts.casTxtLo
    End Sub

    ''' <summary>
    ''' Fires when optNoConvert changes and sets the case choice to casNormal.
    ''' </summary>
    Private Sub chkNoConvert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNoConvert.CheckedChanged
        nCaseOpts = assyCaseOpts.casNormal
    End Sub

    Private Sub chkRemoveBlankLines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoveBlankLines.CheckedChanged
        bRemoveBlankLines = chkRemoveBlankLines.Checked
    End Sub

    Private Sub chkInsertSpace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInsertSpace.CheckedChanged
        bInsertSpace = chkInsertSpace.Checked
    End Sub

    Private Sub TableLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
