' TEMPORARY placeholder until FrmMain's code lands (issue 5)
Partial Public Class FrmMain
    Public Property ProgramMode As Integer
    Public dlgPalette As New dlgPalette
    Public dlgGetCharData As New dlgGetCharData
    Public dlgGetCharDataFromAssy As New dlgGetCharDataFromAssy
    Public Sub UpdateMainToolsMenu()
    End Sub
    Public Sub UpdateMDIWindowMenu(ByVal b As Boolean)
    End Sub
    Public Sub OpenFileAfterDragDrop(ByVal szFile As String)
    End Sub
    Public Sub SaveProgramAs(ByVal szType As String)
    End Sub
    Public Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Public Sub D64ImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
