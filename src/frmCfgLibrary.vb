''' <summary>
''' Keeps the enabled state of the variable-block group, the terminator checkbox and the terminator
''' text box in step with the selected option button. The text box is enabled only while the
''' variable-block option is chosen and the terminator checkbox is ticked.
''' </summary>
Public Class frmCfgLibrary

    Private Sub frmCfgLibrary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub optVarBlock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVarBlock.CheckedChanged
        gbVarBlock.Enabled = True
        ' Follows the checkbox's current state, so returning to this option restores the text box
        ' as it was left.
        txtTerminator.Enabled = ChkAddTerminator.Checked
        ChkAddTerminator.Enabled = True

    End Sub

    Private Sub optList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList.CheckedChanged
        ' Disabling the checkbox keeps the user from re-enabling the text box while this option is
        ' selected.
        gbVarBlock.Enabled = False
        txtTerminator.Enabled = False
        ChkAddTerminator.Enabled = False

    End Sub

    Private Sub optNoParams_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNoParams.CheckedChanged
        gbVarBlock.Enabled = False
        txtTerminator.Enabled = False
        ChkAddTerminator.Enabled = False

    End Sub

    Private Sub txtVarBlockVar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVarBlockVar.TextChanged

    End Sub

    Private Sub ChkAddTerminator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAddTerminator.CheckedChanged
        If ChkAddTerminator.Checked Then
            txtTerminator.Enabled = True
        Else
            txtTerminator.Enabled = False

        End If

    End Sub
End Class
