''' <summary>
''' The main window as the program runs it: the default instance FrmMain that the other classes
''' reach, shown under xvfb. Its modal dialogs are answered through their own controls once shown.
''' </summary>
Public Class FrmMainTests

    <Fact>
    Public Sub OpenByExtensionAndSaveWriteTheEditorText()
        Dim oMain As FrmMain = Main()
        Dim szDir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "frmmaintest")).FullName
        File.WriteAllText(Path.Combine(szDir, "a.asm"), "*=$1000" & vbCrLf & " rts")
        ' The BASIC lines are deliberately out of order, 30 before 20, for the sequence check
        ' below.
        File.WriteAllText(Path.Combine(szDir, "b.bas"), "10 PRINT" & vbCrLf & "30 END" & vbCrLf & "20 GOTO 10")

        oMain.OpenFileAfterDragDrop(Path.Combine(szDir, "a.asm"))
        oMain.OpenFileAfterDragDrop(Path.Combine(szDir, "b.bas"))
        Dim oBas As frmProgram = CType(oMain.ActiveMdiChild, frmProgram)
        ' Windows are listed in opening order, each typed by its file extension: .asm opens as
        ' ASSY and .bas as BASIC.
        Assert.Equal({"ASSY", "BASIC"}, oMain.MdiChildren.OfType(Of frmProgram).Select(Function(c) c.m_szProgType))
        Assert.Equal(2, oMain.m_nChildWins)
        Assert.True(oMain.ToolStripProgram.Visible And oMain.CascadeToolStripMenuItem.Enabled)
        Assert.False(oBas.m_bEdited)
        ' The line check reads the window in use, not another editor
        Assert.Equal(-20, New CVIC20Prg("").CheckLineNumberSequence())

        oBas.txtProgram.Text = "10 REM SAVED"
        oMain.SaveToolStripMenuItem.PerformClick()
        ' Save writes back to the file the window was opened from and clears the edited flag.
        Assert.Equal("10 REM SAVED", File.ReadAllText(Path.Combine(szDir, "b.bas")))
        Assert.False(oBas.m_bEdited)

        CloseEditor(CType(oMain.ActiveMdiChild, frmProgram))
        CloseEditor(CType(oMain.ActiveMdiChild, frmProgram))
        ' With no editor left, the main toolbar shows, the program toolbar hides and Cascade is
        ' disabled.
        Assert.Equal("True False False", String.Join(" ", oMain.ToolStripMain.Visible, oMain.ToolStripProgram.Visible, oMain.CascadeToolStripMenuItem.Enabled))
    End Sub

    <Fact>
    Public Sub NewLibraryTakesNameAndAddressesFromTheDialog()
        Dim oMain As FrmMain = Main()
        Answer(My.Forms.dlgNewLibrary, Sub() My.Forms.dlgNewLibrary.txtLibName.Text = "my lib")
        oMain.LibraryToolStripMenuItem.PerformClick()
        ' The space in "my lib" becomes an underscore, and the new window holds the $7000 start
        ' and the $C000 variable block; CloseEditor returns that text.
        Assert.Equal("CreateLibrary my_lib" & vbCrLf & vbCrLf & "*=$7000" & vbCrLf & vbCrLf & "varblock = $C000", CloseEditor(CType(oMain.ActiveMdiChild, frmProgram)).Trim())
    End Sub

    <Fact>
    Public Sub MemoryMenuSetsCopiesAndClearsTheMemory()
        Dim oMain As FrmMain = Main()
        Answer(My.Forms.dlgSetMemory, Sub()
                                          My.Forms.dlgSetMemory.txtStartAddr.Text = "$1000"
                                          My.Forms.dlgSetMemory.txtEndAddr.Text = "$1002"
                                          My.Forms.dlgSetMemory.txtValue.Text = "170"
                                      End Sub)
        ' $1000 to $1002 are all set to 170, which is &HAA.
        oMain.SetToolStripMenuItem.PerformClick()
        Answer(My.Forms.dlgCopyMemory, Sub()
                                           My.Forms.dlgCopyMemory.txtStartAddr.Text = "$1001"
                                           My.Forms.dlgCopyMemory.txtEndAddr.Text = "$1002"
                                           My.Forms.dlgCopyMemory.txtDestAddr.Text = "$2000"
                                       End Sub)
        oMain.CopyToolStripMenuItem.PerformClick()
        ' Copying $1001–$1002 moves two bytes, so $2002 stays 0.
        Assert.Equal(New Byte() {&HAA, &HAA, 0}, oMain.m_oMemory.m_byRAM.Skip(&H2000).Take(3).ToArray())
        ' The byte just below the set range is untouched, so the fill begins exactly at its start
        ' address.
        Assert.Equal(0, oMain.m_oMemory.m_byRAM(&HFFF))

        ' Save writes the load address each time the box is ticked
        Dim cSaved As New List(Of Byte())
        Dim szFile As String = Path.GetTempFileName()
        For Each bInclude As Boolean In {True, True, False}
            ' The temporary file is deleted each round so every save has to create it again.
            File.Delete(szFile)
            Answer(My.Forms.dlgSaveMemBlock, Sub()
                                                 My.Forms.dlgSaveMemBlock.txtBlockStart.Text = "$1000"
                                                 My.Forms.dlgSaveMemBlock.txtBlockEnd.Text = "$1001"
                                                 My.Forms.dlgSaveMemBlock.optIncludeAddress.Checked = bInclude
                                             End Sub)
            WhileOpen(Sub() oMain.SaveToolStripMenuItem1.PerformClick(), Sub(f) If f.Text = "Save As" Then AnswerSaveAs(f, szFile))
            cSaved.Add(File.ReadAllBytes(szFile))
        Next
        ' With the box ticked, the file starts with the little-endian load address 0, &H10; both
        ' ends of the block are included, giving two data bytes, and without the tick only the
        ' data is written.
        Assert.Equal({New Byte() {0, &H10, &HAA, &HAA}, New Byte() {0, &H10, &HAA, &HAA}, New Byte() {&HAA, &HAA}}, cSaved)
        oMain.ClearToolStripMenuItem.PerformClick()
        ' Clear zeroes every byte of RAM.
        Assert.DoesNotContain(oMain.m_oMemory.m_byRAM, Function(b) b <> 0)
    End Sub

    <Fact>
    Public Sub CreateDATAAndImportBinaryWriteDATALines()
        Dim oMain As FrmMain = Main()
        For n As Integer = 0 To 9
            ' Addresses $3000 to $3009 hold the values 1 to 10.
            oMain.m_oMemory.m_byRAM(&H3000 + n) = CByte(n + 1)
        Next
        Answer(My.Forms.dlgCreateDATAFromMemory, Sub()
                                                     My.Forms.dlgCreateDATAFromMemory.txtBlockStart.Text = "$3001"
                                                     My.Forms.dlgCreateDATAFromMemory.txtBlockEnd.Text = "$3009"
                                                 End Sub)
        oMain.CreateDATAToolStripMenuItem.PerformClick()
        ' The block $3001–$3009 includes its end, giving the nine values 2 to 10; lines start at
        ' 1000, step by 10 and hold eight values each.
        Assert.Equal("1000 DATA 2,3,4,5,6,7,8,9" & vbCrLf & "1010 DATA 10" & vbCrLf, CloseEditor(CType(oMain.ActiveMdiChild, frmProgram)))
        oMain.m_oMemory.Clear()

        Dim szFile As String = Path.GetTempFileName()
        File.WriteAllBytes(szFile, {7, 255, 0, 66})
        Answer(My.Forms.dlgImportBin, Sub()
                                          My.Forms.dlgImportBin.TxtStart.Text = "5"
                                          My.Forms.dlgImportBin.txtDATA.Text = "2"
                                          My.Forms.dlgImportBin.txtSkip.Text = "1"
                                      End Sub)
        oMain.ImportBinary(szFile)
        Assert.Equal("5 DATA 255,0" & vbCrLf & "15 DATA 66" & vbCrLf, CloseEditor(CType(oMain.ActiveMdiChild, frmProgram)))
    End Sub

End Class
