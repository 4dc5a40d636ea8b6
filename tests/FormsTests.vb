''' <summary>
''' The memory window, the Screen Code Builder and Find / Find Next in a program window.
''' </summary>
Public Class FormsTests

    <Fact>
    Public Sub MemoryWindowShowsTheBytesAsRowsOfSixteen()
        Dim oMain As FrmMain = Main()
        oMain.m_oMemory.SetOrClear(&H1000, &H100F, 0)
        oMain.m_oMemory.SetOrClear(&H1001, &H1002, &H41)
        oMain.DisplayToolStripMenuItem.PerformClick()

        Dim asRows As ListBox.ObjectCollection = CType(oMain.m_frmMemoryChild.Controls("lstMemory"), ListBox).Items
        Assert.Equal(4096, asRows.Count)
        Assert.Equal("1000  00 41 41 00 00 00 00 00 00 00 00 00 00 00 00 00  .AA.............", asRows(&H100))
        Assert.StartsWith("FFF0 ", asRows(4095))
        Assert.False(oMain.m_oMemory.Updated)

        oMain.m_frmMemoryChild.Close()
        Assert.Null(oMain.m_frmMemoryChild)
        oMain.m_oMemory.SetOrClear(&H1000, &H100F, 0)
    End Sub

    <Fact>
    Public Sub ScreenCodeBuilderPastesCodesThatTokeniseToTheirBytes()
        Dim frm As frmProgram = OpenEditor("BASIC")
        Try
            frm.txtProgram.Text = "10 PRINT"""""
            frm.txtProgram.SelectionStart = 9
            ' Tools > Screen Code Builder: {clear} once, then {down} twice
            Answer(My.Forms.frmTools, Sub()
                                          Dim grid As DataGridView = My.Forms.frmTools.gridCodes
                                          For Each aPick As Object() In {New Object() {"{clear}", 1}, New Object() {"{down}", 2}}
                                              grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = CStr(aPick(0))).Cells(1)
                                              My.Forms.frmTools.nudCount.Value = CInt(aPick(1))
                                              My.Forms.frmTools.btnAdd.PerformClick()
                                          Next
                                      End Sub)
            frm.ToolStripMenuItemScreenCodeBuilder.PerformClick()
            Assert.Equal("10 PRINT""{clear}{down*2}""", frm.txtProgram.Text)

            frm.GeneratePrgToMemory("")
            Assert.Equal(New Byte() {&H99, &H22, 147, 17, 17, &H22, 0}, Main().m_oMemory.m_byRAM.Skip(&H1005).Take(7).ToArray())
        Finally
            CloseEditor(frm)
            Main().m_oMemory.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub FindAndFindNextSelectEachMatchThenReportAndStartAgain()
        Dim oMain As FrmMain = Main()
        Dim frm As frmProgram = OpenEditor("BASIC")
        Try
            frm.txtProgram.Text = "PRINT A" & vbCrLf & "PRINT B"
            ' Edit > Find... with dlgFind's OK pressed as soon as it shows.
            Answer(My.Forms.dlgFind, Sub() My.Forms.dlgFind.txtFind.Text = "print")
            frm.ToolStripMenuItemFind.PerformClick()
            Assert.Equal(0, frm.txtProgram.SelectionStart)
            frm.ToolStripMenuItemFindNext.PerformClick()
            Assert.Equal(9, frm.txtProgram.SelectionStart)
            frm.ToolStripMenuItemFindNext.PerformClick()
            Assert.Contains("No more ""print"" found", oMain.txtTrace.Text)
            frm.ToolStripMenuItemFindNext.PerformClick()
            Assert.Equal(0, frm.txtProgram.SelectionStart)
            Answer(My.Forms.dlgFind, Sub() My.Forms.dlgFind.txtFind.Text = "GOTO")
            frm.ToolStripMenuItemFind.PerformClick()
            Assert.Contains("""GOTO"" not found", oMain.txtTrace.Text)
        Finally
            CloseEditor(frm)
        End Try
    End Sub

End Class
