Option Compare Text
Option Explicit On

Imports System.IO
Imports System.IO.IsolatedStorage

Partial Public Class frmProgram
    Inherits System.Windows.Forms.Form

    Private Sub ChangeAssemblerMDIControlStatus()
        Dim bEnable As Boolean
        ' Main form default state is no child windows
        ' so enable program window MDI menu controls

        bEnable = Not (txtProgram.Text.Length = 0)

        ToolStripMenuItemUndo.Enabled = bEnable
        ToolStripMenuItemCut.Enabled = bEnable
        ToolStripMenuItemCopy.Enabled = bEnable
        ToolStripMenuItemCommentSel.Enabled = bEnable
        ToolStripMenuItemUnCommentSel.Enabled = bEnable
        ToolStripMenuItemFind.Enabled = bEnable
        ToolStripMenuItemFindNext.Enabled = bEnable
        ToolStripMenuItemGenerateBASprg.Enabled = bEnable
        ToolStripMenuItemGenerateAndLaunch.Enabled = bEnable
        ToolStripMenuItemRenumber.Enabled = bEnable
        ToolStripMenuItemReformatBASCode.Enabled = bEnable
        ToolStripMenuItemgenPrg.Enabled = bEnable
        ToolStripMenuItemGenp00.Enabled = bEnable
        ToolStripMenuItemGetAndLoad.Enabled = bEnable
        ToolStripMenuItemGenerateBASICLoader.Enabled = bEnable
        ToolStripMenuItemReformatCode.Enabled = bEnable

        ' program window buttons
        With FrmMain
            .ToolStripButton4.Enabled = bEnable 'copy
            .ToolStripButton5.Enabled = bEnable 'Comment
            .ToolStripButton6.Enabled = bEnable 'uncomment
            .ToolStripButton8.Enabled = bEnable
            .ToolStripButton7.Enabled = bEnable
            .ToolStripButton9.Enabled = bEnable 'Renumber
            .ToolStripButton1.Enabled = bEnable 'Redo
            .SaveToolStripMenuItem.Enabled = bEnable
            .SaveAsToolStripMenuItem.Enabled = bEnable
            .ToolStripButtonUndoAssy.Enabled = bEnable
            .ToolStripButtonUndoBasic.Enabled = bEnable
        End With

        ToolStripMenuItem9.Enabled = bEnable
        ToolStripMenuItem11.Enabled = bEnable

        ' Edit menu
        ToolStripMenuItem8.Enabled = bEnable
        ToolStripMenuItem15.Enabled = bEnable
        ToolStripMenuItem16.Enabled = bEnable

    End Sub

    Public Sub ChangeBASICMDIControlStatus()
        Dim bEnable As Boolean
        ' Main form default state is no child windows
        ' so enable program window MDI menu controls

        bEnable = Not (txtProgram.Text.Length = 0)

        ToolStripMenuItemUndo.Enabled = bEnable
        ToolStripMenuItemCut.Enabled = bEnable
        ToolStripMenuItemCopy.Enabled = bEnable
        ToolStripMenuItemCommentSel.Enabled = bEnable
        ToolStripMenuItemUnCommentSel.Enabled = bEnable
        ToolStripMenuItemFind.Enabled = bEnable
        ToolStripMenuItemFindNext.Enabled = bEnable
        ToolStripMenuItemGenerateBASprg.Enabled = bEnable
        ToolStripMenuItemGenerateAndLaunch.Enabled = bEnable
        ToolStripMenuItemRenumber.Enabled = bEnable
        ToolStripMenuItemReformatBASCode.Enabled = bEnable
        CalcMemoryUsageToolStripMenuItem.Enabled = bEnable

        FrmMain.SaveToolStripMenuItem.Enabled = bEnable
        FrmMain.SaveAsToolStripMenuItem.Enabled = bEnable

        ' program window buttons
        FrmMain.ToolStripButton4.Enabled = bEnable 'copy
        FrmMain.ToolStripButton8.Enabled = bEnable
        FrmMain.ToolStripButton7.Enabled = bEnable
        FrmMain.ToolStripButton9.Enabled = bEnable 'Renumber
        FrmMain.ToolStripButton1.Enabled = bEnable 'Redo
        FrmMain.SaveToolStripMenuItem.Enabled = bEnable
        FrmMain.SaveAsToolStripMenuItem.Enabled = bEnable
        FrmMain.ToolStripButtonUndoBasic.Enabled = bEnable
        FrmMain.ToolStripButtonUndoAssy.Enabled = bEnable

        ToolStripMenuItem9.Enabled = bEnable
        ToolStripMenuItem11.Enabled = bEnable

        ' Edit menu
        ToolStripMenuItem8.Enabled = bEnable
        ToolStripMenuItem15.Enabled = bEnable
        ToolStripMenuItem16.Enabled = bEnable

    End Sub

    Public Sub ChangePBASICMDIControlStatus()
        Dim bEnable As Boolean
        ' Main form default state is no child windows
        ' so enable program window MDI menu controls

        bEnable = Not (txtProgram.Text.Length = 0)

        ToolStripMenuItemUndo.Enabled = bEnable
        ToolStripMenuItemCut.Enabled = bEnable
        ToolStripMenuItemCopy.Enabled = bEnable
        ToolStripMenuItemCommentSel.Enabled = bEnable
        ToolStripMenuItemUnCommentSel.Enabled = bEnable
        ToolStripMenuItemFind.Enabled = bEnable
        ToolStripMenuItemFindNext.Enabled = bEnable
        ToolStripMenuItemRenumber.Enabled = bEnable
        ToolStripMenuItemReformatBASCode.Enabled = bEnable
        CalcMemoryUsageToolStripMenuItem.Enabled = bEnable

        FrmMain.SaveToolStripMenuItem.Enabled = bEnable
        FrmMain.SaveAsToolStripMenuItem.Enabled = bEnable

        ' program window buttons
        FrmMain.ToolStripButton4.Enabled = bEnable 'copy
        FrmMain.ToolStripButton8.Enabled = bEnable
        FrmMain.ToolStripButton7.Enabled = bEnable
        FrmMain.ToolStripButton9.Enabled = False
        FrmMain.ToolStripButton1.Enabled = bEnable 'Redo
        FrmMain.SaveToolStripMenuItem.Enabled = bEnable
        FrmMain.SaveAsToolStripMenuItem.Enabled = bEnable

        ToolStripMenuItem9.Enabled = bEnable
        ToolStripMenuItem11.Enabled = bEnable

        ' Edit menu
        ToolStripMenuItem8.Enabled = bEnable
        ToolStripMenuItem15.Enabled = bEnable
        ToolStripMenuItem16.Enabled = bEnable

    End Sub

    Private Sub ChangeLibraryMDIControlStatus()
        Dim bEnable As Boolean
        ' Main form default state is no child windows
        ' so enable program window MDI menu controls

        ' enable MDI menu controls
        ' enable program MDI buttons

        bEnable = Not (txtProgram.Text.Length = 0)

        ToolStripMenuItemUndo.Enabled = bEnable
        ToolStripMenuItemCut.Enabled = bEnable
        ToolStripMenuItemCopy.Enabled = bEnable
        ToolStripMenuItemCommentSel.Enabled = bEnable
        ToolStripMenuItemUnCommentSel.Enabled = bEnable
        ToolStripMenuItemFind.Enabled = bEnable
        ToolStripMenuItemFindNext.Enabled = bEnable
        ToolStripMenuItemGenerateBASprg.Enabled = bEnable
        ToolStripMenuItemGenerateAndLaunch.Enabled = bEnable
        ToolStripMenuItemRenumber.Enabled = bEnable
        ToolStripMenuItemReformatBASCode.Enabled = bEnable
        ReformatCodeToolStripMenuItem.Enabled = bEnable
        GenerateToolStripMenuItem.Enabled = bEnable

        ' Library buttons
        FrmMain.ToolStripButton15.Enabled = bEnable 'library
        FrmMain.ToolStripButton7.Enabled = bEnable  'undo
        FrmMain.ToolStripButton1.Enabled = bEnable  'redo
        FrmMain.ToolStripButton6.Enabled = bEnable  'gen
        FrmMain.SaveToolStripMenuItem.Enabled = bEnable
        FrmMain.SaveAsToolStripMenuItem.Enabled = bEnable
        FrmMain.ToolStripButtonUndoAssy.Enabled = bEnable

        ToolStripMenuItem9.Enabled = bEnable
        ToolStripMenuItem11.Enabled = bEnable

        ' Edit menu
        ToolStripMenuItem8.Enabled = bEnable
        ToolStripMenuItem15.Enabled = bEnable
        ToolStripMenuItem16.Enabled = bEnable

        FrmMain.SaveToolStripMenuItem.Enabled = bEnable
        FrmMain.SaveAsToolStripMenuItem.Enabled = False

    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        ' saves any selection length so that when
        ' the options dialog returns this is restored
        SaveSelection()           ' must save because of possible log flush

        If dlgConfig.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' update status bar
            If BuildUserToolsMenu(ToolStripMenuItemUserTools) = 0 Then
                ToolStripMenuItemUserTools.Enabled = False
            Else
                ToolStripMenuItemUserTools.Enabled = True
            End If
            FrmMain.UpdateConfigLabel()

        End If

        ' restore any selection length saved
        RestoreSelection(False)

    End Sub

    Private Sub UpdateGUIForBASIC()
        ' main form toolbar buttons
        With FrmMain
            .ToolStripButton2.Visible = True    ' Open
            .ToolStripButton3.Visible = True    ' Save
            .ToolStripButton4.Visible = True    ' Copy
            .ToolStripButton5.Visible = False   ' Comment
            .ToolStripButton6.Visible = False   ' Uncomment
            .ToolStripButtonGenAndLoad.Visible = False  ' Gen and load
            .ToolStripButton7.Visible = True    ' Undo
            .ToolStripButton8.Visible = True    ' Renumber options dialog
            .ToolStripButton9.Visible = True    ' Renumber
            .ToolStripButton11.Visible = True   ' Print menu
            .ToolStripButton12.Visible = True   ' Find in code
            .ToolStripButton15.Visible = False  ' library
            .ToolStripSeparator17.Visible = False

            .PrintPreviewToolStripMenuItem.Enabled = True
            .PrintToolStripMenuItem.Enabled = True
        End With
        ' meta commands
        ProgramToolStripMenuItemAssy.Visible = False ' options menu
        ProgramToolStripMenuItemBASIC.Visible = True
        LibraryToolStripMenuItem.Visible = False
        ToolStripMenuItemScreenCodeBuilder.Visible = True
    End Sub

    Private Sub UpdateGUIForPBASIC()
        ' main form toolbar buttons
        With FrmMain
            .ToolStripButton2.Visible = True    ' Open
            .ToolStripButton3.Visible = True    ' Save
            .ToolStripButton4.Visible = True    ' Copy
            .ToolStripButton5.Visible = False   ' Comment
            .ToolStripButton6.Visible = False   ' Uncomment
            .ToolStripButton7.Visible = True    ' Undo
            .ToolStripButton8.Visible = True    ' Renumber options dialog
            .ToolStripButton9.Visible = True    ' Renumber
            .ToolStripButton11.Visible = True   ' Print menu
            .ToolStripButton12.Visible = True   ' Find in code
            .ToolStripButton15.Visible = False  ' library
            .ToolStripButton9.Visible = False
            .ToolStripSeparator17.Visible = False

            .PrintPreviewToolStripMenuItem.Enabled = True
            .PrintToolStripMenuItem.Enabled = True
        End With
        ' meta commands
        ProgramToolStripMenuItemAssy.Visible = False ' options menu
        ProgramToolStripMenuItemBASIC.Visible = False
        LibraryToolStripMenuItem.Visible = False
        ToolStripMenuItemScreenCodeBuilder.Visible = True
    End Sub

    Private Sub UpdateGUIForAssy()

        ' main form toolbar buttons
        With FrmMain
            .ToolStripButton2.Visible = False   ' Open
            .ToolStripButton3.Visible = False   ' Save
            .ToolStripButton4.Visible = True    ' Copy
            .ToolStripButton5.Visible = True    ' Comment
            .ToolStripButton6.Visible = True    ' Uncomment
            .ToolStripButton7.Visible = True    ' Undo
            .ToolStripButtonGenAndLoad.Visible = True   ' Gen and load populated in gen & load menu opt
            .ToolStripButton9.Visible = False   ' Renumber
            .ToolStripButton11.Visible = True
            .ToolStripButton12.Visible = False
            .ToolStripButton15.Visible = False  ' library
            .ToolStripSeparator13.Visible = False
            .ToolStripSeparator17.Visible = False
            .PrintPreviewToolStripMenuItem.Enabled = True
            .PrintToolStripMenuItem.Enabled = True
        End With

        ' MDI menu updates
        ToolStripMenuItemgenPrg.Visible = True
        ToolStripMenuItemGenp00.Visible = True
        ToolStripSeparator52.Visible = True
        ToolStripMenuItemGenerateBASICLoader.Visible = True
        ToolStripMenuItemScreenCodeBuilder.Visible = False
        ToolStripSeparator36.Visible = True
        ToolStripSeparator1.Visible = True
        ToolStripMenuItem26.Visible = True
        ProgramToolStripMenuItemAssy.Visible = True
        ProgramToolStripMenuItemBASIC.Visible = False
        LibraryToolStripMenuItem.Visible = False
        ToolStripSeparator6.Visible = False
    End Sub

    Private Sub UpdateGUIForLibrary()
        ' main form toolbar buttons
        With FrmMain
            .ToolStripButton2.Visible = False   ' Open
            .ToolStripButton3.Visible = False   ' Save
            .ToolStripButton4.Visible = False   ' Copy
            .ToolStripButton5.Visible = False   ' Comment
            .ToolStripButton6.Visible = True    ' Uncomment
            .ToolStripButtonGenAndLoad.Visible = False  ' GEn and load
            .ToolStripButton7.Visible = True    ' Undo
            .ToolStripButton8.Visible = False   ' Renumber options
            .ToolStripButton9.Visible = False   ' Renumber
            .ToolStripButton11.Visible = True
            .ToolStripButton12.Visible = False
            .ToolStripButton15.Visible = True   ' library
            .ToolStripSeparator13.Visible = False
            .PrintPreviewToolStripMenuItem.Enabled = True
            .PrintToolStripMenuItem.Enabled = True
        End With

        ' meta commands
        ToolStripMenuItemgenPrg.Visible = False
        ToolStripMenuItemGenp00.Visible = False
        ToolStripSeparator52.Visible = False
        ToolStripMenuItemGenerateBASICLoader.Visible = False
        ToolStripMenuItemScreenCodeBuilder.Visible = False
        ToolStripSeparator36.Visible = False
        ToolStripSeparator1.Visible = False
        ToolStripMenuItem26.Visible = False
        ProgramToolStripMenuItemAssy.Visible = False
        ProgramToolStripMenuItemBASIC.Visible = False
    End Sub

    Private Sub frmProgram_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FrmMain.m_nChildWins -= 1
        FrmMain.UpdateMainToolsMenu()

        ' kill background label scanner thread...
        BackgroundLabelScanner.CancelAsync()
    End Sub

    Private Sub txtProgram_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtProgram.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' select appropriate context menu
            txtProgram.ContextMenuStrip = ContextMenuStripProgram

        End If

    End Sub


    ' Edit Meniu

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ToolStripMenuItemCut_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ToolStripMenuItemCopy_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        ToolStripMenuItemPaste_Click(sender, e)
    End Sub


    Public Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ToolStripMenuItemUndo_Click(sender, e)
    End Sub


    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        ToolStripMenuItemCommentSel_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        ToolStripMenuItemUnCommentSel_Click(sender, e)
    End Sub

    Private Sub CalcMemoryUsageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcMemoryUsageToolStripMenuItem.Click

        Dim nCounter As Integer
        Dim bGeneratePrg As Boolean
        Dim oBasic As New CVIC20Prg("")

        ' delete any trailing comment lines
        oTools.RemoveTrailingBlankLines()
        ' setup data
        Dim nLineCount As Integer
        Dim nSeqError As Integer
        Dim LOOPSError As String
        Dim asLines() As String

        ' get pointer to the lines
        asLines = txtProgram.Lines

        ' show we are generating
        FrmMain.ToolStripStatusLabel1.Text = "Generating..."
        ' show status label
        FrmMain.ToolStripStatusLabel1.Visible = True
        FrmMain.ToolStripProgressBar1.Visible = True

        ' reset error trap flag
        FrmMain.m_bPrgError = False
        FrmMain.m_bHalt = False

        ' reset status window
        If My.Settings.cfgClearStatus Then
            FrmMain.oTrace.Clear()
        End If
        FrmMain.oTrace.Trace("Generation started")

        ' change the cursor
        Me.Cursor = Cursors.WaitCursor
        ' check line number sequence before generating code
        nSeqError = oBasic.CheckLineNumberSequence
        If nSeqError < 0 Then
            Dim szError As String = "Line numbers are not sequential or invalid. Line " & CStr(nSeqError * -1)
            FrmMain.oTrace.TraceError(szError)
            ' stop tracing
            FrmMain.oTrace.Trace("Generation finished with error(s)")
            ' force redraw by making a more permenant change (i.e. not just moving the selection)
            txtProgram.SelectionLength = 0
            FrmMain.ToolStripStatusLabel1.Visible = False
            FrmMain.ToolStripProgressBar1.Visible = False
            Me.Cursor = Cursors.Arrow

            Exit Sub
        End If
        ' Get number of lines
        nLineCount = asLines.GetUpperBound(0)

        ' setup status progress bar
        FrmMain.ToolStripProgressBar1.Minimum = 0
        FrmMain.ToolStripProgressBar1.Maximum = nLineCount
        FrmMain.ToolStripProgressBar1.Step = 1
        ' reset screen cocde data
        oBasic.m_oBasic.LoadScreenCodes()

        ' We start with a clean slate here
        ' the codegen overlays what we give it, so we must
        ' reset all non-data locations between generates

        ' flag ok to generate
        bGeneratePrg = True

        ' check for unmatched FOR and NEXT
        LOOPSError = validFORTONEXT()

        If LOOPSError <> "OK" Then
            FrmMain.oTrace.TraceWarning("FOR without NEXT (or vice versa) line: " & LOOPSError)
        End If

        ' check for unmatched READ and DATA
        LOOPSError = validREADDATA()

        If LOOPSError <> "OK" Then
            FrmMain.oTrace.TraceWarning("READ without DATA line: " & LOOPSError)
        End If

        ' check for GOSUB/RETURN balance
        LOOPSError = validGOSUBRETURN()

        If LOOPSError <> "OK" Then
            FrmMain.oTrace.TraceWarning("RETURN without GOSUB line: " & LOOPSError)
        End If

        ' if generating code then generate the line from the 
        ' top of the file to the last line before the breakpoint

        If bGeneratePrg Then

            ' for each line do the codegen
            ' on the last pass generate the code for the cursor
            ' line but if its a blank line don't bother!

            For nCounter = 0 To nLineCount
                If nCounter <> nLineCount Then
                    oBasic.TokeniseLine(asLines(nCounter), "")
                Else
                    ' last line in the source code
                    If Len(Trim(asLines(nCounter))) Then
                        oBasic.TokeniseLine(asLines(nCounter), "")
                    End If
                End If

                ' incr progress bar value
                FrmMain.ToolStripProgressBar1.PerformStep()

                If FrmMain.m_bHalt Then
                    ' user request to stop tracing...
                    FrmMain.oTrace.Trace("Generation stopped")
                    Exit For
                End If
            Next

            If FrmMain.m_bHalt Then
                ' user request to stop...
            Else
                ' if an error has occured
                If FrmMain.m_bPrgError = False Then
                    ' generation success.
                    ' stop tracing
                    FrmMain.oTrace.Trace("Generation finished")
                    ' generation success. display memory usage
                    ' user request to stop
                    If FrmMain.m_bHalt = False Then

                        ' program usage status
                        Dim oStats As New dlgProgStats
                        oStats.m_nStartAddress = oBasic.StartAddress
                        oStats.m_nEndAddress = oBasic.EndAddress
                        oStats.ShowDialog()

                    End If

                Else


                    ' generation failed
                    ' stop tracing
                    FrmMain.oTrace.Trace("Generation finished with error(s)")

                End If


            End If
        Else
            ' aborted due to general error...
            ' stop tracing
            FrmMain.oTrace.Trace("Generation finished with error(s)")
        End If

        ' force redraw by making a more permenant change (i.e. not just moving the selection)
        txtProgram.SelectionLength = 0

        ' hide status and progress bar
        FrmMain.ToolStripProgressBar1.Maximum = 0
        FrmMain.ToolStripStatusLabel1.Visible = False
        FrmMain.ToolStripProgressBar1.Visible = False
        ' change the cursor back
        Me.Cursor = Cursors.Arrow
        Exit Sub

    End Sub

    Public Sub GeneratePrgToFile(ByVal szFileName As String)

        Dim nCounter As Integer
        Dim bGeneratePrg As Boolean
        Dim oBasic As New CVIC20Prg("")

        ' setup data
        Dim nLineCount As Integer
        Dim nSeqError As Integer

        Dim asLines(65535) As String
        Dim nFileLength As Integer = 0
        ' delete any trailing comment lines
        oTools.RemoveTrailingBlankLines()
        If szFileName = "" Then
            ' get pointer to the lines
            asLines = txtProgram.Lines
        Else
            ' input from a file system file
            ' current line buffer
            If File.Exists(szFileName) Then
                Try
                    ' header records processing....
                    Using oFile As StreamReader = New StreamReader(szFileName)
                        Dim sCode As String

                        Do
                            sCode = oFile.ReadLine
                            asLines.SetValue(sCode, nFileLength)
                            nFileLength += 1
                        Loop Until sCode Is Nothing

                        oFile.Close()
                    End Using
                Catch oError As Exception
                    ' no code to read
                End Try
            Else
                FrmMain.oTrace.TraceError("temp file error")
            End If
        End If

        ' show we are generating
        FrmMain.ToolStripStatusLabel1.Text = "Generating..."
        ' show status label
        FrmMain.ToolStripStatusLabel1.Visible = True
        FrmMain.ToolStripProgressBar1.Visible = True

        ' reset error trap flag
        FrmMain.m_bPrgError = False
        FrmMain.m_bHalt = False

        ' reset status window
        If My.Settings.cfgClearStatus Then
            FrmMain.oTrace.Clear()
        End If
        FrmMain.oTrace.Trace("Generation started")

        ' change the cursor
        Me.Cursor = Cursors.WaitCursor

        ' check line number sequence before generating code
        nSeqError = oBasic.CheckLineNumberSequence

        If nSeqError < 0 Then
            Dim szError As String = "Line numbers are not sequential or invalid. Line " & CStr(nSeqError * -1)
            FrmMain.oTrace.TraceError(szError)
            ' stop tracing
            FrmMain.oTrace.Trace("Generation finished with error(s)")
            ' force redraw by making a more permenant change (i.e. not just moving the selection)
            txtProgram.SelectionLength = 0
            FrmMain.ToolStripStatusLabel1.Visible = False
            FrmMain.ToolStripProgressBar1.Visible = False
            Me.Cursor = Cursors.Arrow
            Exit Sub

        End If

        If szFileName = "" Then
            nLineCount = asLines.GetUpperBound(0)
        Else
            nLineCount = nFileLength - 1
        End If

        ' setup status progress bar
        FrmMain.ToolStripProgressBar1.Minimum = 0
        FrmMain.ToolStripProgressBar1.Maximum = nLineCount
        FrmMain.ToolStripProgressBar1.Step = 1

        ' reset screen cocde data
        oBasic.m_oBasic.LoadScreenCodes()

        ' We start with a clean slate here
        ' the codegen overlays what we give it, so we must
        ' reset all non-data locations between generates


        ' flag ok to generate
        bGeneratePrg = True

        ' if generating code then generate the line from the 
        ' top of the file to the last line before the breakpoint

        If bGeneratePrg Then

            ' for each line do the codegen
            ' on the last pass generate the code for the cursor
            ' line but if its a blank line don't bother!

            For nCounter = 0 To nLineCount
                If nCounter <> nLineCount Then
                    oBasic.TokeniseLine(asLines(nCounter), "")
                Else
                    ' last line in the source code
                    If Len(Trim(asLines(nCounter))) Then
                        oBasic.TokeniseLine(asLines(nCounter), "")
                    End If
                End If

                ' incr progress bar value
                FrmMain.ToolStripProgressBar1.PerformStep()

                If FrmMain.m_bHalt Then
                    ' user request to stop tracing...
                    FrmMain.oTrace.Trace("Generation stopped")
                    Exit For
                End If
            Next

            If FrmMain.m_bHalt Then
                ' user request to stop...
            Else
                ' if an error has occured
                If FrmMain.m_bPrgError = False Then
                    ' generation success.
                    ' stop tracing
                    FrmMain.oTrace.Trace("Generation finished")
                    ' generation success. save the output
                    ' user request to stop
                    If FrmMain.m_bHalt = False Then

                        If My.Settings.cfgGenBASICOutput Then
                            oBasic.SaveBinary(False, "")
                        End If

                    End If

                Else


                    ' generation failed
                    ' stop tracing
                    FrmMain.oTrace.Trace("Generation finished with error(s)")

                End If


            End If
        Else
            ' aborted due to general error...
            ' stop tracing
            FrmMain.oTrace.Trace("Generation finished with error(s)")
        End If

        ' force redraw by making a more permenant change (i.e. not just moving the selection)
        txtProgram.SelectionLength = 0

        ' hide status and progress bar
        FrmMain.ToolStripProgressBar1.Maximum = 0
        FrmMain.ToolStripStatusLabel1.Visible = False
        FrmMain.ToolStripProgressBar1.Visible = False

        ' change the cursor back
        Me.Cursor = Cursors.Arrow

        Exit Sub
    End Sub
    Public Sub ToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToFileToolStripMenuItem.Click
        GeneratePrgToFile("")
    End Sub
End Class
