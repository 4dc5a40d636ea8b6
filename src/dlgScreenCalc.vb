''' <summary>
''' Computes two addresses, each from its own base, row and column boxes, and shows each result as
''' the user types. Every edit to a base, row or column box reruns the matching calculation through
''' TextChanged. The three option buttons preset both bases to one of two fixed pairs. Loading the
''' form picks the first pair, with every row and column at zero.
''' </summary>
Public Class dlgScreenCalc

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting these texts raises TextChanged, so the address boxes update as each value lands. The
    ''' closing calls recompute both addresses from the finished defaults.
    ''' </summary>
    Private Sub dlgScreenCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtSmBase.Text = "7680"
        Me.txtCMBase.Text = "38400"
        Me.txtCMRow.Text = "0"
        Me.txtCMCol.Text = "0"
        Me.txtSMRow.Text = "0"
        Me.txtSMCol.Text = "0"
        Me.optUnexp.Checked = True
        Call calcSMAddress()
        Call calcCMAddress()
    End Sub

    Private Sub calcSMAddress()
        ' Each row spans 22 addresses, so base 7680, row 2 and column 5 give 7680 + 44 + 5 = 7729.
        ' Val reads only leading digits and returns 0 for blank or non-numeric text, so a bad box
        ' counts as zero instead of raising an error.
        Me.txtSMAddress.Text = CStr(Val(Me.txtSmBase.Text) + Val(Me.txtSMRow.Text) * 22 + Val(Me.txtSMCol.Text))
    End Sub

    Private Sub calcCMAddress()
        ' Uses the same 22-per-row layout, so base 38400, row 1 and column 0 give 38422.
        Me.txtCMAddress.Text = CStr(Val(Me.txtCMBase.Text) + Val(Me.txtCMRow.Text) * 22 + Val(Me.txtCMCol.Text))
    End Sub

    Private Sub txtSmBase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSmBase.TextChanged
        Call calcSMAddress()
    End Sub

    Private Sub txtSMRow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSMRow.TextChanged
        Call calcSMAddress()
    End Sub

    Private Sub txtSMCol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSMCol.TextChanged
        Call calcSMAddress()
    End Sub

    Private Sub txtCMBase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCMBase.TextChanged
        Call calcCMAddress()
    End Sub

    Private Sub txtCMRow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCMRow.TextChanged
        Call calcCMAddress()
    End Sub

    Private Sub txtCMCol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCMCol.TextChanged
        Call calcCMAddress()
    End Sub

    ''' <summary>
    ''' Setting a base box already reruns its calculation through TextChanged, so these calls
    ''' compute the address once more. Any base typed by hand is replaced.
    ''' </summary>
    Private Sub optUnexp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnexp.CheckedChanged
        Me.txtSmBase.Text = "7680"
        Me.txtCMBase.Text = "38400"
        Call calcSMAddress()
        Call calcCMAddress()
    End Sub

    Private Sub optExp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt3kExp.CheckedChanged
        Me.txtSmBase.Text = "7680"
        Me.txtCMBase.Text = "38400"
        Call calcSMAddress()
        Call calcCMAddress()
    End Sub

    ''' <summary>
    ''' At row 0 and column 0 the two addresses equal this pair's bases, 4096 and 37888.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt8kExp.CheckedChanged
        Me.txtSmBase.Text = "4096"
        Me.txtCMBase.Text = "37888"
        Call calcSMAddress()
        Call calcCMAddress()
    End Sub
End Class
