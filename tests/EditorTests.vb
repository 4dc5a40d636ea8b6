''' <summary>
''' The editor's user32 calls (the stand-in under Mono): tab stops when an assembler or library
''' window is activated, Comment/Uncomment Selection, and auto-indent retyping an assembler line.
''' </summary>
Public Class EditorTests

    ''' <summary>
    ''' Activating the assembler and library windows in turn comes first; the checks then show that
    ''' Comment Selection prefixes every selected line with ";" in an assembler window and "!-" in a
    ''' BASIC window, and that Uncomment Selection removes exactly that prefix.
    ''' </summary>
    <Fact>
    Public Sub WindowsSwitchAndSelectionsCommentAndUncomment()
        Dim fAssy As frmProgram = OpenEditor("ASSY")
        Dim fLib As frmProgram = OpenEditor("LIB")
        Dim fBasic As frmProgram = OpenEditor("BASIC")
        Try
            fAssy.frmProgram_Activated(fAssy, EventArgs.Empty)
            fLib.frmProgram_Activated(fLib, EventArgs.Empty)

            fAssy.txtProgram.Text = "start LDX #0" & vbCrLf & "  INX"
            fAssy.txtProgram.SelectAll()
            fAssy.ToolStripMenuItemCommentSel.PerformClick()
            Assert.Equal(";start LDX #0" & vbCrLf & ";  INX", fAssy.txtProgram.Text)
            fAssy.ToolStripMenuItemUnCommentSel.PerformClick()
            Assert.Equal("start LDX #0" & vbCrLf & "  INX", fAssy.txtProgram.Text)

            fBasic.txtProgram.Text = "10 PRINT X" & vbCrLf & "20 END" & vbCrLf
            fBasic.txtProgram.SelectAll()
            fBasic.ToolStripMenuItemCommentSel.PerformClick()
            Assert.Equal("!-10 PRINT X" & vbCrLf & "!-20 END" & vbCrLf, fBasic.txtProgram.Text)
            fBasic.ToolStripMenuItemUnCommentSel.PerformClick()
            Assert.Equal("10 PRINT X" & vbCrLf & "20 END" & vbCrLf, fBasic.txtProgram.Text)
            fBasic.txtProgram.Text = "30 REM"
            fBasic.ToolStripMenuItemUnCommentSel.PerformClick()
            ' Uncommenting a REM line strips the keyword but keeps the space after the line
            ' number, so "30 REM" becomes "30 ".
            Assert.Equal("30 ", fBasic.txtProgram.Text)
            My.Settings.cfgSmartComment = True
            fBasic.txtProgram.Text = "40"
            fBasic.ToolStripMenuItemCommentSel.PerformClick()
            ' With cfgSmartComment on, a line holding only a number gets " REM" appended instead
            ' of the "!-" prefix.
            Assert.Equal("40 REM", fBasic.txtProgram.Text)
        Finally
            CloseEditor(fAssy)
            CloseEditor(fLib)
            CloseEditor(fBasic)
            ' Reload drops the in-memory cfgSmartComment change so later tests read the stored
            ' settings.
            My.Settings.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub AutoIndentRetypesAnAssemblerLineOnEnter()
        Dim f As frmProgram = OpenEditor("ASSY", Sub() My.Settings.cfgAutoIndent = True)
        Try
            f.txtProgram.Text = "start   lda  #1"
            f.txtProgram.SelectionStart = f.txtProgram.TextLength
            ' OnKeyPress is protected on Control, so reflection raises it with Chr(13) as if Enter
            ' were typed at the end of the line.
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtProgram, {New KeyPressEventArgs(Chr(13))})
            ' Retyping collapses the runs of spaces between label, mnemonic and operand into
            ' single tabs, and the new line starts with one tab.
            Assert.Equal("start" & vbTab & "lda" & vbTab & "#1" & vbCrLf & vbTab, f.txtProgram.Text)
            ' The caret ends after the inserted tab, at the very end of the text.
            Assert.Equal(f.txtProgram.TextLength, f.txtProgram.SelectionStart)
        Finally
            CloseEditor(f)
            My.Settings.Reload()
        End Try
    End Sub

End Class
