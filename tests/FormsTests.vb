''' <summary>
''' The memory window, the Screen Code Builder, Find / Find Next in a program window, the
''' character editor and the Export Binary dialog.
''' </summary>
Public Class FormsTests

    <Fact>
    Public Sub MemoryWindowShowsTheBytesAsRowsOfSixteen()
        Dim oMain As FrmMain = Main()
        ' Zeroing the whole 16-byte row first makes the expected row text below exact, whatever
        ' earlier tests left there.
        oMain.m_oMemory.SetOrClear(&H1000, &H100F, 0)
        oMain.m_oMemory.SetOrClear(&H1001, &H1002, &H41)
        oMain.DisplayToolStripMenuItem.PerformClick()

        Dim asRows As ListBox.ObjectCollection = CType(oMain.m_frmMemoryChild.Controls("lstMemory"), ListBox).Items
        ' 4096 rows of 16 bytes cover all 65536 addresses.
        Assert.Equal(4096, asRows.Count)
        ' Row &H100 starts at 256 * 16 = &H1000; the hex bytes are followed by a text column where
        ' &H41 shows as "A" and each zero byte as ".".
        Assert.Equal("1000  00 41 41 00 00 00 00 00 00 00 00 00 00 00 00 00  .AA.............", asRows(&H100))
        Assert.StartsWith("FFF0 ", asRows(4095))
        Assert.False(oMain.m_oMemory.Updated)

        oMain.m_frmMemoryChild.Close()
        ' Closing the window sets m_frmMemoryChild back to Nothing.
        Assert.Null(oMain.m_frmMemoryChild)
        ' The row is zeroed again so the shared main window's memory is left as it was found.
        oMain.m_oMemory.SetOrClear(&H1000, &H100F, 0)
    End Sub

    <Fact>
    Public Sub ScreenCodeBuilderPastesCodesThatTokeniseToTheirBytes()
        Dim frm As frmProgram = OpenEditor("BASIC")
        Try
            frm.txtProgram.Text = "10 PRINT"""""
            ' The text is 10 characters long, so position 9 lies between the two quotes and the
            ' codes are pasted inside the string.
            frm.txtProgram.SelectionStart = 9
            ' Tools > Screen Code Builder: {clear} once, then {down} twice
            Answer(My.Forms.frmTools, Sub()
                                          Dim grid As DataGridView = My.Forms.frmTools.gridCodes
                                          ' Each pick pairs a code name with a repeat count; a
                                          ' count of 2 becomes "{down*2}" rather than two separate
                                          ' codes.
                                          For Each aPick As Object() In {New Object() {"{clear}", 1}, New Object() {"{down}", 2}}
                                              grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = CStr(aPick(0))).Cells(1)
                                              My.Forms.frmTools.nudCount.Value = CInt(aPick(1))
                                              My.Forms.frmTools.btnAdd.PerformClick()
                                          Next
                                      End Sub)
            frm.ToolStripMenuItemScreenCodeBuilder.PerformClick()
            Assert.Equal("10 PRINT""{clear}{down*2}""", frm.txtProgram.Text)

            frm.GeneratePrgToMemory("")
            ' From &H1005 the line tokenises to PRINT's token &H99, a quote, 147 for {clear}, 17
            ' twice for {down*2}, the closing quote and the 0 that ends the line.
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
            ' The search ignores case, so "print" matches "PRINT" at the start.
            Assert.Equal(0, frm.txtProgram.SelectionStart)
            frm.ToolStripMenuItemFindNext.PerformClick()
            ' "PRINT A" plus CrLf is 9 characters, so the second match starts at 9.
            Assert.Equal(9, frm.txtProgram.SelectionStart)
            frm.ToolStripMenuItemFindNext.PerformClick()
            ' A Find Next past the last match reports in the main window's trace instead of moving
            ' the selection.
            Assert.Contains("No more ""print"" found", oMain.txtTrace.Text)
            frm.ToolStripMenuItemFindNext.PerformClick()
            ' After that report, the next Find Next starts again from the top.
            Assert.Equal(0, frm.txtProgram.SelectionStart)
            Answer(My.Forms.dlgFind, Sub() My.Forms.dlgFind.txtFind.Text = "GOTO")
            frm.ToolStripMenuItemFind.PerformClick()
            Assert.Contains("""GOTO"" not found", oMain.txtTrace.Text)
        Finally
            CloseEditor(frm)
        End Try
    End Sub

    <Fact>
    Public Sub CharacterEditorReadsListingBytesAndWritesEditedCharacters()
        Dim frm As frmProgram = OpenEditor("ASSY")
        Dim oSet As CCharSet = Main().m_oCharSet
        Dim oAsk As dlgGetCharDataFromAssy = Main().dlgGetCharDataFromAssy
        Dim dlg As New dlgCharEdit(frm.txtProgram)
        Try
            frm.frmProgram_Activated(frm, EventArgs.Empty)
            frm.txtProgram.Text = "chars .byte $3C,$F,$66,$66,$7E,$66,$66,0 ; A" & vbCrLf & "more .byte 1,2,3,4,5,6,7,8"
            dlg.Show()
            Answer(oAsk, Sub() oAsk.txtLabel.Text = "chars")
            dlg.FromListingToolStripMenuItem1.PerformClick()
            ' The second value of the "chars" line, $F, lands in row 1 of character 0.
            Assert.Equal(15, oSet.GetCharData(0, 1))
            ' An edit made after that import stays when the next one reads another character
            oSet.SetCharData(0, 1, 255)
            Answer(oAsk, Sub()
                             oAsk.txtLabel.Text = "more"
                             oAsk.txtChar.Text = "1"
                         End Sub)
            dlg.FromListingToolStripMenuItem1.PerformClick()
            ' Importing character 1 from "more" takes its second byte, 2, and leaves the edited
            ' row of character 0 untouched.
            Assert.Equal(New Byte() {255, 2}, {oSet.GetCharData(0, 1), oSet.GetCharData(1, 1)})
            ' Modified characters, lowercase included, go to the listing
            oSet.SetCharData(300, 0, 9)
            WhileOpen(Sub() dlg.ToListingToolStripMenuItem1.PerformClick(),
                      Sub(f)
                          Dim dlgGen As dlgCharDataGen = TryCast(f, dlgCharDataGen)
                          ' The callback sees every open form, so anything that is not the visible
                          ' generator dialog is skipped.
                          If dlgGen Is Nothing OrElse Not dlgGen.Visible Then Exit Sub
                          dlgGen.chkAddREM.Checked = True
                          dlgGen.OK_Button.PerformClick()
                      End Sub)
            Assert.Contains(" BYTE 9,", dlg.txtBuffer.Text)
            ' With Add REM ticked, each character written gets a comment line naming its number.
            Assert.Contains("; CHARACTER 300", dlg.txtBuffer.Text)
        Finally
            dlg.Close()
            CloseEditor(frm)
        End Try
    End Sub

    <Fact>
    Public Sub ExportBinaryDialogReadsAHexLoadAddress()
        Dim dlg As New dlgExportBin
        dlg.Show()
        dlg.txtFilename.Text = "out.bin" : dlg.txtLineNo.Text = "10" : dlg.txtGet.Text = "8"
        ' The leading space and the "$" hex prefix are both accepted; $1000 reads as 4096.
        dlg.txtLoadAddress.Text = " $1000"
        dlg.OK_Button.PerformClick()
        Assert.Equal(4096, dlg.LoadAddress)
        Assert.Equal(DialogResult.OK, dlg.DialogResult)
    End Sub

End Class
