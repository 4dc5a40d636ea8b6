''' <summary>
''' Collects options for tidying code: whether to indent, the indent column width, and a
''' case-conversion code. Load resets everything to defaults (indent on, width 4, no case
''' conversion). The check box and option button handlers copy each choice into the backing fields
''' as the user makes it, while the width is read only when OK passes validation. The caller reads
''' IndentCode, ColumnWidth and CaseOpts after the form closes.
''' </summary>
Public Class dlgTidyPBASICCode
    Private _nColWidth As Integer
    Private _bIndentCode As Boolean
    ''' <summary>
    ''' Set by the option button handlers: 0 for no conversion, 1 for upper case, 4 for lower case.
    ''' </summary>
    Private _nCaseOpts As Integer

#Region "Public Properties"

    Public ReadOnly Property CaseOpts() As Integer
        Get
            Return _nCaseOpts
        End Get
    End Property

    Public ReadOnly Property ColumnWidth() As Integer
        Get
            Return _nColWidth
        End Get
    End Property

    Public ReadOnly Property IndentCode() As Boolean
        Get
            Return _bIndentCode
        End Get
    End Property
#End Region

#Region "Form Elements"
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bCanLetGo As Boolean = True

        If chkIndentCode.Checked = True Then
            ' Text that is not numeric keeps the dialog open without showing any message.
            If IsNumeric(txtIndent.Text) = True Then
                If Val(txtIndent.Text) < 1 Or Val(txtIndent.Text) > 10 Then
                    MessageBox.Show("Enter a valid column width (1-10)", My.Settings.cfgAppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                    bCanLetGo = False
                End If
            Else
                bCanLetGo = False
            End If
        End If

        If bCanLetGo = True Then
            ' With indenting off the text is not checked or read, and ColumnWidth keeps its earlier
            ' value, so read ColumnWidth only when IndentCode is True.
            If chkIndentCode.Checked = True Then
                ' Val allows decimals, and CInt then rounds them, so "10.4" passes the 1-10 check
                ' and becomes 10.
                _nColWidth = CInt(Val(txtIndent.Text))
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Fields already changed by the check box and option buttons stay changed, so callers
        ' should check DialogResult first.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgTidyPBASICCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on every load, so choices from an earlier showing are not carried over.
        _nColWidth = 4
        _bIndentCode = True
        chkIndentCode.Checked = True
        txtIndent.Enabled = True
        txtIndent.Text = "4"
        _nCaseOpts = 0
        optNoConvert.Checked = True
    End Sub

    Private Sub chkIndentCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIndentCode.CheckedChanged
        txtIndent.Enabled = chkIndentCode.Checked
        _bIndentCode = chkIndentCode.Checked
    End Sub

    Private Sub optNoConvert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNoConvert.CheckedChanged
        _nCaseOpts = 0
    End Sub

    Private Sub optTextUpper_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTextUpper.CheckedChanged
        _nCaseOpts = 1
    End Sub

    Private Sub optTextLower_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTextLower.CheckedChanged
        _nCaseOpts = 4
    End Sub

#End Region

End Class
