''' <summary>
''' Windows Forms form class that attaches handlers to its own Load event, to ComboBox1's selection
''' change, to clicks on btnEmuPath and btnPrgDir, and to txtEmuPath's text change; each handler
''' body holds no statements.
''' </summary>
Public Class frmCfgEmuCtrl


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub btnEmuPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmuPath.Click

    End Sub

    Private Sub btnPrgDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrgDir.Click

    End Sub

    Private Sub txtEmuPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmuPath.TextChanged

    End Sub

    Private Sub frmCfgEmuCtrl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
