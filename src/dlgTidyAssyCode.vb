''' <summary>
''' Dialog for the assembly-code tidy options: column width in tabs, blank-line removal and a
''' case-conversion choice. On load it copies the saved settings into its fields and then into the
''' controls. The option and check-box handlers keep those fields in step with the user's clicks. OK
''' checks the width, writes all three values back to the settings, saves them and closes with
''' DialogResult.OK, while Cancel closes without saving.
''' </summary>
Public Class dlgTidyAssyCode
    Private nColWidth As Integer
    Private bRemoveBlankLines As Boolean
    Private nCaseOpts As Integer

    ''' <summary>
    ''' Load overwrites this field from the saved settings, so a value set before the form loads is
    ''' replaced.
    ''' </summary>
    Public Property CaseOpts() As Integer
        Get
            Return nCaseOpts
        End Get
        Set(ByVal value As Integer)
            nCaseOpts = value
        End Set
    End Property

    Public Property RemoveBlankLines() As Boolean
        Get
            Return bRemoveBlankLines
        End Get
        Set(ByVal value As Boolean)
            bRemoveBlankLines = value
        End Set
    End Property

    ''' <summary>
    ''' Only changes on Load and on an accepted OK, so after Cancel it still holds the saved width.
    ''' </summary>
    Public ReadOnly Property ColumnWidth() As Integer
        Get
            Return nColWidth
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bOK As Boolean = True
        ' Val reads only a leading number, so empty or non-numeric text gives 0 and is rejected.
        ' Fractions inside the range, such as "2.5", pass this check.
        If Val(txtColWidth.Text) < 1 Or Val(txtColWidth.Text) > 5 Then
            MessageBox.Show("Enter a valid number of tabs (1-5)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bOK = False
        End If
        If bOK = True Then
            My.Settings.cfgCaseOpts = nCaseOpts
            ' CInt rounds half to even, so "2.5" stores 2 and "4.6" stores 5.
            nColWidth = CInt(Val(txtColWidth.Text))
            My.Settings.cfgAsyColumnWidth = nColWidth
            My.Settings.cfgRemoveBlankLines = bRemoveBlankLines
            ' Saved before closing so that the next Load of this dialog reads the new values.
            My.Settings.Save()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgTidyAssyCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        nColWidth = My.Settings.cfgAsyColumnWidth
        bRemoveBlankLines = My.Settings.cfgRemoveBlankLines
        nCaseOpts = My.Settings.cfgCaseOpts
        ' Setting the controls fires their CheckedChanged handlers, which write back the same
        ' values just loaded into the fields.
        txtColWidth.Text = CStr(nColWidth)
        chkRemoveBlankLines.Checked = bRemoveBlankLines
        ' A saved value matching none of these cases leaves no option checked and keeps nCaseOpts
        ' as loaded.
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

    Private Sub chkNoConvert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNoConvert.CheckedChanged
        nCaseOpts = assyCaseOpts.casNormal
    End Sub

    Private Sub chkRemoveBlankLines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoveBlankLines.CheckedChanged
        bRemoveBlankLines = chkRemoveBlankLines.Checked
    End Sub
End Class
