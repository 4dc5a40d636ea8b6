' Turns the editor text into program data in emulated memory, dispatches assembler build menu
' items, shows the caret position and shows hover tooltips. GeneratePrgToMemory takes lines from
' the editor or a file and checks line numbering through CVIC20Prg. It then tokenises each line
' while driving FrmMain's progress bar and writes the binary to memory only when FrmMain's halt
' and error flags stay clear. Assembler tooltips read the cVars list. ScanForVariables rebuilds
' that list on a BackgroundWorker every five seconds, and FindVariableValue reads it; both hold a
' SyncLock on it. Option Compare Text makes the string comparisons in this file case-insensitive,
' including constant-name and variable-name matches.
Option Compare Text

Imports System.Threading
Imports System.IO
Imports System.Drawing.Text
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic

Partial Public Class frmProgram
	Inherits System.Windows.Forms.Form

#Region " Members "

#End Region


#Region " Code Generation "

	''' <summary>
	''' An empty szFileName means the editor's lines are used; otherwise the file is read into
	''' szCode. The status label, progress bar and wait cursor are restored both on the early error
	''' exit and at the normal end.
	''' </summary>
	Public Sub GeneratePrgToMemory(ByVal szFileName As String)

		Dim i As Integer

		Dim oBasic As New CVIC20Prg("")
		Dim bOK As Boolean
		Dim j As Integer
		Dim nTotalLines As Integer
		Dim nCount As Integer

		' When reading a file, the loop also stores the terminating Nothing and counts it in i.
		' For a 3-line file, indexes 0 to 2 hold the lines, index 3 holds Nothing and i ends at 4,
		' so nTotalLines is 3.
		Dim szCode(65535) As String

		' This runs before the editor lines are copied below, so the tokeniser sees the editor as
		' this call leaves it.
		oTools.RemoveTrailingBlankLines()

		' Read source from file
		' ---------------------
		If szFileName = "" Then
			szCode = txtProgram.Lines
		Else
			If File.Exists(szFileName) Then
				' A read error is swallowed, and generation carries on with whatever lines were
				' stored before the failure.
				Try
					Using sr As StreamReader = New StreamReader(szFileName)
						Dim szData As String
						Do
							szData = sr.ReadLine()
							szCode.SetValue(szData, i)
							i += 1
						Loop Until szData Is Nothing
						sr.Close()
					End Using
				Catch ex As Exception
				End Try
			Else
				' Generation still continues here with i at 0, so nTotalLines becomes -1 and no
				' line is tokenised.
				FrmMain.oTrace.TraceError("temp file error")
			End If
		End If

		FrmMain.ToolStripStatusLabel1.Text = "Generating..."
		FrmMain.ToolStripStatusLabel1.Visible = True
		FrmMain.ToolStripProgressBar1.Visible = True

		' Assemble
		' --------
		FrmMain.m_bPrgError = False
		' Both flags are cleared so a previous run's error or stop does not carry over. The loop
		' tests m_bHalt after each line, and the result branch tests m_bPrgError.
		FrmMain.m_bHalt = False

		If My.Settings.cfgClearStatus = True Then
			FrmMain.oTrace.Clear()
		End If
		FrmMain.oTrace.Trace("Generation started")
		Me.Cursor = Cursors.WaitCursor

		' Validate that line numbers are sequential
		nCount = oBasic.CheckLineNumberSequence
		If nCount < 0 Then
			Dim szMsg As String

			szMsg = "Line numbers are not sequential or invalid. Line " & (nCount * -1)
			FrmMain.oTrace.TraceError(szMsg)
			FrmMain.oTrace.Trace("Generation finished with error(s)")
			Me.txtProgram.SelectionLength = 0
			FrmMain.ToolStripStatusLabel1.Visible = False
			FrmMain.ToolStripProgressBar1.Visible = False
			Me.Cursor = Cursors.Arrow
			Exit Sub
		End If

		' Tokenise and generate code
		' --------------------------
		If szFileName = "" Then
			' An empty editor gives a zero-length Lines array, so the upper bound is -1 and the
			' loop body never runs.
			nTotalLines = szCode.GetUpperBound(0)
		Else
			nTotalLines = i - 1
		End If

		FrmMain.ToolStripProgressBar1.Minimum = 0
		' Math.Max keeps the maximum at 0 when nTotalLines is -1 for empty input.
		FrmMain.ToolStripProgressBar1.Maximum = Math.Max(nTotalLines, 0)
		FrmMain.ToolStripProgressBar1.Step = 1
		' Screen codes are loaded once before any line is tokenised.
		oBasic.m_oBasic.LoadScreenCodes()

		bOK = True

		If bOK = True Then
			For j = 0 To nTotalLines
				' Every line but the last is tokenised as is. The last is skipped when blank,
				' which drops the Nothing sentinel from a file read, because Len(Trim(Nothing)) is
				' 0.
				If j <> nTotalLines Then
					oBasic.TokeniseLine(szCode(j), "")
				Else
					If Len(Trim(szCode(j))) <> 0 Then
						oBasic.TokeniseLine(szCode(j), "")
					End If
				End If
				FrmMain.ToolStripProgressBar1.PerformStep()
				' A halt is noticed only after the current line has been tokenised.
				If FrmMain.m_bHalt = True Then
					FrmMain.oTrace.Trace("Generation stopped")
					Exit For
				End If

			Next

			' Output successful
			' -----------------
			If FrmMain.m_bHalt = False Then
				If FrmMain.m_bPrgError = False Then
					FrmMain.oTrace.Trace("Generation finished")
					If FrmMain.m_bHalt = False Then
						If My.Settings.cfgGenBASICOutput = True Then
							' The binary is written only with no halt, no tokenising error and
							' cfgGenBASICOutput on. The memory browser is redrawn only if it is
							' showing and the memory reports Updated.
							oBasic.SaveBinaryToMemory(False, "")
							' Update the memory display if it is visible in memory browser
							' ------------------------------------------------------------
							If FrmMain.m_bDisplayingMemory = True Then
								If FrmMain.m_oMemory.Updated = True Then
									FrmMain.m_frmMemoryChild.DisplayMemory()
								End If
							End If
						End If
					End If
				Else
					FrmMain.oTrace.Trace("Generation finished with error(s)")
				End If
			End If

		Else
			FrmMain.oTrace.Trace("Generation finished with error(s)")
		End If

		Me.txtProgram.SelectionLength = 0

		' The maximum is reset to 0 so the next run starts the bar from an empty range.
		FrmMain.ToolStripProgressBar1.Maximum = 0
		FrmMain.ToolStripStatusLabel1.Visible = False
		FrmMain.ToolStripProgressBar1.Visible = False
		Me.Cursor = Cursors.Arrow

	End Sub

	Private Sub ToMemoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToMemoryToolStripMenuItem.Click

		GeneratePrgToMemory("")


	End Sub

	''' <summary>
	''' Assembly runs between SaveSelection and RestoreSelection(False), so the editor's saved
	''' selection state is put back after the assembler has used the text.
	''' </summary>
	Public Sub ToFileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToFileToolStripMenuItem1.Click

		SaveSelection()

		Dim oAsm As New cAssembler

		' Assemble all code to PRG file
		' -----------------------------
		oAsm.Assemble("PRGFILE", "")
		' Reinstate colours
		RestoreSelection(False)

	End Sub

	Private Sub ToMemoryToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToMemoryToolStripMenuItem1.Click
		SaveSelection()

		Dim oAsm As New cAssembler

		oAsm.Assemble("PRGMEM", "")

		' Reinstate colours
		RestoreSelection(False)

		' Update the memory display if it is visible in memory browser
		' ------------------------------------------------------------
		If FrmMain.m_frmMemoryChild Is Nothing Then
			' No action required	
		Else
			' And evaluates both operands here, but the Nothing check above already guarantees the
			' child form exists before DisplayMemory is called.
			If FrmMain.m_oMemory.Updated = True And FrmMain.m_bDisplayingMemory = True Then
				FrmMain.m_frmMemoryChild.DisplayMemory()
			End If
		End If
	End Sub

	Sub ToolStripMenuItemReformatBASCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		Handles ToolStripMenuItemReformatBASCode.Click
		If dlgTidyCode.ShowDialog = Windows.Forms.DialogResult.OK Then

			Dim oTool As New CVIC20Tools(txtProgram)
			Dim szCode() As String

			szCode = txtProgram.Lines

			' Blank lines are removed first, and Lines is re-read below, so space insertion works
			' on the text after removal.
			If dlgTidyCode.RemoveBlankLines = True Then
				' Remove blank lines
				txtProgram.Text = oTool.TidyCodeRemoveBlankLines(szCode)
			End If

			szCode = txtProgram.Lines

			If dlgTidyCode.InsertSpace = True Then
				' Insert space
				oTool.TidyCodeInsertSpace(szCode)
				' The array is written back after the call, so changes the call made to its
				' elements reach the editor.
				txtProgram.Lines = szCode
			End If

		End If

		' The selection is cleared even when the dialog was cancelled.
		txtProgram.SelectionLength = 0
		txtProgram.Refresh()
	End Sub

	Private Sub ReformatCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		Handles ReformatCodeToolStripMenuItem.Click
		FrmMain.ToolStripButton7_Click(sender, e)
	End Sub

	Private Sub LibraryBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim oDlg As New dlgBrowseLib

		oDlg.IsFileOpen = False
		oDlg.Show()

	End Sub

	Private Sub D64ImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		Handles D64ImageToolStripMenuItem.Click
		FrmMain.D64ImageToolStripMenuItem_Click(sender, e)
	End Sub

	Private Sub P1ToolStripMenuItem_Click(ByVal sender As System.Object, e As EventArgs)
		oTestProgs.SelectTestProgram("TESTPBASIC1")
	End Sub

	Public Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub


	Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Public Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub CompileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

#End Region

	Private Sub txtProgram_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
		Handles txtProgram.KeyUp
		GetCaretInfo(txtProgram)
	End Sub
	''' <summary>
	''' Column is the caret offset from the first character of its line, counted from 1. A caret at
	''' index 15 on a line starting at index 10 shows "Col: 6". Both values are clamped to at least
	''' 1.
	''' </summary>
	Private Sub GetCaretInfo(ByRef txt As TextBoxBase)

		With txt
			Dim nCol As Integer
			Dim nLine As Integer

			nCol = .SelectionStart - .GetFirstCharIndexOfCurrentLine() + 1
			nLine = .GetLineFromCharIndex(.SelectionStart) + 1

			If nLine < 1 Then nLine = 1
			If nCol < 1 Then nCol = 1

			FrmMain.ToolStripStatusColumn.Text = "Col: " & nCol.ToString
			FrmMain.ToolStripStatusLabelLine.Text = "Line: " & nLine.ToString

		End With
	End Sub

	Private Sub txtProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProgram.Click
		GetCaretInfo(txtProgram)
	End Sub

	Public Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		Dim oDlg As New dlgTidyPBASICCode


		If oDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
			Dim oTool As New CVIC20Tools(txtProgram)
			If oDlg.IndentCode = True Then
				Dim szCode() As String
				szCode = txtProgram.Lines
				' The whole text is replaced by the reformatted lines, so the caret is moved to
				' the start afterwards.
				txtProgram.Text = oTool.TidyPBASICCodeAdjustWidth(szCode, oDlg.ColumnWidth, oDlg.CaseOpts)
			End If
		End If
		txtProgram.SelectionStart = 0
		txtProgram.SelectionLength = 0
		txtProgram.Refresh()

	End Sub

	''' <summary>
	''' Finds the letter-only word under the mouse and, if it names a configured constant, shows its
	''' value. cfgCstNames and cfgCstValues are read as parallel lists by index.
	''' </summary>
	Private Sub ProcessBASICMouseMove()

		Dim i As Integer
		Dim nCharIndex As Integer
		Dim xIdx As Integer
		Dim szChar As String
		Dim p As Point
		Dim [cChar] As Char
		Dim szWord As String
		Dim nEndWord As Integer
		Dim xCst As tConstant

		p = txtProgram.PointToClient(Control.MousePosition)
		[cChar] = txtProgram.GetCharFromPosition(p)

		nCharIndex = txtProgram.GetCharIndexFromPosition(p)

		' nCharIndex is 0-based while Mid is 1-based, so the scans below start one character
		' before the one under the pointer.
		If nCharIndex = 0 Then Exit Sub

		xIdx = nCharIndex
		szChar = ""

		Try
			' Scans left over letters. For "PRINT X" with the pointer on "I" (index 2), xIdx steps
			' from 2 down to 0.
			Do While xIdx >= 1
				szChar = Mid(txtProgram.Text, xIdx, 1)
				Select Case szChar
					Case "a" To "z"
						xIdx -= 1
					Case "A" To "Z"
						xIdx -= 1
					Case Else
						Exit Do
				End Select
			Loop

			nEndWord = nCharIndex
			' Scans right over letters. The listed punctuation steps nEndWord back one so the
			' delimiter is excluded, while other characters such as a space stop the scan in place
			' and are left for Trim. In "AB," the comma gives nEndWord 2 and the word "AB".
			Do While nEndWord <= txtProgram.Text.Length
				szChar = Mid(txtProgram.Text, nEndWord, 1)
				Select Case szChar
					Case "a" To "z"
						nEndWord += 1
					Case "A" To "Z"
						nEndWord += 1
					Case Else
						Select Case szChar
							Case vbCr
								' End of line
							Case ","
								' comma
							Case ":"
								' colon
							Case "+"
							Case "-"
							Case "/"
							Case "*"
							Case "="
							Case "("
							Case ")"
							Case Else
								Exit Do
						End Select
						nEndWord -= 1
						Exit Do
				End Select
			Loop

			' In the "PRINT X" example, xIdx 0 and nEndWord 6 take Mid(text, 1, 6), which trims to
			' "PRINT".
			szWord = Trim(Mid(txtProgram.Text, xIdx + 1, nEndWord - xIdx))

			Trace.WriteLine(szWord)

			If szWord.Length < 1 Then
				ToolTip1.SetToolTip(txtProgram, "")
				Exit Sub
			End If

			' The first matching name wins. If no name matches, the tooltip keeps whatever text it
			' had.
			For i = 0 To My.Settings.cfgCstNames.Count - 1
				xCst = New tConstant
				If My.Settings.cfgCstNames.Item(i) = szWord Then
					ToolTip1.SetToolTip(txtProgram, szWord & " = " & My.Settings.cfgCstValues.Item(i))
					Exit For
				End If
			Next

		Catch ex As ArgumentException

		Finally

		End Try

	End Sub

	''' <summary>
	''' Shows a number under the mouse in binary, octal, decimal and hex. The left scan also passes
	''' digits and the $, % and @ prefixes, and the right scan passes letters and digits.
	''' </summary>
	Private Sub ProcessASSYMouseMove()

		Dim nCharIndex As Integer
		Dim xIdx As Integer
		Dim szChar As String
		Dim p As Point
		Dim [cChar] As Char
		Dim szWord As String
		Dim nEndWord As Integer
		Dim szBin As String
		Dim szOct As String
		Dim szDec As String
		Dim szHex As String
		Dim szToolTip As String
		Dim nValue As Integer
		Dim szWordTrimmed As String

		p = txtProgram.PointToClient(Control.MousePosition)
		[cChar] = txtProgram.GetCharFromPosition(p)

		nCharIndex = txtProgram.GetCharIndexFromPosition(p)
		If nCharIndex = 0 Then Exit Sub
		xIdx = nCharIndex
		szChar = ""

		Try
			Do While xIdx >= 1
				szChar = Mid(txtProgram.Text, xIdx, 1)
				Select Case szChar
					Case "a" To "z"
						xIdx -= 1
					Case "A" To "Z"
						xIdx -= 1
					Case "0" To "9"
						xIdx -= 1
					Case "$"
						xIdx -= 1
					Case "%"
						xIdx -= 1
					Case "@"
						xIdx -= 1
					Case Else
						Exit Do
				End Select
			Loop

			nEndWord = nCharIndex
			Do While nEndWord <= txtProgram.Text.Length
				szChar = Mid(txtProgram.Text, nEndWord, 1)
				Select Case szChar
					Case "a" To "z"
						nEndWord += 1
					Case "A" To "Z"
						nEndWord += 1
					Case "0" To "9"
						nEndWord += 1
					Case Else
						Select Case szChar
							Case vbCr
								' End of line
							Case ","
								' comma
							Case ":"
								' colon
							Case "+"
							Case "-"
							Case "/"
							Case "*"
							Case "="
							Case ";"
							Case vbCrLf
							Case vbTab
							Case Else
								Exit Do
						End Select
						nEndWord -= 1
						Exit Do
				End Select
			Loop

			szWord = Trim(Mid(txtProgram.Text, xIdx + 1, nEndWord - xIdx))
			Trace.WriteLine(szWord)
			szWordTrimmed = szWord

			szBin = "---"
			szOct = "---"
			szHex = "---"
			szDec = "---"
			nValue = 0

			' A word is needed for Chars(0) below, and whitespace-only input ends here.
			If Trim(szWord) = "" Then Exit Sub

			szToolTip = ""

			' The prefix chooses the radix: $ is hex, % is binary, @ is octal and a leading digit
			' is decimal. "$FF" gives 255, shown as Bin 11111111, Oct 377, Dec 255 and Hex FF as
			' typed.
			Select Case szWord.Chars(0)
				Case "$"
					szWord = szWord.Replace("$", "")
					nValue = Convert.ToInt32(szWord, 16)
					szBin = "Bin :" & Convert.ToString(nValue, 2)
					szOct = "Oct :" & Convert.ToString(nValue, 8)
					szDec = "Dec :" & Convert.ToString(nValue, 10)
					szHex = "Hex :" & szWord
					szToolTip = "Value"

				Case "%"
					szWord = szWord.Replace("%", "")
					nValue = Convert.ToInt32(szWord, 2)
					szBin = "Bin :" & szWord
					szOct = "Oct :" & Convert.ToString(nValue, 8)
					szDec = "Dec :" & Convert.ToString(nValue, 10)
					szHex = "Hex :" & Convert.ToString(nValue, 16)
					szToolTip = "Value"

				Case "@"
					szWord = szWord.Replace("@", "")
					nValue = Convert.ToInt32(szWord, 8)
					szBin = "Bin :" & Convert.ToString(nValue, 2)
					szOct = "Oct :" & szWord
					szDec = "Dec :" & Convert.ToString(nValue, 10)
					szHex = "Hex :" & Convert.ToString(nValue, 16)
					szToolTip = "Value"

				Case "0" To "9"
					nValue = Convert.ToInt32(szWord, 10)
					szBin = "Bin :" & Convert.ToString(nValue, 2)
					szOct = "Oct :" & Convert.ToString(nValue, 8)
					szDec = "Dec :" & szWord
					szHex = "Hex :" & Convert.ToString(nValue, 16)
					szToolTip = "Value"

				' Any other first character is treated as a variable name and looked up in cVars.
				' Its stored value is parsed with the same prefix rules.
				Case Else '(its a variable)
					Dim szValue As String
					szValue = ""
					If FindVariableValue(szWord, szValue) = True Then
						' Stored values are never empty, because the scanner skips blank values,
						' so Chars(0) has a character.
						Select Case szValue.Chars(0)
							Case "$"
								szValue = szValue.Replace("$", "")
								nValue = Convert.ToInt32(szValue, 16)
								szBin = "Bin :" & Convert.ToString(nValue, 2)
								szOct = "Oct :" & Convert.ToString(nValue, 8)
								szDec = "Dec :" & Convert.ToString(nValue, 10)
								szHex = "Hex :" & szValue
								szToolTip = "Value"
							Case "%"
								szValue = szValue.Replace("%", "")
								nValue = Convert.ToInt32(szValue, 2)
								szBin = "Bin :" & szValue
								szOct = "Oct :" & Convert.ToString(nValue, 8)
								szDec = "Dec :" & Convert.ToString(nValue, 10)
								szHex = "Hex :" & Convert.ToString(nValue, 16)
								szToolTip = "Value"
							Case "@"
								szValue = szValue.Replace("@", "")
								nValue = Convert.ToInt32(szValue, 8)
								szBin = "Bin :" & Convert.ToString(nValue, 2)
								szOct = "Oct :" & szValue
								szDec = "Dec :" & Convert.ToString(nValue, 10)
								szHex = "Hex :" & Convert.ToString(nValue, 16)
								szToolTip = "Value"
							Case "0" To "9"
								nValue = Convert.ToInt32(szValue, 10)
								szBin = "Bin :" & Convert.ToString(nValue, 2)
								szOct = "Oct :" & Convert.ToString(nValue, 8)
								szDec = "Dec :" & szValue
								szHex = "Hex :" & Convert.ToString(nValue, 16)
								szToolTip = "Value"
						End Select
					End If
					' This overwrites the "Value" header, so a found variable's tooltip always
					' starts with its name.
					szToolTip = "Variable : " & szWord
			End Select

			' All four fields still at "---" means nothing was parsed, such as an unknown variable
			' or a value with no recognised prefix, so every tooltip is removed.
			If szBin = "---" And szOct = "---" And szHex = "---" And szDec = "---" Then
				ToolTip1.RemoveAll()
				m_szLastToolTip = ""
				Exit Sub
			End If

			Dim szNewToolTip As String
			szNewToolTip = szToolTip & vbNewLine & szBin & vbNewLine & szOct & vbNewLine & szDec & vbNewLine & szHex
			' SetToolTip is called only when the text changes, not on every mouse-move event over
			' the same word.
			If m_szLastToolTip <> szNewToolTip Then

				ToolTip1.SetToolTip(txtProgram, szNewToolTip)
				m_szLastToolTip = szNewToolTip
			End If

		Catch ex As ArgumentException
		Catch ex As FormatException
		Catch ex As OverflowException
		Finally
		End Try

	End Sub

	Private Sub txtProgram_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
		Handles txtProgram.MouseMove

		' Option Compare Text makes these matches case-insensitive. Other program types get no
		' tooltips. Mono's GetCharFromPosition throws IndexOutOfRangeException for a point past
		' the end of a line; there is no tooltip then.
		Try
			Select Case m_szProgType
				' ====================================
				Case "BASIC"
					ProcessBASICMouseMove()
				' ====================================
				Case "ASSY", "LIB"
					' ProcessASSYMouseMove depends on cVars, which only ScanForVariables fills, so
					' variable tooltips appear after a scan pass has run.
					If My.Settings.cfgShowAssyTooltip Then
						ProcessASSYMouseMove()
					End If
				' ====================================
			End Select
		Catch ex As IndexOutOfRangeException
		End Try

	End Sub

	Private Sub ReleaseBuildToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	''' <summary>
	''' Runs until cancelled and rebuilds cVars from lines shaped name=value on each pass, then
	''' sleeps five seconds. Cancellation is checked only at the top of a pass, so stopping can take
	''' up to about five seconds.
	''' </summary>
	Private Sub ScanForVariables(ByVal workerLink As BackgroundWorker)

		Dim i As Integer
		Dim szReply As String
		Dim j As Integer
		Dim aszLines() As String
		Dim szVar As String
		Dim szVal As String
		Dim xIdx As Integer
		Dim szLine As String
		Dim aszParts() As String

		Try

			szReply = ""
			i = 0
			' Any exception ends the loop through the Catch below, and then no further scans run.
			Do While 1

				Trace.Write("Scanning...")
				If workerLink.CancellationPending Then
					Exit Sub
				End If

				aszLines = txtProgram.Lines()
				szVal = ""
				szVar = ""
				' The list is cleared and refilled under the lock, so FindVariableValue never sees
				' a half-built list.
				SyncLock cVars
				cVars.Clear()
				For j = 0 To aszLines.GetUpperBound(0)
					' Remove spaces and comments from lines
					szLine = Trim(aszLines(j))
					szLine = Replace(szLine, " ", "")
					szLine = StripTabChars(szLine)
					' Spaces are removed and the text after ";" is cut off. "SCREEN = $0400 ;
					' base" becomes "SCREEN=$0400", which gives the variable SCREEN with the value
					' $0400.
					xIdx = InStr(szLine, ";")
					If xIdx Then
						szLine = Trim(VB.Left(szLine, xIdx - 1))
					End If
					If szLine = "" Then
						' Nothing
					Else
						If szLine(0) = " " Then

						Else
							aszParts = szLine.Split("=")
							' Only exactly one "=" is accepted. "A=B=C" splits into three parts
							' and is ignored.
							If aszParts.GetLength(0) = 2 Then
								szVar = Trim(aszParts(0))
								szVal = Trim(aszParts(1))
								If Trim(szVar) = "" Or Trim(szVal) = "" Then
								Else
									' Have found a variable so save it
									cVars.Add(New cAsmVar(szVar, szVal))
								End If
							Else
								' not a variable
							End If
						End If
					End If
				Next
				End SyncLock
				szReply = String.Format("Finished. Found {0} variables", cVars.Count)
				Trace.WriteLine(szReply)
				Thread.Sleep(5000)
			Loop

		Catch ex As Exception
		Finally
		End Try
	End Sub
	''' <summary>
	''' A linear search returns the first match, so with duplicate names the earliest line wins.
	''' Returning inside SyncLock still releases the lock. szValue is left untouched when the result
	''' is False.
	''' </summary>
	Private Function FindVariableValue(ByVal szVariable As String, ByRef szValue As String) As Boolean
		Dim cVar As cAsmVar

		FindVariableValue = False

		SyncLock cVars
		For Each cVar In cVars
			If szVariable = cVar.GetVarname Then
				szValue = cVar.GetValue
				Return True
			End If
		Next
		End SyncLock
		Return False

	End Function

	''' <summary>
	''' Each tab becomes one space, and all other characters are copied in order.
	''' </summary>
	Private Function StripTabChars(ByVal szLine As String) As String
		Dim i As Integer
		Dim szNew As String
		szNew = ""

		For i = 0 To Len(szLine) - 1
			If szLine.Chars(i) = vbTab Then
				szNew += " "
			Else
				szNew += szLine.Chars(i)
			End If
		Next
		Return szNew
	End Function


	Private Sub BackgroundActivity_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) _
		Handles BackgroundLabelScanner.DoWork

		Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
		ScanForVariables(worker)
		' Setting e.Cancel marks the run as cancelled for the worker's completion event when the
		' scan stopped because cancellation was requested.
		If worker.CancellationPending Then
			e.Cancel = True
		End If
	End Sub

	Public Sub ToolStripMenuItem1_Click(Sender As Object, e As EventArgs) Handles ToolStripMenuItemGetAndLoad.Click
		GenerateAssyPrgAndLoad("")
	End Sub
End Class
