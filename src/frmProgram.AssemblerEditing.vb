' Handles the assembler side of the program editor: it reformats assembler lines as Enter is
' typed, prepends a SYS loader stub, and starts the emulator with a chosen memory expansion. On
' Enter, txtProgram_KeyPress calls AnalyseLine, which calls ReformatLine; ReformatLine uses
' StripWhitespaces and ContainsDirective, and UpdateLine then writes the result back over the
' line. ReformatLine and UpdateLine share state through two fields: m_bAddTab says whether the
' next line gets a leading tab, and m_bIgnore stops the rewrite from triggering another reformat.
' The expansion menu items pass fixed names to GenerateAssyPrgAndLoad, which keeps the last
' emulator process in m_ProcessReturnValue. Option Compare Text makes the file's string
' comparisons and Select Case matches case-insensitive.
Option Compare Text

Partial Public Class frmProgram
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' szFileName carries an expansion name, not a file name; "" means use the configured
    ''' cfgExpansion. The current selection is saved first and restored at the end, after the
    ''' emulator has been started or a launch error has been reported.
    ''' </summary>
    Private Sub GenerateAssyPrgAndLoad(ByVal szFileName As String)
        Dim szTempDir As String
        Dim szEmulatorPath As String
        Dim szEmuParams As String
        Dim szAutoPrgFile As String
        Dim assy As cAssembler

        SaveSelection()

        szTempDir = My.Settings.cfgTempDir
        szEmulatorPath = My.Settings.cfgEmuPath
        szEmuParams = My.Settings.cfgEmuParams
        szAutoPrgFile = My.Settings.cfgAutoPrg

        ' Any placeholder text or empty setting stops the launch before anything is assembled or
        ' started. The selection length is cleared and the method returns early.
        If szTempDir = "<Enter Temp Directory Name>" Or szEmulatorPath = "<Enter Emulator and Path>" Or szEmuParams = "" Or szAutoPrgFile = "" Then
            MessageBox.Show("The emulator path settings or .prg temporary directory have not been configured. Check the Config.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtProgram.SelectionLength = 0
            Exit Sub
        End If

        assy = New cAssembler
        ' The launch below goes ahead on whatever this call produced; no result from it is
        ' examined here.
        assy.Assemble("AUTOPRGFILE", "")
        Try
            ' Every "%prg" in the parameter template is replaced, in any letter case, by the path
            ' built from the temp directory and the auto-prg file name.
            szAutoPrgFile = FormTempAutoDirectoryName(szTempDir, szAutoPrgFile)
            szEmuParams = Replace(szEmuParams, "%prg", szAutoPrgFile, , , Microsoft.VisualBasic.CompareMethod.Text)

            ' Each case prepends a "-memory" option to the parameters. For example, "8kExpansion"
            ' gives "-memory 8k " followed by the parameters. With "", cfgExpansion values 0 to 4
            ' map to the same five options in order; any other value leaves the parameters without
            ' a memory option.
            Select Case szFileName
                Case ""
                    Select Case My.Settings.cfgExpansion
                        Case 0
                            szEmuParams = "-memory none " + szEmuParams
                        Case 1
                            szEmuParams = "-memory 3k " + szEmuParams
                        Case 2
                            szEmuParams = "-memory 8k " + szEmuParams
                        Case 3
                            szEmuParams = "-memory 16k " + szEmuParams
                        Case 4
                            szEmuParams = "-memory 24k " + szEmuParams
                    End Select
                Case "Unexpanded"
                    szEmuParams = "-memory none " + szEmuParams
                Case "3kExpansion"
                    szEmuParams = "-memory 3k " + szEmuParams
                Case "8kExpansion"
                    szEmuParams = "-memory 8k " + szEmuParams
                Case "16kExpansion"
                    szEmuParams = "-memory 16k " + szEmuParams
                Case "24kExpansion"
                    szEmuParams = "-memory 24k " + szEmuParams
            End Select

            ' Check to see if there is already an instance of the emulator and kill the process if necessary
            If m_ProcessReturnValue Is Nothing Then
                m_ProcessReturnValue = Process.Start(szEmulatorPath, szEmuParams)
            Else
                ' With cfgKillEmu off, or when the old process has already exited, nothing is
                ' killed. With cfgKillEmu off, a running emulator stays open beside the new one,
                ' and the field then tracks only the newest process.
                If My.Settings.cfgKillEmu AndAlso Not m_ProcessReturnValue.HasExited Then m_ProcessReturnValue.Kill()
                m_ProcessReturnValue = Process.Start(szEmulatorPath, szEmuParams)
            End If
        Catch win32Excptn As System.ComponentModel.Win32Exception
            ' Native error 2 is the Windows file-not-found code, raised here when the emulator
            ' executable path does not exist. Other exception types are not caught here.
            Select Case win32Excptn.NativeErrorCode
                Case 2
                    MessageBox.Show("Check the Emulator File Path!.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("Unknown exception. " & win32Excptn.Message, My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        End Try
        RestoreSelection(False)
    End Sub

    ''' <summary>
    ''' Uses the first start address that GetStartAddress finds in the program text. If none is
    ''' found, the user is asked for one, and then a SYS stub is prepended for that address.
    ''' </summary>
    Public Sub GenerateSYSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateSYSToolStripMenuItem.Click
        Dim nLoop As Integer
        Dim nLoadAddress As Integer
        Dim dlg As dlgGetStartAddress


        Dim assy As New cAssembler
        Dim szLines As String() = txtProgram.Lines
        ' -4 serves as the "not found" value. Any other value returned for a line is taken as the
        ' load address.
        nLoadAddress = -4
        ' An empty text box gives no lines, so the loop is skipped, the value stays -4 and the
        ' dialog is shown.
        For nLoop = 0 To szLines.GetUpperBound(0)
            nLoadAddress = assy.GetStartAddress(szLines(nLoop))
            If nLoadAddress <> -4 Then
                Exit For
            End If
        Next
        If nLoadAddress = -4 Then
            dlg = New dlgGetStartAddress
            ' Any result other than OK abandons the command, so the program text is left
            ' untouched.
            If dlg.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            Else
                FormSYSCall(dlg.m_nLoadAddress)
            End If
        Else
            FormSYSCall(nLoadAddress)
        End If

    End Sub

    ''' <summary>
    ''' Builds a comment line, an origin directive and one BYTE directive that together form a stub
    ''' for "10 SYS (address)", then inserts that block above the whole program.
    ''' </summary>
    Private Function FormSYSCall(ByVal nAddress As Integer) As String
        Dim szSYSLine As String
        Dim szSYSNum As String
        Dim nLoop As Integer
        Dim szCurrentProg As String
        Dim nAddressLength As Byte

        szSYSLine = ""
        szSYSNum = nAddress.ToString

        ' For address 4109 this gives "; 10 SYS (4109)", which is only a comment for the reader.
        szSYSLine = "; 10 SYS (" + nAddress.ToString + ")" + vbCrLf

        ' The origin depends only on cfgExpansion: 0 gives $1000, 1 gives $0400, and 2 to 4 give
        ' $1200. Any other value emits no origin line.
        Select Case My.Settings.cfgExpansion
            Case 0
                szSYSLine += "*=$1000" + vbCrLf + vbCrLf
            Case 1
                szSYSLine += "*=$0400" + vbCrLf + vbCrLf
            Case 2
                szSYSLine += "*=$1200" + vbCrLf + vbCrLf
            Case 3
                szSYSLine += "*=$1200" + vbCrLf + vbCrLf
            Case 4
                szSYSLine += "*=$1200" + vbCrLf + vbCrLf
        End Select

        szSYSLine = szSYSLine + vbTab + "BYTE" + vbTab + "$00" + ", $"
        ' The second byte is 10 plus the number of decimal digits in the address. For 4109 that is
        ' 10 + 4 = 14, written as "0E". The value stays well inside a Byte, since an Integer has
        ' at most 11 characters.
        nAddressLength = 10 + szSYSNum.Length
        szSYSLine = szSYSLine + nAddressLength.ToString("X2")
        szSYSLine = szSYSLine + ", $08, $0A, $00, $9E, $20, $28, "
        ' Each digit of the address is emitted as its character code in hex. For example, "4109"
        ' gives $34, $31, $30, $39.
        For nLoop = 1 To szSYSNum.Length
            szSYSLine = szSYSLine + " $" + Asc(Mid$(szSYSNum, nLoop, 1)).ToString("X2") + ","
        Next
        szSYSLine = szSYSLine + " $29, $00, $00, $00" + vbCrLf

        ' Setting Text replaces the whole content, with the stub and a blank line placed before
        ' the old program.
        szCurrentProg = txtProgram.Text
        txtProgram.Text = szSYSLine + vbCrLf + szCurrentProg

        ' The returned value is always empty; the real output is the change to txtProgram.
        Return ""
    End Function

    ''' <summary>
    ''' The Caps Lock indicator is refreshed on every key. Auto-indent applies only to ASSY and LIB
    ''' programs, and BAS programs get no special handling.
    ''' </summary>
    Private Sub txtProgram_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProgram.KeyPress
        Dim nCol As Integer
        Dim nRow As Integer
        Dim szPrevLine As String
        Dim nReturnCode As Integer

        FrmMain.ToolStripStatusLabelCaps.Enabled = System.Windows.Forms.Control.IsKeyLocked(Keys.CapsLock)
        Try
            Select Case m_szProgType
                Case "ASSY", "LIB"
                    ' m_bIgnore is true while UpdateLine is rewriting a line, so keys raised
                    ' during that rewrite are not analysed.
                    If m_bIgnore Or Not My.Settings.cfgAutoIndent Then Exit Sub
                    Select Case e.KeyChar
                        ' KeyPress fires before the newline is inserted. The caret is therefore
                        ' still on the line being finished, and nRow and nCol are its 1-based line
                        ' number and caret column.
                        Case Chr(13)
                            nRow = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart) + 1
                            nCol = txtProgram.SelectionStart - txtProgram.GetFirstCharIndexOfCurrentLine + 1
                            If nRow <= 0 Then
                                Exit Sub
                            End If
                            ' Lines(nRow - 1) is the line the caret is on, that is, the line that
                            ' Enter completes.
                            szPrevLine = txtProgram.Lines(nRow - 1)
                            Trace.WriteLine("Line: " + nRow.ToString + " Previous line : " + szPrevLine)
                            If szPrevLine = "" Then Exit Sub
                            nReturnCode = AnalyseLine(nRow - 1, nCol, szPrevLine)
                            ' A negative code lets the normal Enter through. Zero means UpdateLine
                            ' has already inserted the line break, so the key is swallowed to
                            ' avoid a second newline. Any exception is discarded, and the key then
                            ' takes its default handling.
                            If nReturnCode < 0 Then
                                e.Handled = False
                            Else
                                e.Handled = True
                            End If
                        Case Else
                    End Select
                Case "BAS"
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reformats only when the caret sits exactly at the end of the line. For "loop lda #1" (length
    ''' 11) with the caret at the end, nCol is 12, and 12 - 1 = 11 passes the check. The nRow
    ''' parameter is not used.
    ''' </summary>
    Private Function AnalyseLine(ByVal nRow As Integer, ByVal nCol As Integer, ByVal szLine As String) As Integer
        Dim szNewLine As String
        'cheap method for now...

        If nCol - 1 <> szLine.Length Then Return -1

        ' "##NOCHANGE##" is a sentinel from ReformatLine. It maps to -1 so that the caller lets
        ' Enter behave normally.
        szNewLine = ReformatLine(szLine)
        If szNewLine <> "##NOCHANGE##" Then
            UpdateLine(szLine.Length, szNewLine)
        Else
            Return -1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Returns the tab-aligned form of one assembler line, or "##NOCHANGE##" when the line is left
    ''' as typed. It also sets m_bAddTab, which UpdateLine reads when inserting the following
    ''' newline.
    ''' </summary>
    Private Function ReformatLine(ByVal szline As String) As String
        Dim nPos As Integer
        Dim szNewLine As String
        Dim szComment As String
        Dim szDelims() As String
        Dim szDirective As String
        Dim szCleanLine As String


        szNewLine = ""
        szComment = ""
        szCleanLine = szline
        szDirective = ""
        ' m_bAddTab defaults to True, so the next line is pre-indented. Only an assignment line
        ' clears it.
        m_bAddTab = True
        Try
            ' Comment-only lines and any line containing "*=" (an origin setting) are never
            ' reformatted.
            If szline.StartsWith(";") Then
                Return "##NOCHANGE##"
            End If
            If InStr(szline, "*=", Microsoft.VisualBasic.CompareMethod.Text) > 0 Then
                Return "##NOCHANGE##"
            End If

            ' Lines containing "=" are laid out as "name<TAB>= value". For example, "COLOR = $900F
            ' ; border" becomes "COLOR", tab, "= $900F", tab, "; border". Only the first two parts
            ' of the split are used.
            If InStr(szline, "=", Microsoft.VisualBasic.CompareMethod.Text) > 0 Then

                ' The comment runs from the first ";" to the end of the line. Replace then removes
                ' every occurrence of that text from the line.
                nPos = InStr(szline, ";", Microsoft.VisualBasic.CompareMethod.Text)
                If nPos > 0 Then
                    szComment = Mid$(szline, nPos)
                    szline = Replace(szline, szComment, "", , , Microsoft.VisualBasic.CompareMethod.Text)
                End If
                szNewLine = StripWhitespaces(szline)
                ' All spaces and tabs are removed, so the name and value are rejoined around the
                ' "=" without inner spacing.
                szNewLine = szNewLine.Replace(" ", "")
                szNewLine = szNewLine.Replace(vbTab, "")
                szDelims = szNewLine.Split("=")
                ' If the only "=" was inside the comment, removing the comment leaves a single
                ' part. The original line, comment included, is then returned as it was.
                If szDelims.GetUpperBound(0) < 1 Then Return szCleanLine
                If szComment = "" Then
                    szNewLine = Trim(szDelims(0)) + vbTab + "= " + Trim(szDelims(1))
                Else
                    szNewLine = Trim(szDelims(0)) + vbTab + "= " + Trim(szDelims(1)) + vbTab + Trim(szComment)
                End If
                m_bAddTab = False
                Return szNewLine
            End If
            'Alpha characters first
            If (szline(0) >= "a" And szline(0) <= "z") Or (szline(0) >= "A" And szline(0) <= "Z") Then
                nPos = InStr(szline, ";", Microsoft.VisualBasic.CompareMethod.Text)
                If nPos > 0 Then
                    szComment = Mid$(szline, nPos)
                    szline = Replace(szline, szComment, "", , , Microsoft.VisualBasic.CompareMethod.Text)
                End If
                szNewLine = StripWhitespaces(szline)
                ' After StripWhitespaces, single spaces separate the tokens, so the upper bound of
                ' the split is the token count minus one.
                szDelims = szNewLine.Split(" ")
                Select Case szDelims.GetUpperBound(0)
                    Case 0
                        ' ContainsDirective returns "##NODIRECTIVES##" when it finds nothing. Any
                        ' other result becomes the whole new line, and a comment not yet used is
                        ' appended after it further down.
                        szDirective = ContainsDirective(szNewLine)
                        If szDirective = "##NODIRECTIVES##" Then
                            'label only
                            Trace.WriteLine("one part")
                            If szComment = "" Then
                                szNewLine = Trim(szDelims(0))
                            Else
                                ' A label alone keeps its comment three tabs away. Clearing
                                ' szComment stops it from being appended a second time below.
                                szNewLine = Trim(szDelims(0)) + vbTab + vbTab + vbTab + Trim(szComment)
                                szComment = ""
                            End If

                        Else
                            szNewLine = szDirective
                        End If
                    Case 1
                        szDirective = ContainsDirective(szNewLine)
                        If szDirective = "##NODIRECTIVES##" Then
                            'label and command
                            Trace.WriteLine("two parts")
                            If szComment = "" Then
                                szNewLine = Trim(szDelims(0)) + vbTab + Trim(szDelims(1))
                            Else
                                szNewLine = Trim(szDelims(0)) + vbTab + Trim(szDelims(1)) + vbTab + vbTab + Trim(szComment)
                                szComment = ""
                            End If
                        Else
                            szNewLine = szDirective
                        End If
                    Case 2
                        Trace.WriteLine("three parts")
                        szDirective = ContainsDirective(szNewLine)
                        If szDirective = "##NODIRECTIVES##" Then
                            If szComment = "" Then
                                ' Three tokens, for example "loop lda #1", become "loop", tab,
                                ' "lda", tab, "#1".
                                szNewLine = Trim(szDelims(0)) + vbTab + Trim(szDelims(1)) + vbTab + Trim(szDelims(2))
                            Else
                                szNewLine = Trim(szDelims(0)) + vbTab + Trim(szDelims(1)) + vbTab + Trim(szDelims(2)) + vbTab + Trim(szComment)
                                szComment = ""
                            End If
                        Else
                            szNewLine = szDirective
                        End If

                    ' With more than three tokens and no directive, the line is left as typed, and
                    ' the comment is not used.
                    Case Else
                        Trace.WriteLine("too many parts")
                        szDirective = ContainsDirective(szNewLine)
                        If szDirective = "##NODIRECTIVES##" Then
                            'labels and command with multiple paramaters
                            Return "##NOCHANGE##"
                        Else
                            Return szDirective
                        End If
                End Select
                If szComment <> "" Then
                    szNewLine = szNewLine + vbTab + Trim(szComment)
                End If

                Return szNewLine
            End If
            ' An indented line is treated as a command with no label and is rebuilt with a single
            ' leading tab. For example, "   lda   #$00 ;init" becomes tab, "lda", tab, "#$00",
            ' tab, ";init".
            If szline.StartsWith(" ") Or szline.StartsWith(vbTab) Then
                nPos = InStr(szline, ";", Microsoft.VisualBasic.CompareMethod.Text)
                If nPos > 0 Then
                    szComment = Mid$(szline, nPos)
                    szline = Replace(szline, szComment, "", , , Microsoft.VisualBasic.CompareMethod.Text)
                End If
                szNewLine = StripWhitespaces(szline)
                szDelims = szNewLine.Split(" ")
                Select Case szDelims.GetUpperBound(0)
                    Case 0
                        szDirective = ContainsDirective(szNewLine)
                        If szDirective = "##NODIRECTIVES##" Then
                            'directly indented command
                            Trace.WriteLine("one part")
                            If szComment = "" Then
                                szNewLine = vbTab + Trim(szDelims(0))
                            Else
                                szNewLine = vbTab + Trim(szDelims(0)) + vbTab + vbTab + Trim(szComment)
                                szComment = ""
                            End If

                        Else
                            szNewLine = szDirective
                        End If
                    Case 1
                        szDirective = ContainsDirective(szNewLine)
                        If szDirective = "##NODIRECTIVES##" Then
                            'command and paramater
                            Trace.WriteLine("two parts")
                            If szComment = "" Then
                                szNewLine = vbTab + Trim(szDelims(0)) + vbTab + Trim(szDelims(1))
                            Else
                                szNewLine = vbTab + Trim(szDelims(0)) + vbTab + Trim(szDelims(1)) + vbTab + Trim(szComment)
                                szComment = ""
                            End If
                        Else
                            szNewLine = szDirective
                        End If
                    Case 2
                        szDirective = ContainsDirective(szNewLine)
                        If szDirective = "##NODIRECTIVES##" Then
                            'command and paramater
                            Trace.WriteLine("three parts")
                            If szComment = "" Then
                                szNewLine = vbTab + Trim(szDelims(0)) + vbTab + Trim(szDelims(1)) + vbTab + Trim(szDelims(2))
                            Else
                                szNewLine = vbTab + Trim(szDelims(0)) + vbTab + Trim(szDelims(1)) + vbTab + Trim(szDelims(2)) + vbTab + Trim(szComment)
                                szComment = ""
                            End If
                        Else
                            szNewLine = szDirective
                        End If
                    Case Else
                        Trace.WriteLine("too many parts")
                        szDirective = ContainsDirective(szNewLine)
                        If szDirective = "##NODIRECTIVES##" Then
                            'can't handle
                            Return "##NOCHANGE##"
                        Else
                            Return szDirective
                        End If

                End Select
                If szComment <> "" Then
                    szNewLine = szNewLine + vbTab + Trim(szComment)
                End If

                Return szNewLine
            End If
            ' Lines starting with any other character, such as a digit or punctuation, are not
            ' reformatted.
            Return "##NOCHANGE##"
        Catch ex As Exception
            ' On any exception, szline is returned as it stands at that point, which may already
            ' have had its comment removed.
            Return szline
        End Try
    End Function

    ''' <summary>
    ''' Follows the same rules as ReformatLine, with some differences. It never consults
    ''' ContainsDirective. When an "=" line splits into fewer than two parts, it returns the
    ''' original line plus a CRLF. Lines with more than three tokens come back whitespace-collapsed
    ''' rather than unchanged. An indented single command puts three tabs before its comment.
    ''' </summary>
    Private Function ReformatLinebak(ByVal szline As String) As String
        Dim nPos As Integer
        Dim szNewLine As String
        Dim szComment As String
        Dim szDelims() As String
        Dim szCleanLine As String


        szNewLine = ""
        szComment = ""
        szCleanLine = szline
        m_bAddTab = True
        Try
            If szline.StartsWith(";") Then
                Return "##NOCHANGE##"
            End If
            If InStr(szline, "*=", Microsoft.VisualBasic.CompareMethod.Text) > 0 Then
                Return "##NOCHANGE##"
            End If

            If InStr(szline, "=", Microsoft.VisualBasic.CompareMethod.Text) > 0 Then

                nPos = InStr(szline, ";", Microsoft.VisualBasic.CompareMethod.Text)
                If nPos > 0 Then
                    szComment = Mid$(szline, nPos)
                    szline = Replace(szline, szComment, "", , , Microsoft.VisualBasic.CompareMethod.Text)
                End If
                szNewLine = StripWhitespaces(szline)
                szNewLine = szNewLine.Replace(" ", "")
                szNewLine = szNewLine.Replace(vbTab, "")
                szDelims = szNewLine.Split("=")
                If szDelims.GetUpperBound(0) < 1 Then Return szCleanLine + vbCrLf
                If szComment = "" Then
                    szNewLine = Trim(szDelims(0)) + vbTab + "= " + Trim(szDelims(1))
                Else
                    szNewLine = Trim(szDelims(0)) + vbTab + "= " + Trim(szDelims(1)) + vbTab + Trim(szComment)
                End If
                m_bAddTab = False
                Return szNewLine
            End If
            'Alpha characters first
            If (szline(0) >= "a" And szline(0) <= "z") Or (szline(0) >= "A" And szline(0) <= "Z") Then
                nPos = InStr(szline, ";", Microsoft.VisualBasic.CompareMethod.Text)
                If nPos > 0 Then
                    szComment = Mid$(szline, nPos)
                    szline = Replace(szline, szComment, "", , , Microsoft.VisualBasic.CompareMethod.Text)
                End If
                szNewLine = StripWhitespaces(szline)
                szDelims = szNewLine.Split(" ")
                Select Case szDelims.GetUpperBound(0)
                    Case 0
                        'label only
                        Trace.WriteLine("one part")
                        If szComment = "" Then
                            szNewLine = Trim(szDelims(0))
                        Else
                            szNewLine = Trim(szDelims(0)) + vbTab + vbTab + vbTab + Trim(szComment)
                            szComment = ""
                        End If
                    Case 1
                        'label and command
                        Trace.WriteLine("two parts")
                        szNewLine = Trim(szDelims(0)) + vbTab + Trim(szDelims(1))
                    Case 2
                        Trace.WriteLine("three parts")
                        szNewLine = Trim(szDelims(0)) + vbTab + Trim(szDelims(1)) + vbTab + Trim(szDelims(2))
                    Case Else
                        Trace.WriteLine("too many parts")
                        'labels and command with multiple paramaters
                End Select
                If szComment <> "" Then
                    szNewLine = szNewLine + vbTab + Trim(szComment)
                End If

                Return szNewLine
            End If
            If szline.StartsWith(" ") Or szline.StartsWith(vbTab) Then
                nPos = InStr(szline, ";", Microsoft.VisualBasic.CompareMethod.Text)
                If nPos > 0 Then
                    szComment = Mid$(szline, nPos)
                    szline = Replace(szline, szComment, "", , , Microsoft.VisualBasic.CompareMethod.Text)
                End If
                szNewLine = StripWhitespaces(szline)
                szDelims = szNewLine.Split(" ")
                Select Case szDelims.GetUpperBound(0)
                    Case 0
                        'directly indented command
                        Trace.WriteLine("one part")
                        If szComment = "" Then
                            szNewLine = vbTab + Trim(szDelims(0))
                        Else
                            szNewLine = vbTab + Trim(szDelims(0)) + vbTab + vbTab + vbTab + Trim(szComment)
                            szComment = ""
                        End If
                    Case 1
                        'command and paramater
                        Trace.WriteLine("two parts")
                        szNewLine = vbTab + Trim(szDelims(0)) + vbTab + Trim(szDelims(1))
                    Case 2
                        'command and paramater
                        Trace.WriteLine("three parts")
                        szNewLine = vbTab + Trim(szDelims(0)) + vbTab + Trim(szDelims(1)) + vbTab + Trim(szDelims(2))
                    Case Else
                        'can't handle
                        Trace.WriteLine("too many parts")


                End Select
                If szComment <> "" Then
                    szNewLine = szNewLine + vbTab + Trim(szComment)
                End If

                Return szNewLine
            End If

            Return "##NOCHANGE##"
        Catch ex As Exception
            Return szline
        End Try
    End Function

    ''' <summary>
    ''' Collapses each run of whitespace, tabs included, to one space, and drops leading and
    ''' trailing whitespace. For example, "  lda \t #1  " becomes "lda #1". A space is written only
    ''' before a non-whitespace character that follows whitespace, and only once output already
    ''' exists.
    ''' </summary>
    Public Function StripWhitespaces(ByVal szLine As String) As String
        Dim i As Integer
        Dim szLineToClean As String
        Dim szCleanLine As Text.StringBuilder
        Dim lastCharIsWhitespace As Boolean
        Dim thisCharIsWhitespace As Boolean

        szLineToClean = szLine
        szCleanLine = New Text.StringBuilder(szLineToClean.Length)
        For i = 0 To szLineToClean.Length - 1
            lastCharIsWhitespace = thisCharIsWhitespace
            thisCharIsWhitespace = Char.IsWhiteSpace(szLineToClean(i))
            If Not thisCharIsWhitespace Then
                If lastCharIsWhitespace AndAlso szCleanLine.Length > 0 Then
                    szCleanLine.Append(Microsoft.VisualBasic.Space(1))
                End If
                szCleanLine.Append(szLineToClean(i))
            End If
        Next i

        Return szCleanLine.ToString
    End Function

    ''' <summary>
    ''' Because the replacement text ends with the newline and the optional tab, the caret is left
    ''' at the start of the next line, already indented.
    ''' </summary>
    Private Sub UpdateLine(ByVal nOldLineLen As Integer, ByVal szNewLine As String)
        ' m_bIgnore is set while the line is retyped, so nothing raised meanwhile is reformatted
        ' again.
        m_bIgnore = True
        ' The old line is selected and replaced. This only works because AnalyseLine calls here
        ' only when the caret sits at the end of that line.
        txtProgram.Select(txtProgram.SelectionStart - nOldLineLen, nOldLineLen)
        ' The new line, the carriage return, and the tab that pre-indents the next instruction.
        txtProgram.SelectedText = szNewLine & vbCrLf & If(m_bAddTab, vbTab, "")
        txtProgram.Focus()
        m_bIgnore = False
    End Sub


    Private Sub txtProgram_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProgram.KeyDown
    End Sub

    ''' <summary>
    ''' These names must match the Case labels in GenerateAssyPrgAndLoad, apart from letter case;
    ''' any other name would start the emulator without a memory option.
    ''' </summary>
    Private Sub UnexpandedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnexpandedToolStripMenuItem.Click
        GenerateAssyPrgAndLoad("Unexpanded")
    End Sub

    Private Sub KExpansionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KExpansionToolStripMenuItem.Click
        GenerateAssyPrgAndLoad("3kExpansion")
    End Sub

    Private Sub KOrGreaterExpansionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KOrGreaterExpansionToolStripMenuItem.Click
        GenerateAssyPrgAndLoad("8kExpansion")
    End Sub

    Private Sub KExpansionToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KExpansionToolStripMenuItem2.Click
        GenerateAssyPrgAndLoad("16kExpansion")
    End Sub

    Private Sub KExpansionToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KExpansionToolStripMenuItem3.Click
        GenerateAssyPrgAndLoad("24kExpansion")
    End Sub

    ''' <summary>
    ''' This group sends the same five expansion names to GeneratePrgAndLaunch, with an empty first
    ''' argument.
    ''' </summary>
    Private Sub UnexpandedToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnexpandedToolStripMenuItem1.Click
        GeneratePrgAndLaunch("", "Unexpanded")
    End Sub

    Private Sub KExpansionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KExpansionToolStripMenuItem1.Click
        GeneratePrgAndLaunch("", "3kExpansion")
    End Sub

    Private Sub KOrGreaterExpansionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KOrGreaterExpansionToolStripMenuItem1.Click
        GeneratePrgAndLaunch("", "8kExpansion")
    End Sub

    Private Sub ContextMenuStripProgram_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripProgram.Opening
        ' The context menu's selection item is relabelled each time the menu opens, so it always
        ' shows the current selection length.
        SelectionToolStripMenuItem.Text = "Selected " + txtProgram.SelectionLength.ToString + " chars"
    End Sub

    Private Sub KExpansionToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KExpansionToolStripMenuItem4.Click
        GeneratePrgAndLaunch("", "16kExpansion")
    End Sub

    Private Sub KExpansionToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KExpansionToolStripMenuItem5.Click
        GeneratePrgAndLaunch("", "24kExpansion")
    End Sub
End Class
