''' <summary>
''' A form class that attaches Click handlers for btnDelete and btnAdd, an Enter handler for
''' GroupBox1 and its own Load handler through Handles clauses; every handler body is empty, so
''' these events currently change nothing.
''' </summary>
Public Class frmCfgTools
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub frmCfgTools_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
