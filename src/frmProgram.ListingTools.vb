Option Compare Text
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class frmProgram
    Inherits System.Windows.Forms.Form

#Region "Private Variable Declarations"
#End Region

#Region "Data Statement Handling"

    ''' <summary>
    ''' Parses the DATA line at the given 0-based index of txtProgram.Lines into a CByteData holding
    ''' the byte values and a validity flag.
    ''' </summary>
    Private Function GetByteData(ByVal nLine As Integer) As CByteData
        'This gets a line number with DATA in it from the listing
        '(PRG or TXT) and returns a CByteData class.

        Dim szNum As String
        Dim szLine As String
        Dim nDataIndex As Integer
        Dim bValid As Boolean
        Dim bFlag As Boolean
        Dim tBytes As New CByteData
        Dim i As Integer
        Dim szLines() As String

        i = 0
        tBytes.nCount = 0

        szLines = txtProgram.Lines
        szLine = szLines(nLine)
        'Find DATA in the line and get a pointer
        nDataIndex = InStr(szLine, "data", CompareMethod.Text) + 2
        ' The character after DATA sets where numbers begin. One space is skipped when present, so
        ' "10 DATA 1,2" starts at index 8, the digit 1.
        If szLine.Chars(nDataIndex + 1) = " " Then
            nDataIndex = nDataIndex + 2
        Else
            nDataIndex = nDataIndex + 1
        End If
        bValid = True
        szNum = ""
        bFlag = True
        While bFlag = True
            ' Numbers are digit strings split by commas. Spaces are ignored, a colon ends the DATA
            ' part of the line, and any other character makes the whole line invalid.
            Select Case szLine.Chars(nDataIndex)
                Case ","c
                    Dim nBVal As Object = Val(szNum)
                    ' Each value must fit in one byte, 0 to 255, so 256 rejects the line. Since
                    ' only digits are accepted, a negative value cannot reach this test.
                    If nBVal < 0 Or nBVal > 255 Then
                        bValid = False
                        Exit While
                    End If
                    tBytes.byData(i) = nBVal
                    i = i + 1
                    tBytes.nCount = i
                    szNum = ""
                Case " "c
                    'Skip spaces.
                Case ":"c
                    Dim nBVal As Object = Val(szNum)
                    If nBVal < 0 Or nBVal > 255 Then
                        bValid = False
                        Exit While
                    End If
                    tBytes.byData(i) = nBVal
                    i = i + 1
                    tBytes.nCount = i
                    bFlag = False
                Case Else
                    If IsNumeric(szLine.Chars(nDataIndex)) = False Then
                        bValid = False
                        Exit While
                    Else
                        szNum = szNum + CStr(szLine.Chars(nDataIndex))
                    End If
            End Select
            'Counter
            nDataIndex = nDataIndex + 1
            ' The last number on a line has no comma after it, so reaching the end of the text
            ' stores it here.
            If nDataIndex >= Len(szLine) Then
                Dim nBVal As Object = Val(szNum)
                If nBVal < 0 Or nBVal > 255 Then
                    bValid = False
                    Exit While
                End If
                tBytes.byData(i) = nBVal
                i = i + 1
                tBytes.nCount = i
                Exit While
            End If
        End While
        ' On an invalid line nCount still holds the bytes read before the failure, so callers
        ' check bValid first.
        tBytes.bValid = bValid
        Return tBytes
    End Function

    ''' <summary>
    ''' Copies bytes from consecutive DATA lines into m_byByteBuffer. nBytes = -1 takes everything
    ''' up to 100000 bytes. nLineNumber = -1 starts at the first DATA line, otherwise at the line
    ''' whose text begins with that BASIC line number. Returns False on an error or when the user
    ''' cancels.
    ''' </summary>
    Private Function GetByteDataFromListing(ByVal szFilename As String, ByVal nBytes As Integer, nLineNumber As Integer) As Boolean
        'Pass in the code to get data from.

        Dim szMSG As String
        Dim i As Integer
        Dim j As Integer
        Dim nByteCount As Integer
        Dim nMaxBytes As Integer
        Dim tByteData As CByteData
        Dim szValidDataNum As String
        Dim szTempString As String
        Dim nDataSTMT As Integer
        Dim szLines() As String

        nByteCount = 0

        szLines = txtProgram.Lines

        'Get where to start.
        Dim bFound As Boolean = False
        If nLineNumber = -1 Then
            'No line number given, so start at the first DATA
            nDataSTMT = FindFirstData()
        Else
            'If a line number is given, only start at DATA on that line, otherwise 'error
            For i = 0 To szLines.GetUpperBound(0)
                ' Only the first line that starts with the number is considered. If DATA is not
                ' near its start, the search ends with an error instead of looking further.
                If InStr(szLines(i), CStr(nLineNumber), CompareMethod.Text) = 1 Then
                    ' "data" must start within three characters after the line number, leaving
                    ' room for a space. "10 DATA" has it at position 4, "1000 DATA" at 6.
                    If InStr(szLines(i), "data", CompareMethod.Text) > 0 And InStr(szLines(i), "data", CompareMethod.Text) < Len(CStr(nLineNumber)) + 4 Then
                        bFound = True
                        nDataSTMT = i
                        Exit For
                    Else
                        MessageBox.Show("Not a valid start line, or invalid data.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End If
            Next
            If bFound = False Then
                MessageBox.Show("Not a valid start line, or invalid data.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If

        If nDataSTMT = -1 Then
            MessageBox.Show("No DATA statements found.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else

            If nBytes = -1 Then
                'If didn't ask for a number of bytes then basically grab all of the
                'data. Might want to put a limit on this at some point to keep from
                'filling memory.
                nMaxBytes = 100000
            Else
                'Store the max bytes to grab
                nMaxBytes = nBytes
            End If
            'Loop thru and get the data.
            m_nByteBufferLen = 0
            ' m_nByteBufferLen is zeroed before collecting and set only after the loop, so an
            ' invalid DATA line leaves it at 0 even though part of the buffer was already filled.
            While nDataSTMT <> -1
                tByteData = GetByteData(nDataSTMT)
                If tByteData.bValid Then
                    'Calc the number of bytes that can be used from this line
                    For j = 0 To (tByteData.nCount - 1)
                        m_byByteBuffer(nByteCount) = tByteData.byData(j)
                        nByteCount = nByteCount + 1
                        'When we get the requested number of bytes we'll bail.
                        If nByteCount = nMaxBytes Then
                            ' Exit While leaves both the For and the outer While, so no further
                            ' DATA lines are read once the limit is reached.
                            Exit While
                        End If
                    Next
                Else
                    szValidDataNum = ""
                    szTempString = szLines(nDataSTMT)
                    i = 0
                    ' The leading digits are the BASIC line number, used only in the error
                    ' message.
                    While IsNumeric(szTempString.Chars(i))
                        szValidDataNum = szValidDataNum + szTempString.Chars(i)
                        i = i + 1
                    End While
                    'Build the error message.
                    szMSG = "Not valid data on line " + szValidDataNum
                    MessageBox.Show(szMSG, My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                'Get the next data statement
                nDataSTMT = nDataSTMT + 1
                ' Searching resumes on the line after the current one, and the loop ends when this
                ' yields -1.
                nDataSTMT = FindNextData(nDataSTMT)
            End While
            'Set byte count.
            m_nByteBufferLen = nByteCount
            If nBytes <> -1 Then
                ' Only an explicit byte count can fall short. With nBytes = -1 any amount
                ' collected is accepted.
                If nByteCount < nMaxBytes Then
                    Dim result As DialogResult
                    result = MessageBox.Show("There wasn't enough DATA to write the requested number of bytes." + vbCrLf + "Click 'OK' to use what was extracted or 'Cancel' to quit.", My.Settings.cfgAppName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    If result = DialogResult.OK Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End If
            Return True
        End If
    End Function
#End Region

#Region "Basic Syntax Checking"
    ''' <summary>
    ''' Counts FOR, TO (other than the one in GOTO) and each variable after NEXT, on lines passed
    ''' through StripQuotesAndREM. Returns "OK" when all three counts match, otherwise the last line
    ''' that held FOR or TO, or "" if none did.
    ''' </summary>
    Private Function validFORTONEXT() As String
        Dim szLines() As String
        szLines = txtProgram.Lines
        Dim i, nForCT, nNextCT, nToCT As Integer
        nForCT = 0 : nNextCT = 0 : nToCT = 0
        Dim szLine As String
        Dim szTheLine As String = ""
        For i = 0 To szLines.GetUpperBound(0) - 1
            szLine = StripQuotesAndREM(szLines(i))
            If InStr(szLine, "FOR", CompareMethod.Text) > 0 Then
                'Stash the line (just incase)
                szTheLine = szLines(i)
                'Add to FOR CT
                nForCT = nForCT + 1
            End If
            Dim nToIndex As Integer = 0
            Dim nGotoIndex As Integer = 0
            ' Only the first TO in the line is examined. When it belongs to GOTO, the two
            ' characters before it are GO, so the four characters from nToIndex - 2 read GOTO;
            ' when it belongs to STOP, the four from nToIndex - 1 read STOP. Both are compared
            ' without case under Option Compare Text.
            nToIndex = InStr(szLine, "TO", CompareMethod.Text)
            nGotoIndex = InStr(szLine, "GOTO", CompareMethod.Text)
            'Check for TO
            If nToIndex > 0 Then
                'Make sure this isn't a GOTO or a STOP
                If Mid(szLine, nToIndex - 2, 4) <> "GOTO" And Mid(szLine, nToIndex - 1, 4) <> "STOP" Then
                    'Stash the line (just incase)
                    szTheLine = szLines(i)
                    'Add to TO CT
                    nToCT = nToCT + 1
                End If
            End If
            'Check for Next
            While InStr(szLine, "NEXT", CompareMethod.Text) > 0
                Dim nNextIndex As Integer
                ' nNextIndex is the 1-based position of NEXT, which as a 0-based index points at
                ' its E. Scanning stops at a colon, and each comma adds one more variable, so
                ' "NEXT I,J" counts 2.
                nNextIndex = InStr(szLine, "NEXT", CompareMethod.Text)
                'Add to Next CT
                nNextCT = nNextCT + 1
                ' Text up to the scan position is then cut off, so a later NEXT after a colon is
                ' counted too: "NEXT J:NEXT I" counts 2.
                While nNextIndex < Len(szLine)
                    If szLine.Chars(nNextIndex) = ":" Then
                        Exit While
                    ElseIf szLine.Chars(nNextIndex) = "," Then
                        'Add to Next CT
                        nNextCT = nNextCT + 1
                    End If
                    nNextIndex = nNextIndex + 1
                End While
                'Now, slice off the parts of the line before the
                'end of the string or a colon so we can check for multiple
                'nexts
                szLine = Microsoft.VisualBasic.Right(szLine, Len(szLine) - nNextIndex)
            End While
        Next
        If nForCT = nToCT And nForCT = nNextCT Then
            Return "OK"
        Else
            Return szTheLine
        End If
    End Function

    ''' <summary>
    ''' Fails only when the program has READ but no DATA anywhere, because the counts are not
    ''' compared with each other.
    ''' </summary>
    Private Function validREADDATA() As String
        Dim szLines() As String
        szLines = txtProgram.Lines()
        Dim i, nReadCT, nDataCT As Integer
        nReadCT = 0 : nDataCT = 0
        Dim szLine As String
        Dim szTheLine As String = ""
        For i = 0 To szLines.GetUpperBound(0) - 1
            szLine = StripQuotesAndREM(szLines(i))
            If InStr(szLine, "READ", CompareMethod.Text) > 0 Then
                'Stash the line (just incase)
                szTheLine = szLines(i)
                'Add to READ CT
                nReadCT = nReadCT + 1
            End If
            If InStr(szLine, "DATA", CompareMethod.Text) > 0 Then
                'Stash the line (just incase)
                szTheLine = szLines(i)
                'Add to Data CT
                nDataCT = nDataCT + 1
            End If
        Next
        ' With no DATA lines, the stashed line is the last READ line.
        If nReadCT > 0 And nDataCT = 0 Then
            Return szTheLine
        Else
            Return "OK"
        End If
    End Function

    ''' <summary>
    ''' Counts the lines holding GOSUB and those holding RETURN, after StripQuotesAndREM.
    ''' </summary>
    Private Function validGOSUBRETURN() As String
        Dim szLines() As String
        szLines = txtProgram.Lines
        Dim i, nGosubCT, nReturnCT As Integer
        nGosubCT = 0 : nReturnCT = 0
        Dim szLine As String
        Dim szTheLine As String = ""
        For i = 0 To szLines.GetUpperBound(0) - 1
            szLine = StripQuotesAndREM(szLines(i))
            If InStr(szLine, "GOSUB", CompareMethod.Text) > 0 Then
                'Stash the line (just incase)
                szTheLine = szLines(i)
                'Add to GOSUB CT
                nGosubCT = nGosubCT + 1
            End If
            If InStr(szLine, "RETURN", CompareMethod.Text) > 0 Then
                'Stash the line (just incase)
                szTheLine = szLines(i)
                'Add to Return CT
                nReturnCT = nReturnCT + 1
            End If
        Next
        If nReturnCT >= 0 And nGosubCT >= 0 Then
            Return "OK"
        Else
            Return szTheLine
        End If
    End Function

    ''' <summary>
    ''' Returns the trimmed line without text that must not count as keywords: the first quoted
    ''' string's content, anything from "rem" on, and the whole line when it begins with "!".
    ''' </summary>
    Private Function StripQuotesAndREM(ByVal szLine) As String
        'Make a trimmed copy of the string
        Dim szTheString As String
        szTheString = Trim(szLine)
        Dim nQuoteIndex As Integer
        ' The opening quote is kept and everything through the closing quote is dropped: 10 PRINT
        ' "FOR X":NEXT becomes 10 PRINT ":NEXT. Only the first string in a line is handled.
        nQuoteIndex = InStr(szTheString, Chr(34), CompareMethod.Text)
        Dim nQuoteIndex2 As Integer
        'Check for quotes
        If nQuoteIndex > 0 Then
            'Get next quote
            nQuoteIndex2 = InStr(nQuoteIndex + 1, szTheString, Chr(34), CompareMethod.Text)
            'Strip string out of parameter
            szTheString = Microsoft.VisualBasic.Left(szTheString, nQuoteIndex) + Microsoft.VisualBasic.Right(szTheString, Len(szTheString) - nQuoteIndex2)
        End If
        'Check for rem
        nQuoteIndex = InStr(szTheString, "rem", CompareMethod.Text)
        ' The match ignores case and can occur anywhere, so the line is cut at the first "rem"
        ' found.
        If nQuoteIndex > 0 Then
            'Strip REMs out of parameter
            szTheString = Microsoft.VisualBasic.Left(szTheString, nQuoteIndex - 1)
        End If
        'Check for !
        nQuoteIndex = InStr(szTheString, "!", CompareMethod.Text)
        ' A line beginning with "!" carries the prefix CreateComments adds, so it becomes empty
        ' and the syntax checks skip it.
        If nQuoteIndex = 1 Then
            'Strip !COMMENTS out of parameter
            szTheString = Microsoft.VisualBasic.Left(szTheString, nQuoteIndex - 1)
        End If
        Return szTheString
    End Function
#End Region

#Region "User Tools"
    Friend Shared Function BuildUserToolsMenu(ByVal whichMenu As ToolStripMenuItem) As Integer
        'Local variable(s) to hold information.
        Dim newSubMenu As ToolStripMenuItem
        Dim nCounter As Integer
        'Clear out the menu.
        whichMenu.DropDownItems.Clear()
        ' Reload discards unsaved in-memory setting values and rereads the stored ones, so the
        ' menu shows what was last saved.
        My.Settings.Reload()
        For nCounter = 0 To My.Settings.cfgTools.Count - 1
            'Create a new item. Name = tool description per config file.
            newSubMenu = New ToolStripMenuItem(My.Settings.cfgTools.Item(nCounter))
            'Store the tool description, so we can find it when executing.
            newSubMenu.Tag = My.Settings.cfgTools.Item(nCounter)
            'Add the item to the menu
            whichMenu.DropDownItems.Add(newSubMenu)
            'Add the event handler for the new menu item
            AddHandler newSubMenu.Click, AddressOf RunUserTools
        Next nCounter
        Return My.Settings.cfgTools.Count
    End Function

    ''' <summary>
    ''' Comments out every non-empty line touched by the selection. With cfgSmartComment, a numbered
    ''' BASIC line gets REM after its number. Other lines get a "!-" prefix unless they already
    ''' start with "!".
    ''' </summary>
    Private Sub CreateComments()
        'Method to create comments in the text for mulitple lines.
        Dim ScrollPos As Object
        ScrollPos = GetScrollPos(txtProgram.Handle, gSBS_VERT)
        If SetScrollPos(txtProgram.Handle, gSBS_VERT, ScrollPos, True) <> -1 Then
            ' wParam carries gSB_THUMBPOSITION in the low word and the position in the high word,
            ' hence the multiply by &H10000. Position 5 gives &H50000 + gSB_THUMBPOSITION.
            PostMessageA(txtProgram.Handle, gWM_VSCROLL, gSB_THUMBPOSITION + &H10000 * ScrollPos, 0&)
        Else
            MsgBox("Can't set info (Err: " & Marshal.GetLastWin32Error() & ")")
        End If
        'Create some vars to help manage this
        Dim nCount As Integer
        Dim nCount1 As Integer
        Dim nSelCount As Integer
        Dim szLines() As String
        Dim szLine As String
        Dim nSpaceIndex As Integer

        'Get the start and end lines of where the cursor is.
        nCount = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart)
        ' The line holding the selection end is included, so a selection ending at the start of a
        ' line still affects that line.
        nSelCount = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart + txtProgram.SelectionLength)
        'Split the lines up into lines.
        szLines = txtProgram.Lines
        Dim nNumReplaced As Integer = 0
        Dim nNumAdded As Integer = 0
        If Trim(txtProgram.Text) = "" Then
            Return
        End If
        For nCount1 = nCount To nSelCount
            'Get the current line.
            szLine = Trim(szLines(nCount1))
            If szLine <> "" Then
                If My.Settings.cfgSmartComment Then
                    'Smart Comments to put REM after the line number and before the comment
                    'First check if the current line is numeric
                    If IsNumeric(szLine.Chars(0)) Then
                        'Get the index to the first space
                        nSpaceIndex = 0
                        ' The scan stops at the first non-digit or the line's end, so nSpaceIndex
                        ' becomes the length of the line number.
                        If nSpaceIndex < Len(szLine) Then
                            While nSpaceIndex < Len(szLine) AndAlso IsNumeric(szLine.Chars(nSpaceIndex))
                                nSpaceIndex = nSpaceIndex + 1
                            End While
                        End If
                        'Build the new line
                        szLine = Microsoft.VisualBasic.Left(szLine, nSpaceIndex) + " REM" + Microsoft.VisualBasic.Right(szLine, Len(szLine) - nSpaceIndex)
                        ' "10 PRINT X" has become "10 REM PRINT X", which is four characters
                        ' longer.
                        nNumReplaced = nNumReplaced + 1
                    Else
                        If szLine.Chars(0) <> "!" Then
                            'Add a comment to the start of that line.
                            szLine = "!" + "-" + szLines(nCount1)
                        End If
                    End If
                Else
                    'Original code
                    If szLine.Chars(0) <> "!" Then
                        'Add a comment to the start of that line.
                        szLine = "!" + "-" + szLines(nCount1)
                        nNumAdded = nNumAdded + 1
                    End If
                End If
                'Put the new line back in the array.
                szLines(nCount1) = szLine
            End If
        Next nCount1
        'Reset the text in the textbox.
        txtProgram.Text = ""
        'Loop thru adding the text back.
        For nCount1 = 0 To szLines.GetUpperBound(0)
            ' Every line but the last is written back followed by vbCrLf.
            txtProgram.Text += szLines(nCount1) + If(nCount1 < szLines.GetUpperBound(0), vbCrLf, "")
        Next
        'Put the scroll bar back.
        If SetScrollPos(txtProgram.Handle, gSBS_VERT, ScrollPos, True) <> -1 Then
            PostMessageA(txtProgram.Handle, gWM_VSCROLL, gSB_THUMBPOSITION + &H10000 * ScrollPos, 0&)
        Else
            MsgBox("Can't set info (Err: " & Marshal.GetLastWin32Error() & ")")
        End If
        'Adjust m_nSelStart
        If nNumAdded > 0 Then
            ' The first line's prefix moves the selection start by 2, and each further commented
            ' line adds 2 to the length. Three lines give start +2 and length +4.
            m_nSelStart = m_nSelStart + 2
            m_nSelLength = m_nSelLength + (2 * (nNumAdded - 1))
        End If
        'Increment the start position of the cursor
        'REM lines each take up 4 chars, need to process start/end offset
        If nNumReplaced > 0 Then
            'Update member variables
            m_nSelStart = m_nSelStart + 4
            ' Three REM lines give start +4 and length +8.
            m_nSelLength = m_nSelLength + (4 * (nNumReplaced - 1))
        End If
    End Sub

    ''' <summary>
    ''' Undoes CreateComments on the selected lines: a REM among the first characters of a numbered
    ''' line, or a leading "!-".
    ''' </summary>
    Private Sub RemoveComments()
        'Method to remove comments from the text for mulitple lines. Created from the
        'CreateComments method.
        Dim ScrollPos As Object
        ScrollPos = GetScrollPos(txtProgram.Handle, gSBS_VERT)
        If SetScrollPos(txtProgram.Handle, gSBS_VERT, ScrollPos, True) <> -1 Then
            PostMessageA(txtProgram.Handle, gWM_VSCROLL, gSB_THUMBPOSITION + &H10000 * ScrollPos, 0&)
        Else
            MsgBox("Can't set info (Err: " & Marshal.GetLastWin32Error() & ")")
        End If
        Dim nCount1 As Integer
        Dim nStartLine As Integer
        Dim nEndLine As Integer
        Dim szLines() As String
        Dim szLine As String
        Dim nRemIndex As Integer
        'Add variables to allow the removal of special REMs and comments
        Dim nNumE As Integer = 0
        Dim nNumB As Integer = 0

        'Get the start and end lines of where the cursor is.
        nStartLine = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart)
        nEndLine = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart + txtProgram.SelectionLength)

        'Split the lines up into lines.
        szLines = txtProgram.Lines
        If Trim(txtProgram.Text) = "" Then
            Return
        End If

        For nCount1 = nStartLine To nEndLine
            'Get the current line.
            szLine = Trim(szLines(nCount1))
            ' Every non-empty selected line is written back trimmed, whether or not a comment was
            ' removed.
            If szLine <> "" Then
                If IsNumeric(szLine.Chars(0)) Then
                    'Get the index to the remark
                    nRemIndex = InStr(szLine, "REM", CompareMethod.Text)
                    ' REM must start before position 10, so only a REM right after the line number
                    ' is taken, not one later in the statement.
                    If nRemIndex > 0 And nRemIndex < 10 Then
                        'Build the new line
                        If Mid(szLine, nRemIndex + 3, 1) = " " Then
                            ' nRemIndex + 3 is the 1-based position just past REM ("" at the end
                            ' of the line). When it holds a space, "REM " is removed, so "10 REM
                            ' PRINT X" returns to "10 PRINT X".
                            szLine = Replace(szLine, "REM ", "", 1, 1, CompareMethod.Text)
                        Else
                            szLine = Replace(szLine, "REM", "", 1, 1, CompareMethod.Text)
                        End If
                        'Process special REMs
                        nNumE = nNumE + 1
                    End If
                    'Process special comments
                Else
                    If szLine.Chars(0) = "!" Then
                        szLine = Replace(szLine, "!-", "", 1, 1, CompareMethod.Text)
                        nNumB = nNumB + 1
                    End If
                End If
                'Put the new line back in the array.
                szLines(nCount1) = szLine
            End If
        Next nCount1
        'Reset the text in the textbox.
        txtProgram.Text = ""
        'Loop thru adding the text back.
        For nCount1 = 0 To szLines.GetUpperBound(0)
            txtProgram.Text += szLines(nCount1) + If(nCount1 < szLines.GetUpperBound(0), vbCrLf, "")
        Next
        'Put the scroll bar back.
        If SetScrollPos(txtProgram.Handle, gSBS_VERT, ScrollPos, True) <> -1 Then
            PostMessageA(txtProgram.Handle, gWM_VSCROLL, gSB_THUMBPOSITION + &H10000 * ScrollPos, 0&)
        Else
            MsgBox("Can't set info (Err: " & Marshal.GetLastWin32Error() & ")")
        End If

        'Process special comments
        '! comment lines each take up 2 chars, need to process start/end offset
        If nNumB > 0 Then
            'Update member variables
            m_nSelStart = m_nSelStart - 2
            ' This mirrors CreateComments: the start moves back 2, and the length shrinks by 2 per
            ' further line.
            m_nSelLength = m_nSelLength - (2 * (nNumB - 1))
        End If

        'Process special REMs
        If nNumE > 0 Then
            'Update member variables
            m_nSelStart = m_nSelStart - 4
            m_nSelLength = m_nSelLength - (4 * (nNumE - 1))
        End If
    End Sub

    ''' <summary>
    ''' Click handler for items built by BuildUserToolsMenu. The item's Tag holds the tool
    ''' description.
    ''' </summary>
    Private Shared Sub RunUserTools(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Code to read and launch external programs registered with the app.
        '(Menu "Tools").
        Dim nCounter As Integer
        Dim szError As String = ""
        Dim szExe As String
        Dim szParams As String
        Dim myMenuItem As ToolStripMenuItem

        myMenuItem = CType(sender, ToolStripMenuItem)
        Dim szTemp As String = CStr(myMenuItem.Tag)
        'Loop thru, find the tool, and launch it.
        For nCounter = 0 To My.Settings.cfgTools.Count - 1
            ' cfgTools, cfgExes and cfgParams are parallel lists. The index of the matching
            ' description selects the program and its arguments. The comparison ignores case under
            ' Option Compare Text.
            If My.Settings.cfgTools(nCounter) = szTemp Then
                'Make sure that the file exists.
                szExe = My.Settings.cfgExes(nCounter)
                If File.Exists(szExe) Then
                    ' "<NULL>" in cfgParams stands for no arguments.
                    If My.Settings.cfgParams(nCounter) = "<NULL>" Then
                        szParams = ""
                    Else
                        szParams = My.Settings.cfgParams(nCounter)
                    End If
                    ' After a launch the search stops, so with duplicate descriptions only the
                    ' first existing program runs. A missing file shows an error and the search
                    ' continues.
                    Process.Start(szExe, szParams)
                    'Bail if run.
                    Exit For
                Else
                    szError = "Can't find requested tool." & vbCrLf & Chr(34) & szExe & Chr(34)
                    MessageBox.Show(szError, My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Next nCounter
    End Sub

    ''' <summary>
    ''' Prefixes ";" to each non-empty selected line that does not already start with one after
    ''' trimming. The original indentation is kept.
    ''' </summary>
    Private Sub CreateAssemblerComments()
        'Method to create comments in the text for mulitple lines.
        Dim ScrollPos As Object
        ScrollPos = GetScrollPos(txtProgram.Handle, gSBS_VERT)
        If SetScrollPos(txtProgram.Handle, gSBS_VERT, ScrollPos, True) <> -1 Then
            PostMessageA(txtProgram.Handle, gWM_VSCROLL, gSB_THUMBPOSITION + &H10000 * ScrollPos, 0&)
        Else
            MsgBox("Can't set info (Err: " & Marshal.GetLastWin32Error() & ")")
        End If
        'Create some vars to help manage this
        Dim nCount As Integer
        Dim nCount1 As Integer
        Dim nSelCount As Integer
        Dim szLines() As String
        Dim szLine As String
        'Get the start and end lines of where the cursor is.
        nCount = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart)
        nSelCount = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart + txtProgram.SelectionLength)
        'Split the lines up into lines.
        szLines = txtProgram.Lines
        Dim nNumAdded As Integer = 0
        If Trim(txtProgram.Text) = "" Then
            Return
        End If
        For nCount1 = nCount To nSelCount
            'Get the current line.
            szLine = Trim(szLines(nCount1))
            If szLine <> "" Then
                'Original code
                If szLine.Chars(0) <> ";" Then
                    'Add a comment to the start of that line.
                    szLine = ";" + szLines(nCount1)
                    nNumAdded = nNumAdded + 1
                End If
                'Put the new line back in the array.
                szLines(nCount1) = szLine
            End If
        Next nCount1
        'Reset the text in the textbox.
        txtProgram.Text = ""
        'Loop thru adding the text back.
        For nCount1 = 0 To szLines.GetUpperBound(0)
            txtProgram.Text += szLines(nCount1) + If(nCount1 < szLines.GetUpperBound(0), vbCrLf, "")
        Next
        'Put the scroll bar back.
        If SetScrollPos(txtProgram.Handle, gSBS_VERT, ScrollPos, True) <> -1 Then
            PostMessageA(txtProgram.Handle, gWM_VSCROLL, gSB_THUMBPOSITION + &H10000 * ScrollPos, 0&)
        Else
            MsgBox("Can't set info (Err: " & Marshal.GetLastWin32Error() & ")")
        End If
        'Adjust m_nSelStart
        If nNumAdded > 0 Then
            ' One character per line, so three lines give start +1 and length +2.
            m_nSelStart = m_nSelStart + 1
            m_nSelLength = m_nSelLength + (1 * (nNumAdded - 1))
        End If
    End Sub

    ''' <summary>
    ''' Removes one ";" from lines whose first character is ";". Lines are not trimmed here, so an
    ''' indented ";" is left alone.
    ''' </summary>
    Private Sub RemoveAssemblerComments()
        'Method to remove comments from the text for mulitple lines. Created from the
        'CreateComments method.
        Dim ScrollPos As Object
        ScrollPos = GetScrollPos(txtProgram.Handle, gSBS_VERT)
        If SetScrollPos(txtProgram.Handle, gSBS_VERT, ScrollPos, True) <> -1 Then
            PostMessageA(txtProgram.Handle, gWM_VSCROLL, gSB_THUMBPOSITION + &H10000 * ScrollPos, 0&)
        Else
            MsgBox("Can't set info (Err: " & Marshal.GetLastWin32Error() & ")")
        End If
        Dim nCount1 As Integer
        Dim nStartLine As Integer
        Dim nEndLine As Integer
        Dim szLines() As String
        Dim szLine As String
        'Add a variable to allow the removal of special comments
        Dim nNumBegining As Integer = 0
        nNumBegining = 0
        'Get the start and end lines of where the cursor is.
        nStartLine = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart)
        nEndLine = txtProgram.GetLineFromCharIndex(txtProgram.SelectionStart + txtProgram.SelectionLength)
        'Split the lines up into lines.
        szLines = txtProgram.Lines
        If Trim(txtProgram.Text) = "" Then
            Return
        End If
        For nCount1 = nStartLine To nEndLine
            'Get the current line.
            szLine = szLines(nCount1)
            If szLine <> "" Then
                'Process special comments
                If szLine.Chars(0) = ";" Then
                    ' With a count of 1 only the leading ";" goes, so ";;x" becomes ";x".
                    szLine = Replace(szLine, ";", "", 1, 1, CompareMethod.Text)
                    nNumBegining = nNumBegining + 1
                End If
                'Put the new line back in the array.
                szLines(nCount1) = szLine
            End If
        Next nCount1
        'Reset the text in the textbox.
        txtProgram.Text = ""
        'Loop thru adding the text back.
        For nCount1 = 0 To szLines.GetUpperBound(0)
            txtProgram.Text += szLines(nCount1) + If(nCount1 < szLines.GetUpperBound(0), vbCrLf, "")
        Next
        'Put the scroll bar back.
        If SetScrollPos(txtProgram.Handle, gSBS_VERT, ScrollPos, True) <> -1 Then
            PostMessageA(txtProgram.Handle, gWM_VSCROLL, gSB_THUMBPOSITION + &H10000 * ScrollPos, 0&)
        Else
            MsgBox("Can't set info (Err: " & Marshal.GetLastWin32Error() & ")")
        End If
        'Process special comments
        If nNumBegining > 0 Then
            'Reset the selection start
            m_nSelStart = m_nSelStart - 1
            'comment lines each takes up 1 chars, need to process start/end offset
            m_nSelLength = m_nSelLength - (1 * (nNumBegining - 1))
        End If
    End Sub
#End Region

    Public Sub SaveSelection()
        m_nSelStart = txtProgram.SelectionStart
        m_nSelLength = txtProgram.SelectionLength
    End Sub

    ''' <summary>
    ''' Passing True leaves a bare caret at the saved start. A start that uncommenting moved before
    ''' the text, from a caret ahead of the removed prefix, becomes 0.
    ''' </summary>
    Public Sub RestoreSelection(ByVal bResetLength As Boolean)
        txtProgram.SelectionStart = Math.Max(0, m_nSelStart)
        If bResetLength Then
            txtProgram.SelectionLength = 0
        Else
            txtProgram.SelectionLength = m_nSelLength
        End If
    End Sub

End Class
