' Turns the BASIC listing in the editor text box, or in a named file, into a binary program file
' and starts an external emulator on it with a memory-expansion option. It also holds menu
' handlers that load sample programs, renumber lines, export bytes to a file and open helper
' dialogs, plus helpers that read line numbers and find DATA lines in the editor text. The
' handlers share txtProgram, the error and halt flags and trace on FrmMain, the emulator process
' kept in m_ProcessReturnValue between launches, and the byte buffer that GetByteDataFromListing
' fills for the export. Dialog handlers call SaveSelection before showing a dialog and
' RestoreSelection afterwards, so text can be pasted back at the saved spot. Option Compare Text
' makes string comparisons and string Select Case in this file case-insensitive.
Option Compare Text
Imports Microsoft.Win32
Imports System.IO
Partial Public Class frmProgram
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the lines from txtProgram when szFileName is empty, otherwise from the file. It checks
    ''' the line-number order, tokenises each line into a CVIC20Prg and saves the binary. It then
    ''' waits the configured delay and starts the emulator. The expansion name picks the -memory
    ''' option. Every early exit puts the cursor back, hides the status label and progress bar, and
    ''' sets SelectionLength to 0.
    ''' </summary>
    Public Sub GeneratePrgAndLaunch(ByVal szFileName As String, ByVal szExpansion As String)
        'Main function which takes data from the program text box and generates a .prg file,
        'then launches the emulator with it
        Dim szTempDirectoryName As String
        Dim szAutoPrgFileName As String
        Dim szEmuPath As String
        Dim szEmuParams As String
        ' These settings are read once at the start, so edits to the config made during a
        ' generation take effect only on the next call.
        szTempDirectoryName = My.Settings.cfgTempDir() 'something like c:\temp 
        szEmuPath = My.Settings.cfgEmuPath 'like "c:\winvice\Bin\xvic.exe
        szEmuParams = My.Settings.cfgEmuParams 'any additional params 
        szAutoPrgFileName = My.Settings.cfgAutoPrg 'like myprg.prg

        ' Generation is refused while the temp directory or emulator path still holds its prompt
        ' text, or while the params or auto-prg name is empty. An emulator that needs no extra
        ' params still needs some text in that setting to pass this check.
        If szTempDirectoryName = "<Enter Temp Directory Name>" Or szEmuPath = "<Enter Emulator and Path>" Or szEmuParams = "" Or szAutoPrgFileName = "" Then
            MessageBox.Show("The emulator path settings or .prg temporary directory have not been configured. Check the Config.", _
                            My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Clears any editor selection; every exit path repeats this.
            txtProgram.SelectionLength = 0
            Exit Sub
        End If


        ' The 65536 slots are used only when reading from a file. On the text-box path the array
        ' is replaced by the Lines array, so its bounds then match the editor's line count.
        Dim szProgramLines(65535) As String 'Holds program text, also paths name to .prg
        Dim i As Integer
        Dim oVICPrg As CVIC20Prg
        Dim nMax As Integer
        Dim nCheck As Integer
        ' Runs before the text box is copied, so the copy and the line count below reflect its
        ' result.
        oTools.RemoveTrailingBlankLines()
        ' A new instance is built for each generation, with the expansion name it will also be
        ' given for each line and for the save.
        oVICPrg = New CVIC20Prg(szExpansion)

        '***Copy program text into array***
        If szFileName = "" Then
            'copy from the txt
            szProgramLines = txtProgram.Lines
        Else
            'copy directly from the file
            If System.IO.File.Exists(szFileName) = True Then
                ' A read error, including a file longer than the 65536 slots, lands in the empty
                ' Catch. Generation then goes on with whatever lines were already stored.
                Try
                    Using objReader As New System.IO.StreamReader(szFileName)
                        Dim szLine As String
                        Do
                            ' The Nothing that marks end of file is stored too, and i is
                            ' incremented after it. For a 3-line file, indices 0 to 2 hold text,
                            ' index 3 holds Nothing and i ends at 4.
                            szLine = objReader.ReadLine()
                            szProgramLines.SetValue(szLine, i)
                            i = i + 1
                        Loop Until szLine Is Nothing
                        objReader.Close()
                    End Using
                Catch Ex As Exception
                    'will proceed without loading the specified file
                End Try
            Else
                ' A missing file is only traced. i stays 0, so nMax becomes -1 and the tokenise
                ' loop below does not run.
                FrmMain.oTrace.TraceError("temp file error")
            End If
        End If

        '***Reset Global Error/Halt***
        FrmMain.ToolStripStatusLabel1.Text = "Generating..."
        FrmMain.ToolStripStatusLabel1.Visible = True
        FrmMain.ToolStripProgressBar1.Visible = True
        ' Both flags live on FrmMain and are checked after the tokenise loop. They are reset here
        ' so a previous run's error or halt does not carry over.
        FrmMain.m_bPrgError = False
        FrmMain.m_bHalt = False
        If My.Settings.cfgClearStatus = True Then
            FrmMain.oTrace.Clear()
        End If
        FrmMain.oTrace.Trace("Generation started")
        Me.Cursor = Cursors.WaitCursor
        '***Check Line Number Sequence***
        nCheck = oVICPrg.CheckLineNumberSequence()
        If nCheck < 0 Then
            Dim szError As String
            szError = "Line numbers are not sequential or invalid. Line " & CStr(nCheck * -1)
            FrmMain.oTrace.TraceError(szError)
            FrmMain.oTrace.Trace("Generation finished with error(s)")
            FrmMain.ToolStripStatusLabel1.Visible = False
            FrmMain.ToolStripProgressBar1.Visible = False
            Me.Cursor = Cursors.Arrow
            txtProgram.SelectionLength = 0
            Exit Sub
        End If

        '***Setup Tokenise Progress Bar***
        If szFileName = "" Then
            ' With the text box as source, nMax is the last index of Lines. An empty editor gives
            ' -1, so the loop is skipped.
            nMax = szProgramLines.GetUpperBound(0)
        Else
            ' i counts the trailing Nothing slot, so i - 1 is its index. In the 3-line example, i
            ' is 4 and nMax is 3, and the last-line check below skips that Nothing entry.
            nMax = i - 1
        End If
        FrmMain.ToolStripProgressBar1.Minimum = 0
        ' Math.Max keeps the maximum at 0 or more when nMax is -1.
        FrmMain.ToolStripProgressBar1.Maximum = Math.Max(nMax, 0)
        FrmMain.ToolStripProgressBar1.Step = 1

        oVICPrg.m_oBasic.LoadScreenCodes()
        Dim bError As Boolean = True
        If bError = True Then

            '***Tokenise Each Line***
            For nX As Integer = 0 To nMax
                ' Only the final line is skipped when blank, so a trailing empty line or the
                ' Nothing slot is not tokenised. Blank lines in the middle are still passed to
                ' TokeniseLine.
                If nX <> nMax Then
                    'tokenise generic line
                    oVICPrg.TokeniseLine(szProgramLines(nX), szExpansion)
                Else
                    'tokenise last line, don't try it if blank
                    If Len(Trim(szProgramLines(nX))) <> 0 Then
                        oVICPrg.TokeniseLine(szProgramLines(nX), szExpansion)
                    End If
                End If
                FrmMain.ToolStripProgressBar1.PerformStep()
                ' The halt flag on FrmMain is checked after every line, so a stop takes effect
                ' between lines, not inside one.
                If FrmMain.m_bHalt = True Then
                    FrmMain.oTrace.Trace("Generation stopped")
                    Exit For
                End If
            Next
            ' A halt jumps to FINISH. This skips the save, and execution then carries on into the
            ' launch steps after FINISH.
            If FrmMain.m_bHalt = True Then GoTo FINISH

            If FrmMain.m_bPrgError = False Then
                '***Save Binary Prog File***
                FrmMain.oTrace.Trace("Generation finished")

                If FrmMain.m_bHalt = False Then
                    ' When the save reports failure, the method returns without launching the
                    ' emulator.
                    If oVICPrg.SaveBinary(True, szExpansion) = False Then
                        FrmMain.ToolStripProgressBar1.Maximum = 0
                        FrmMain.ToolStripStatusLabel1.Visible = False
                        FrmMain.ToolStripProgressBar1.Visible = False
                        Me.Cursor = Cursors.Arrow
                        Application.DoEvents()
                        Exit Sub
                    End If
                End If
            Else
                FrmMain.ToolStripProgressBar1.Maximum = 0
                FrmMain.ToolStripStatusLabel1.Visible = False
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.oTrace.Trace("Generation finished with error(s)")
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
        Else
            'write the error to the trace
            FrmMain.oTrace.Trace("Generation finished with error(s)")
            FrmMain.ToolStripProgressBar1.Maximum = 0
            FrmMain.ToolStripStatusLabel1.Visible = False
            FrmMain.ToolStripProgressBar1.Visible = False
            txtProgram.SelectionLength = 0
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

' Reached after a successful save or after a halt.
FINISH:
        FrmMain.ToolStripProgressBar1.Maximum = 0
        FrmMain.ToolStripStatusLabel1.Visible = False
        FrmMain.ToolStripProgressBar1.Visible = False

        Me.Cursor = Cursors.Arrow
        ' DoEvents lets the status bar and cursor repaint before the UI thread blocks for
        ' cfgLaunchDelay seconds. A setting of 2, for example, sleeps 2000 ms.
        Application.DoEvents()

        '***Launch Emulator with params***

        System.Threading.Thread.Sleep(My.Settings.cfgLaunchDelay * 1000)

        Try
            ' The combined file name replaces every %prg placeholder in the params. Because
            ' CompareMethod.Text is used, %PRG also matches.
            szAutoPrgFileName = FormTempAutoDirectoryName(szTempDirectoryName, szAutoPrgFileName)
            szEmuParams = Replace(szEmuParams, "%prg", szAutoPrgFileName, , , CompareMethod.Text)

            ' The -memory option goes in front of the user's params. An empty expansion name falls
            ' back to cfgExpansion 0 to 4, and a value outside that range adds no memory option.
            Select Case szExpansion

                Case ""
                    Select Case My.Settings.cfgExpansion
                        Case 0
                            szEmuParams = "-memory none " & szEmuParams
                        Case 1
                            szEmuParams = "-memory 3k " & szEmuParams
                        Case 2
                            szEmuParams = "-memory 8k " & szEmuParams
                        Case 3
                            szEmuParams = "-memory 16k " & szEmuParams
                        Case 4
                            szEmuParams = "-memory 24k " & szEmuParams
                    End Select

                Case "Unexpanded"
                    szEmuParams = "-memory none " & szEmuParams
                Case "3kExpansion"
                    szEmuParams = "-memory 3k " & szEmuParams
                Case "8kExpansion"
                    szEmuParams = "-memory 8k " & szEmuParams
                Case "16kExpansion"
                    szEmuParams = "-memory 16k " & szEmuParams
                Case "24kExpansion"
                    szEmuParams = "-memory 24k " & szEmuParams
            End Select

            ' The started process is kept in m_ProcessReturnValue so a later launch can find it.
            ' Only when cfgKillEmu is set is a still-running earlier instance killed before the
            ' new one starts.
            If m_ProcessReturnValue Is Nothing Then
                'first process call
                m_ProcessReturnValue = System.Diagnostics.Process.Start(szEmuPath, szEmuParams)
            Else
                If My.Settings.cfgKillEmu Then
                    If Not m_ProcessReturnValue.HasExited() Then
                        m_ProcessReturnValue.Kill()
                    End If
                End If
                m_ProcessReturnValue = System.Diagnostics.Process.Start(szEmuPath, szEmuParams)
            End If
        Catch winEx As System.ComponentModel.Win32Exception
            ' Native error 2 is the Win32 file-not-found code, raised when the emulator path does
            ' not exist.
            Select Case winEx.NativeErrorCode
                Case 2
                    MessageBox.Show("Check the Emulator File Path!.", _
                                My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("Unknown exception. " & winEx.Message, _
                            My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        End Try

        txtProgram.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Maps cfgExpansion 0 to 4 onto expansion names and generates from the text box (empty file
    ''' name). Any other setting value does nothing.
    ''' </summary>
    Public Sub ToolStripMenuItemGenerateAndLaunch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemGenerateAndLaunch.Click
        'Catch the event for the GenarateAndLaunch Program Tool Strip Menu Item
        'Tokenise and build the .prg file.
        'Auto load and run the .prg file.

        Select Case My.Settings.cfgExpansion
            Case 0
                GeneratePrgAndLaunch("", "Unexpanded")
            Case 1
                GeneratePrgAndLaunch("", "3kExpansion")
            Case 2
                GeneratePrgAndLaunch("", "8kExpansion")
            Case 3
                GeneratePrgAndLaunch("", "16kExpansion")
            Case 4
                GeneratePrgAndLaunch("", "24kExpansion")
        End Select

    End Sub
    ''' <summary>
    ''' TextBox.Lines hands back a copy, so Renumber works on that array and the edited array has to
    ''' be assigned back to the editor.
    ''' </summary>
    Public Sub ToolStripMenuItemRenumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemRenumber.Click
        'show renumber control
        'call to Renumber if user pressed OK

        If dlgRenumber.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim oTool As CVIC20Tools
            oTool = New CVIC20Tools(txtProgram)

            Dim szProgramLines() As String
            szProgramLines = txtProgram.Lines
            oTool.Renumber(dlgRenumber.StartLine, dlgRenumber.LineInc, szProgramLines)
            txtProgram.Lines = szProgramLines
        End If
        txtProgram.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' On OK, GetByteDataFromListing is run with -1 meaning "not limited" for the start line and
    ''' the byte count. It fills m_byByteBuffer and m_nByteBufferLen, and those bytes are written to
    ''' the chosen file, optionally after a load address. Any exception is shown in a message box,
    ''' and the saved selection is restored at the end.
    ''' </summary>
    Private Sub ExportBinaryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'show the export binary dialog
        'call GetByteDataFromListing if the user pressed the okay button
        'save the resultant bytes to a .bin file

        Dim oDlgExportBin As dlgExportBin
        oDlgExportBin = New dlgExportBin
        Dim nStart As Integer
        Dim nByteCount As Integer
        Dim szExportBinFilename As String
        SaveSelection()
        If oDlgExportBin.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                szExportBinFilename = oDlgExportBin.FileName

                If oDlgExportBin.UseStartLine Then
                    nStart = oDlgExportBin.StartLine
                Else
                    nStart = -1
                End If

                If oDlgExportBin.UseGetThisManyBytes Then
                    nByteCount = oDlgExportBin.GetThisManyBytes
                Else
                    nByteCount = -1
                End If
                If GetByteDataFromListing(szExportBinFilename, nByteCount, nStart) = True Then
                    'if the data was successfully read then GetByteDataFromListing will put the resultant
                    'bytes in the byte buffer
                    'export the bytes to szExportBinFilename
                    Dim oStream As System.IO.FileStream
                    Dim oWriter As BinaryWriter
                    oStream = New FileStream(szExportBinFilename, FileMode.Create, FileAccess.Write)
                    oWriter = New System.IO.BinaryWriter(oStream)
                    ' A load address other than -1 is written first as two little-endian bytes.
                    ' For example, &H1001 writes &H01 and then &H10, so the traced count is the
                    ' buffer length plus 2.
                    If oDlgExportBin.LoadAddress <> -1 Then
                        Dim nLoadAddress As Integer
                        Dim byHigh As Byte
                        nLoadAddress = oDlgExportBin.LoadAddress
                        oStream.WriteByte(CByte(nLoadAddress And &HFF))
                        byHigh = CByte((nLoadAddress And &HFF00) >> 8)
                        oStream.WriteByte(byHigh)
                    End If
                    oStream.Write(m_byByteBuffer, 0, m_nByteBufferLen)
                    ' The BinaryWriter wraps the same stream but is never written to; closing it
                    ' also closes the stream.
                    oWriter.Close()
                    oStream.Close()
                    If oDlgExportBin.LoadAddress <> -1 Then
                        FrmMain.oTrace.Trace("Exported " & CStr(m_nByteBufferLen + 2) & " bytes to file " & Chr(34) & szExportBinFilename & Chr(34))
                    Else
                        FrmMain.oTrace.Trace("Exported " & CStr(m_nByteBufferLen) & " bytes to file " & Chr(34) & szExportBinFilename & Chr(34))
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show("Export failed. " & ex.Message, _
                                My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If
        RestoreSelection(True)
    End Sub

    ''' <summary>
    ''' Each sample handler passes a key to oTestProgs.SelectTestProgram and writes a trace line
    ''' only when that call returns True.
    ''' </summary>
    Private Sub AttackToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEAttack") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Attack"" Loaded")
        End If
    End Sub
    Private Sub BallonToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEballoon") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Balloon"" Loaded")
        End If
    End Sub
    Private Sub BouncingBallToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BouncingBallToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEBouncingBall") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Bouncing Ball"" Loaded")
        End If
    End Sub
    Private Sub ColourBarsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColourBarsToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEColourBars") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Colour Bars"" Loaded")
        End If
    End Sub
    Private Sub PIToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PIToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEPi") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""PI"" Loaded")
        End If
    End Sub
    Private Sub DancingMouseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEDancingMouse") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Dancing Mouse"" Loaded")
        End If
    End Sub
    Private Sub DiceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiceToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEDice") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Dice"" Loaded")
        End If
    End Sub
    ''' <summary>
    ''' This handler uses the same SAMPLEProgChars key as the ProgChars handler and differs only in
    ''' its trace text.
    ''' </summary>
    Private Sub DollToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DollToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEProgChars") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Programmable Character"" Loaded")
        End If
    End Sub
    Private Sub GorfToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEGorf") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Gorf"" Loaded")
        End If
    End Sub
    Private Sub GuessingGameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuessingGameToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEGuessingGame") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Guessing Game"" Loaded")
        End If
    End Sub
    Private Sub JottoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JottoToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEJotto") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Jotto"" Loaded")
        End If
    End Sub
    Private Sub MoreBalloonsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEMoreBalloons") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""More Balloons"" Loaded")
        End If
    End Sub
    Private Sub MultiProgCharsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEMulticolourProgChars") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Multi Colour Programmable Characters"" Loaded")
        End If
    End Sub
    Private Sub MusicToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEMusic") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Music"" Loaded")
        End If
    End Sub
    Private Sub MusicScaleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEMusicScale") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Music Scale"" Loaded")
        End If
    End Sub
    Private Sub PianoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEPiano") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Piano"" Loaded")
        End If
    End Sub
    Private Sub ProgCharsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEProgChars") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Programmable Characters"" Loaded")
        End If
    End Sub
    Private Sub SequenceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLESequence") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sequence"" Loaded")
        End If
    End Sub
    Private Sub ShootToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLEShoot") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Shoot"" Loaded")
        End If
    End Sub
    Private Sub TempConversionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempConversionToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLETempConversion") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Temp Conversion"" Loaded")
        End If
    End Sub
    Private Sub TuneToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If oTestProgs.SelectTestProgram("SAMPLETune") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Tune"" Loaded")
        End If
    End Sub
    ''' <summary>
    ''' The ASM menu items load keys of the form TESTMCn, except the first, which loads
    ''' SAMPLEHelloWorld.
    ''' </summary>
    Private Sub ToolStripMenuItemASM1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemASM1.Click
        If oTestProgs.SelectTestProgram("SAMPLEHelloWorld") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Hello World"" Loaded")
        End If
    End Sub
    Private Sub ToolStripMenuItemASM2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemASM2.Click
        If oTestProgs.SelectTestProgram("TESTMC2") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Free Memory"" Loaded")
        End If
    End Sub
    Private Sub ToolStripMenuItemASM3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemASM3.Click
        If oTestProgs.SelectTestProgram("TESTMC3") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Opcodes"" Loaded")
        End If
    End Sub
    Private Sub ToolStripMenuItemASM4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemASM4.Click
        If oTestProgs.SelectTestProgram("TESTMC4") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sample 4"" Loaded")
        End If
    End Sub
    Private Sub ToolStripMenuItemASM5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemASM5.Click
        If oTestProgs.SelectTestProgram("TESTMC5") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sample 5"" Loaded")
        End If
    End Sub
    Private Sub ToolStripMenuItemASM6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemASM6.Click
        If oTestProgs.SelectTestProgram("TESTMC6") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sample 6"" Loaded")
        End If
    End Sub
    Private Sub ToolStripMenuItemASM7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemASM7.Click
        If oTestProgs.SelectTestProgram("TESTMC7") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sample 7"" Loaded")
        End If
    End Sub
    Private Sub Sample8ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sample8ToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("TESTMC8") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sample 8"" Loaded")
        End If
    End Sub
    Private Sub Sample9ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sample9ToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("TESTMC9") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sample 9"" Loaded")
        End If
    End Sub
    Private Sub DecToHexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecToHexToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEDecToHex") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sample Decimal to Hex"" Loaded")
        End If
    End Sub
    Private Sub HexToDecToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HexToDecToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEHexToDec") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Sample Hex to Decimal"" Loaded")
        End If
    End Sub
    ''' <summary>
    ''' Loads the same key as the Piano handler above; this is the one bound to
    ''' PianoToolStripMenuItem.Click.
    ''' </summary>
    Private Sub PianoToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PianoToolStripMenuItem.Click
        If oTestProgs.SelectTestProgram("SAMPLEPiano") = True Then
            FrmMain.oTrace.Trace("SAMPLE ""Piano"" Loaded")
        End If
    End Sub
    Public Sub ToolStripMenuItemSpriteEd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSpriteEd.Click
    End Sub
    ''' <summary>
    ''' The selection is saved before the dialog opens. When OK is pressed and GenData is True, the
    ''' selection is restored and the clipboard is pasted over it. A cancel restores it with False.
    ''' </summary>
    Public Sub ToolStripMenuItemCharEd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemCharEd.Click
        Dim oDlgCharEdit As dlgCharEdit
        oDlgCharEdit = New dlgCharEdit(txtProgram)

        SaveSelection()

        If oDlgCharEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If oDlgCharEdit.GenData = True Then
                RestoreSelection(True)
                txtProgram.Paste()
            End If
        Else
            RestoreSelection(False)
        End If
    End Sub
    ''' <summary>
    ''' The default frmTools instance is shown modally. Only an OK result restores the selection and
    ''' pastes; a cancel leaves the saved selection unrestored.
    ''' </summary>
    Public Sub ToolStripMenuItemScreenCodeBuilder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemScreenCodeBuilder.Click
        SaveSelection()
        If frmTools.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RestoreSelection(False)
            txtProgram.Paste()
        End If
    End Sub
    ''' <summary>
    ''' The default instance is shown modeless, and BringToFront brings an already open window
    ''' forward on repeated clicks.
    ''' </summary>
    Private Sub ToolStripMenuItemScreenCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemScreenCalc.Click
        dlgScreenCalc.Show()
        dlgScreenCalc.BringToFront()
    End Sub
    Public Sub GenerateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GenerateToolStripMenuItem.Click
        'Generate tool - generate an assembly code library
        SaveSelection()
        ' A new assembler is created for each call and asked to assemble the library named "LIB";
        ' the editor selection is saved before and restored after.
        Dim oAssembler As cAssembler
        oAssembler = New cAssembler()
        oAssembler.AssembleLibrary("LIB")
        RestoreSelection(False)

    End Sub
    ''' <summary>
    ''' Reads the last two numbered lines, ignoring a final empty line, and returns the next number
    ''' and the step through the ByRef arguments. For lines "10 PRINT", "20 GOTO 10" and "", the
    ''' result is a step of 10 and a next number of 30. It returns False for fewer than two lines, a
    ''' non-positive number or a step outside 1 to 100.
    ''' </summary>
    Public Function GetNextLineNumberAndIncrement(ByRef nNextLineNumber As Integer, ByRef nInc As Integer) As Boolean
        'from the last lines of the program, get the next line number and the increment
        'if we can
        Dim nTempLineNumber As Integer
        Dim szProgramLines() As String
        Dim nCount As Integer   'how many lines back
        Dim nNumLines As Integer
        Dim nPrevLineNumber As Integer

        szProgramLines = txtProgram.Lines
        nCount = 1

        nNumLines = txtProgram.Lines.GetUpperBound(0) + 1

        If nNumLines < 2 Then
            'need at least two lines to evaluate increment
            Return False
        End If

        'if we are on the last line, do not include the currently pending new line
        'in the calculations
        If szProgramLines(nNumLines - 1) = "" Then
            ' A final empty line is the new line being typed, so the two lines before it are used
            ' instead.
            nCount += 1
        End If

        If nNumLines - nCount - 1 < 0 Then
            'need at least two numbered lines to evaluate increment
            Return False
        End If

        ' Val reads only the leading digits, so a line with no leading number yields 0 and the
        ' method returns False.
        nTempLineNumber = CInt(Val(szProgramLines(nNumLines - nCount)))
        If nTempLineNumber <= 0 Then
            Return False
        End If
        nPrevLineNumber = CInt(Val(szProgramLines(nNumLines - nCount - 1)))
        If nPrevLineNumber <= 0 Then
            Return False
        End If

        ' nInc is written before the range check, so a False result here can still leave the
        ' caller's variable changed.
        nInc = nTempLineNumber - nPrevLineNumber
        If nInc < 0 Or nInc = 0 Or nInc > 100 Then
            Return False
        End If

        nNextLineNumber = nTempLineNumber + nInc
        Return True

    End Function

    'find the first line without a leading REM that starts with a DATA statement
    Private Function FindFirstData() As Integer
        Dim i As Integer
        Dim nDataPos As Integer
        Dim nREMPos As Integer
        Dim szProgramLines() As String
        Dim nFoundIndex As Integer
        szProgramLines = txtProgram.Lines
        For i = 0 To szProgramLines.GetUpperBound(0)
            nREMPos = InStr(szProgramLines(i), "rem", CompareMethod.Text)
            If (nREMPos = 0) Or (nREMPos > 10) Then
                nFoundIndex = i
                nDataPos = InStr(szProgramLines(i), "data", CompareMethod.Text)
                If (nDataPos > 0) And nDataPos < 7 Then
                    nFoundIndex = i
                    Return nFoundIndex
                End If
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Uses the same rem rule as FindFirstData, but "data" may appear anywhere in the line.
    ''' nStartIndex itself is tested, so passing an index already found returns that same index.
    ''' Returns -1 when nothing from nStartIndex onward matches.
    ''' </summary>
    Private Function FindNextData(ByVal nStartIndex As Integer) As Integer
        Dim i As Integer
        Dim nDataPos As Integer
        Dim nREMPos As Integer
        Dim szProgramLines() As String
        Dim nFoundIndex As Integer

        szProgramLines = txtProgram.Lines

        For i = nStartIndex To szProgramLines.GetUpperBound(0)
            nREMPos = InStr(szProgramLines(i), "rem", CompareMethod.Text)
            If (nREMPos = 0) Or (nREMPos > 10) Then
                nDataPos = InStr(szProgramLines(i), "data", CompareMethod.Text)
                If (nDataPos > 0) Then
                    nFoundIndex = i
                    Return nFoundIndex
                End If
            End If
        Next
        Return -1
    End Function
End Class
