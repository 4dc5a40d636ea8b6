Option Compare Text
Public Class CVIC20Tools

#Region "   GOTO, GOSUB and other renumbering"
    Private m_txtProgram As TextBox

    Public Sub New(ByVal txtProgram As TextBox)
        m_txtProgram = txtProgram
    End Sub

    'NOTE: This is important - the array given as first argument should always be the master array
    '      or copy of the master array as this function uses it to get line numbers prior to the 
    '      existing lines being renumbered! The array in bas file can be used as a new copy each time
    '      Renumber is called.
    Public Function Renumber(ByVal nStart As Long, ByVal nIncrement As Integer, ByVal szSrc() As String) As Integer
        Dim bLabeled As Boolean = False
        Dim cLineNumbers As New Collection, nSpaces As Integer, nPos As Integer, nLines As Integer, strLine As String
        Dim strPreviousLines As String, nIdx As Integer, nTargetIdx As Integer, strTargetLine As String
        Dim strPostLines As String, ch As String
        Dim nLine As Integer, strSingleLine As String, nGotoPos As Integer
        Dim nOnNumbers As Integer, nPos2 As Integer, nSpaceIdx As Integer
        Dim aryOnNumbers() As String
        Dim strNewLine As String, strOldLine As String, strNewLineNumber As String
        Dim szGoto As String, szGosub As String, szThen As String

        'Save line numbers and labels into cLineNumbers
        nLines = szSrc.GetUpperBound(0) + 1
        ' Line numbers are collected here before any line is rewritten. All target lookups below
        ' use these old numbers.
        For nIdx = 0 To nLines - 1
            strLine = szSrc(nIdx)
            'Renumbering is done on first non-space char
            If Trim(strLine) = "" Then
                ' The abort returns 0, the same value as success, so callers learn of it only
                ' through the trace.
                FrmMain.oTrace.TraceError("There are 1 or more blank lines. Operation aborted.")
                Return 0
            End If
            Dim sLineNumber As String = ""
            nPos = 0
            ' A "!" in column 0 marks a label line. It adds "!" here and then an empty number
            ' entry below.
            If strLine.Chars(0) = "!" Then
                cLineNumbers.Add("!")   'Save label - this is used to help determine target line number for goto or gosub.
            End If
            ' Digits are read from column 0 only, so a line with leading spaces records an empty
            ' number. The final loop, by contrast, skips leading spaces.
            Do While nPos < Len(strLine) AndAlso IsNumeric(strLine.Chars(nPos))
                sLineNumber &= strLine.Chars(nPos)
                nPos += 1
            Loop
            cLineNumbers.Add(sLineNumber)
        Next

        'Check that there are no blank lines
        For nIdx = 0 To nLines - 1
            System.Diagnostics.Trace.WriteLine(szSrc(nIdx))
            strLine = szSrc(nIdx)
            If Trim(strLine) = "" And Not nIdx = nLines - 1 Then
                FrmMain.oTrace.TraceError("There are 1 or more blank lines. Operation aborted.")
                Return 0
            End If

            ' Only one keyword kind is rewritten per line, with the first match in ON, GOTO,
            ' GOSUB, THEN order winning. So "IF X THEN GOTO 100" is handled by the GOTO branch.
            bLabeled = False

            'Parse ON GOTO or ON GOSUB first
            nGotoPos = InStr(strLine, "ON", CompareMethod.Text)
            ' An ON with no GOTO or GOSUB after it is part of a name, as in CON=5.
            If nGotoPos > 0 AndAlso InStr(nGotoPos, strLine, "GO", CompareMethod.Text) = 0 Then nGotoPos = 0
            If nGotoPos > 0 Then
                If ValidToken(szSrc(nIdx), nGotoPos) Then
                    ' Indices 0 to 50 give 51 slots. The array is a reference, so GetONLineNumbers
                    ' fills these elements even though the array is passed ByVal.
                    ReDim aryOnNumbers(50)
                    nOnNumbers = GetONLineNumbers(strLine, nGotoPos, aryOnNumbers)
                    nPos2 = 0  'Position before next comma to next comma else end of line
                    strNewLine = strLine
                    nPos = Len(strLine)
                    Do
                        ' Get new line number. If it is -1 then display warning that line # 
                        '   does not refer to a line number.
                        nLine = GetONTargetLineNumber(cLineNumbers, szSrc, aryOnNumbers(nPos2))
                        If aryOnNumbers(nPos2) <> "" Then nPos = InStrRev(strLine, aryOnNumbers(nPos2), nPos) - 1
                        If Not nLine = -1 Then
                            ' nLine is that ordinal, and the final loop hands out nStart, nStart +
                            ' nIncrement, and so on to non-label lines in order. This therefore
                            ' predicts the target's new number. Example: nStart 100, nIncrement 10
                            ' and nLine 2 give 120.
                            strNewLineNumber = nStart + nLine * nIncrement
                            ' Only the digits at this target's own position are swapped, working
                            ' from the last target back towards the keyword.
                            strNewLine = Left(strLine, nPos) & strNewLineNumber & Mid(strLine, nPos + 1 + Len(aryOnNumbers(nPos2)))
                        ElseIf aryOnNumbers(nPos2) <> "" Then
                            FrmMain.oTrace.TraceWarning("Line """ & szSrc(nIdx) & """ does not refer to an existing line number.")
                        End If
                        nPos2 += 1
                        ' Feeding each result back into strLine makes the replacements build up,
                        ' so the line stored after the loop carries every converted target.
                        strLine = strNewLine
                    Loop Until nPos2 >= nOnNumbers
                    szSrc(nIdx) = strNewLine
                    bLabeled = True
                End If
            End If

            'Then parse GOTO
            If (Not bLabeled) Then
                nGotoPos = InStr(strLine, "GOTO", CompareMethod.Text)
                If nGotoPos > 0 Then
                    If ValidToken(szSrc(nIdx), nGotoPos) Then
                        szGoto = ""
                        nLine = GetTargetLineNumber(cLineNumbers, szSrc, strLine, nGotoPos, 4, szGoto)
                        If Not nLine = -1 Then
                            strNewLineNumber = nStart + nLine * nIncrement
                            szSrc(nIdx) = Left(strLine, nGotoPos - 1) & Replace(strLine, szGoto, strNewLineNumber, nGotoPos, 1)
                        Else
                            FrmMain.oTrace.TraceWarning("Line """ & strLine & """ does not refer to an existing line number.")
                        End If
                        bLabeled = True
                    End If
                End If
            End If

            'Then parse GOSUB
            If (Not bLabeled) Then
                nGotoPos = InStr(strLine, "GOSUB", CompareMethod.Text)
                If nGotoPos > 0 Then
                    If ValidToken(szSrc(nIdx), nGotoPos) Then
                        szGosub = ""
                        nLine = GetTargetLineNumber(cLineNumbers, szSrc, strLine, nGotoPos, 5, szGosub)
                        If Not nLine = -1 Then
                            strNewLineNumber = nStart + nLine * nIncrement
                            szSrc(nIdx) = Left(strLine, nGotoPos - 1) & Replace(strLine, szGosub, strNewLineNumber, nGotoPos, 1)
                        Else
                            FrmMain.oTrace.TraceWarning("Line """ & strLine & """ does not refer to an existing line number.")
                        End If
                        bLabeled = True
                    End If
                End If
            End If

            'Then parse THEN
            If (Not bLabeled) Then
                nGotoPos = InStr(strLine, "THEN", CompareMethod.Text)
                If nGotoPos > 0 Then
                    If ValidToken(szSrc(nIdx), nGotoPos) Then
                        szThen = ""
                        ' No warning is traced here when no target is found, unlike in the GOTO
                        ' and GOSUB branches.
                        nLine = GetTargetLineNumber(cLineNumbers, szSrc, strLine, nGotoPos, 4, szThen)
                        If Not nLine = -1 Then
                            strNewLineNumber = nStart + nLine * nIncrement
                            szSrc(nIdx) = Left(strLine, nGotoPos - 1) & Replace(strLine, szThen, strNewLineNumber, nGotoPos, 1)
                        End If
                        bLabeled = True
                    End If
                End If
            End If
        Next

        'Now renumber all the lines in the collection
        For nIdx = 0 To nLines - 1
            ' 1 is the only nonzero result, and it comes from an empty line met here. Lines before
            ' it are already renumbered.
            If szSrc(nIdx) = "" Then Return 1

            strLine = szSrc(nIdx)
            'Renumbering is done on first non-space char
            If Not strLine.Chars(0) = "!" Then
                nSpaces = 0
                While strLine.Chars(nSpaces) = " "
                    nSpaces += 1
                End While
                nPos = nSpaces  'Position after spaces
                While nPos < Len(strLine) AndAlso IsNumeric(strLine.Chars(nPos))
                    nPos += 1
                End While
                'Create an empty string, fill with enough spaces to place the line number, then add new line number as string
                '  followed by the rest of the line after the first occurance of line number and spaces if any.
                strLine = ""
                For nSpaceIdx = 0 To nSpaces - 1
                    strLine &= " "
                Next
                ' Leading spaces are kept and only the digit run after them is replaced. Example
                ' with nStart 100: "  10 PRINT" becomes "  100 PRINT". A non-label line with no
                ' digits gets nStart put in front of its text.
                strLine &= nStart                                    'No spaces
                strLine &= Right(szSrc(nIdx), Len(szSrc(nIdx)) - nPos)
                szSrc(nIdx) = strLine
                nStart += nIncrement
            End If
        Next

        Return 0
    End Function

    Public Sub RemoveTrailingBlankLines()
        Dim li As Integer, idx As Integer
        Dim szNewSource As String

        Dim lines() As String = m_txtProgram.Lines
        li = 1
        For idx = lines.GetUpperBound(0) To 1 Step -1
            If Trim(lines(idx)) <> "" Then
                Exit For
            End If
            li += 1
        Next
        szNewSource = ""
        ' Example: lines "A", "B", "", "" give li 3, so indices 0 to 3 - 3 + 1 = 1 are kept. Every
        ' kept line, the last included, ends in vbCrLf.
        For idx = 0 To lines.GetUpperBound(0) - li + 1
            szNewSource &= lines(idx) & vbCrLf
        Next
        m_txtProgram.Text = szNewSource
    End Sub

    'Given an ON GOTO, ON GOSUB, or ON THEN ELSE statement, get the target line numbers. 
    'If the conditional expression is True the ON GOTO may contain line number targets
    ')then Elseline number.
    'NOTE: nStartPos is the pos of "ON THEN" NOT "THEN" as in other ON GOTO commands!!
    'strLineNumbers() array is passed in as empty if 51 or more multiple GOTOs or THEN elses
    ' an error would be thrown due to out of bounds array index.
    ' Approx. 538 chars is as many series of line numbers separated by commas will fill a single
    ' COMAL IDE editor line. This would suggest 51 is a reasonable number of line numbers to 
    ' expect in a single COMAL "ON GOTO nnnnn,nnnnn,nnnnn...n\n" or THEN ELSE construct.
    Public Function GetONLineNumbers(ByVal szLine As String, ByVal nStartPos As Integer, ByVal strLineNumbers() As String) As Integer
        Dim rdr As Char, nIdx As Integer, bFoundStart As Boolean, nONTargets As Integer, nPosLN As Integer
        Dim szLnNum As String = "", szRevLine As String
        ' The line is read backwards from its last character, so the targets must run to the end
        ' of the line. Each digit joins the current slot, any other character closes the slot, and
        ' the first letter stops the scan.
        szRevLine = ReverseString(szLine)
        nIdx = 0  'Reverse character index
        nPosLN = 0  'Position of ONLN element in strLineNumbers array
        bFoundStart = True
        ' Only the first slot is cleared here. The later slots start as Nothing after the caller's
        ' ReDim, which VB compares equal to "", and Renumber's loop passes over such slots.
        ' Two non-digits in a row, as in "100, 200", leave an empty slot between targets.
        strLineNumbers(nPosLN) = ""
        While bFoundStart
            rdr = szRevLine.Chars(nIdx)
            If IsNumeric(rdr) Then
                strLineNumbers(nPosLN) &= rdr
            Else
                nPosLN += 1
                If (rdr >= "a" And rdr <= "z") Or (rdr >= "A" And rdr <= "Z") Then
                    bFoundStart = False
                    ' The letter also advanced nPosLN, so the step is taken back and the count
                    ' covers only the slots filled before it.
                    nPosLN -= 1 ' Increment is not valid
                End If
            End If
            nIdx += 1
        End While
        For nONTargets = 0 To nPosLN - 1
            strLineNumbers(nONTargets) = ReverseString(strLineNumbers(nONTargets))
        Next
        Return nPosLN
    End Function

    Private Function ReverseString(ByVal strString As String)
        Dim nIndex As Integer, nRevIdx As Integer, szRevLine As String = ""
        nRevIdx = 0
        For nIndex = Len(strString) - 1 To 0 Step -1
            szRevLine &= strString.Chars(nIndex)
        Next
        Return szRevLine
    End Function

    'Get the real line index of the line referenced by this GOTO or GOSUB command. 
    ' ie if GOTO command references a label or line number, return the real line
    'number that label is on when blank or label  lines are included.  
    'This will be the index where the target line will be in a tokenized code file.
    Public Function GetTargetLineNumber(ByVal cLineNumbers As Collection, ByVal szSrc() As String, _
                                        ByVal szLine As String, ByVal nCharPos As Integer, _
                                        ByVal nCmdLen As Integer, ByRef strLine As String) As Integer

        Dim nTargetLine As Integer = -1, nIdx As Integer, nLabels As Integer
        Dim szLabelLine As String
        ' This cuts out the text after the keyword. Example: "10 GOTO 200" with nCharPos 4 and
        ' nCmdLen 4 keeps the last 11 - 4 - 4 + 1 = 4 characters, " 200", which trims to "200".
        Dim szTargetCmd As String = Trim(Microsoft.VisualBasic.Right(szLine, Len(szLine) - nCharPos - nCmdLen + 1))
        Dim rdr As Char, nCharIdx As Integer, z As String
        nCharIdx = 0
        z = ""
        ' Only the leading digit run is taken, so "200:PRINT" gives "200".
        Do While IsNumeric(szTargetCmd.Chars(nCharIdx))
            z &= szTargetCmd.Chars(nCharIdx)
            nCharIdx += 1
            If nCharIdx >= Len(szTargetCmd) Then Exit Do
        Loop
        ' The old target text goes back through strLine for the caller's Replace.
        strLine = z
        nLabels = 0
        nIdx = 0
        For Each ln As String In cLineNumbers
            If ln = "!" Then
                nLabels += 1
            End If
            If ln = z Then
                ' A label line adds two entries to cLineNumbers, "!" and an empty number, so
                ' subtracting two per label seen gives the target's position among numbered lines.
                ' Example: lines "10 A", "!L", "20 B" give entries "10", "!", "", "20". "20" is
                ' found at index 3 after one label, and 3 - 2 = 1 makes it the second numbered
                ' line, which the final loop numbers nStart + nIncrement.
                nTargetLine = nIdx - (nLabels * 2)
                Exit For
            End If
            nIdx += 1
        Next
        Return nTargetLine
    End Function

    Public Function GetTargetLineNumber(ByVal szSrc() As String, ByVal szLine As String, ByVal nCharPos As Integer, _
                                        ByVal nCmdLen As Integer, ByRef strLine As String) As Integer

        Dim nTargetLine As Integer = -1, nIdx As Integer, nLabels As Integer
        Dim szLabelLine As String
        Dim szTargetCmd As String = Trim(Microsoft.VisualBasic.Right(szLine, Len(szLine) - nCharPos - nCmdLen + 1))
        Dim rdr As Char, nCharIdx As Integer, z As String
        nCharIdx = 0
        z = ""
        Do While IsNumeric(szTargetCmd.Chars(nCharIdx))
            z &= szTargetCmd.Chars(nCharIdx)
            nCharIdx += 1
            If nCharIdx >= Len(szTargetCmd) Then Exit Do
        Loop
        strLine = z
        nLabels = 0

        For nIdx = 0 To szSrc.GetUpperBound(0)
            If InStr(szSrc(nIdx), "!", CompareMethod.Text) = 1 Then
                nLabels += 1
            End If
            If InStr(szSrc(nIdx), z, CompareMethod.Text) = 1 Then
                ' This overload counts label lines straight from szSrc, one per label. It matches
                ' the first line whose text begins with the digits.
                nTargetLine = nIdx - nLabels
                Exit For
            End If
        Next
        Return nTargetLine
    End Function

    Public Function GetONTargetLineNumber(ByVal cLineNumbers As Collection, ByVal szSrc() As String, _
                                        ByVal strLineNumber As String) As Integer

        Dim nTargetLine As Integer = -1, nIdx As Integer, nLabels As Integer
        Dim szLabelLine As String

        ' An empty slot from GetONLineNumbers yields -1, which Renumber passes over without a warning.
        If strLineNumber = "" Or strLineNumber = vbNullString Then Return -1
        nLabels = 0
        nIdx = 0
        For Each ln As String In cLineNumbers
            If ln = "!" Then
                nLabels += 1
            End If
            If ln = strLineNumber Then
                ' This is the same count as in GetTargetLineNumber. Each label line adds two
                ' collection entries, so nIdx minus twice the labels seen is the target's ordinal
                ' among numbered lines.
                nTargetLine = nIdx - (nLabels * 2)
                Exit For
            End If
            nIdx += 1
        Next
        Return nTargetLine
    End Function

    'Function to know if current token is within a REM statement
    '  OR inside string literals.
    '  Return True if not a REM statement or inside a string literal
    Private Function ValidToken(ByVal szLine As String, ByVal nCharPos As Integer) As Boolean
        Dim nQuotes As Integer = 0, nIdx As Integer
        nIdx = InStr(szLine, "REM", CompareMethod.Text)
        ' Any REM earlier in the line, found regardless of case, makes a later keyword invalid.
        If nIdx > 0 And nCharPos > nIdx Then Return False

        ' A line with no quotes is valid unless REM ruled it out above.
        If InStr(szLine, """") <= 0 Then Return True
        ' Only the first pair of quotes is examined, and the keyword counts if it starts before
        ' the opening quote or after the closing quote. nCharPos is 1-based from InStr while nIdx
        ' is 0-based, so nCharPos > nIdx means the keyword starts past that quote.
        For nIdx = 0 To Len(szLine) - 1
            ' With a single quote before the keyword the loop ends without returning, and the
            ' function yields False, the Boolean default.
            If szLine.Chars(nIdx) = """" Then
                nQuotes += 1
                If nQuotes = 1 And nCharPos <= nIdx Then Return True
                If nQuotes = 2 Then
                    If nCharPos > nIdx Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End If
        Next
        'Not valid. Quotes are not balanced (odd number of quotes).
    End Function
#End Region

#Region "   TIDY CODE"
    Public Function TidyPBASICCodeAdjustWidth(szSrc() As String, ByVal nColWidth As Integer, ByVal CodeOpt As Integer) As String
        Dim nIdx As Integer, nRCount As Integer, strFixedSrc As String = ""
        Dim nSpaceCount As Integer, strIndentStr As String
        Dim strLine As String, strTokens() As String, sCmd As String
        Dim bDone As Boolean
        nSpaceCount = 0
        nRCount = 0
        strIndentStr = ""
        strLine = ""

        For nIdx = 0 To szSrc.GetUpperBound(0)
            'NOTE:can never change case outside of quotes here. Comments could possibly be
            'changed only. i.e. all asm .text directives, string literals, and comments.
            'So, In the case of PBASIC, case change would be ok except for he first or rems
            'that prove to be labels when case is sensitive!
            Select Case CodeOpt
                Case 0 'No change - Preserve case as is.
                    strLine = szSrc(nIdx)
                Case 1  'ALL CODE APPEARS IN UPPER CASE.
                    ' Cases 1 and 4 convert the whole line, string literals included. Only 0, 1
                    ' and 4 are handled here.
                    strLine = szSrc(nIdx).ToUpper
                Case 4  'all code is written in lower case.
                    strLine = szSrc(nIdx).ToLower
            End Select
            strLine = Trim(strLine)
            strTokens = strLine.Split(" ")
            sCmd = strTokens(0)
            ' Option Compare Text makes these lower-case labels match any case, so "FOR" and "For"
            ' indent too. The keyword must be the first space-separated token, so a line that
            ' starts with a line number never changes the indent.
            Select Case sCmd
                Case "for", "repeat", "while", "if", "defproc", "do"
                    'Bump up indent width for next n lines.
                    strFixedSrc &= strIndentStr & strLine & vbCrLf
                    nSpaceCount += nColWidth
                    strIndentStr = CreateIndentString(nSpaceCount)
                Case "next", "until", "wend", "endif", "endproc"
                    nSpaceCount -= nColWidth
                    ' Clamping stops surplus closing keywords from driving the count negative,
                    ' which would delay the indent of later blocks.
                    If nSpaceCount < 0 Then nSpaceCount = 0
                    strIndentStr = CreateIndentString(nSpaceCount)
                    strFixedSrc &= strIndentStr & strLine & vbCrLf
                Case "else"
                    'Reduce Indent and display the line "else then
                    '  increase the indent to same as controlling block.
                    nSpaceCount -= nColWidth
                    If nSpaceCount < 0 Then nSpaceCount = 0
                    strIndentStr = CreateIndentString(nSpaceCount)
                    strFixedSrc &= strIndentStr & strLine & vbCrLf
                    ' Example with nColWidth 2 inside one block: else prints at column 0, and the
                    ' lines after it return to column 2.
                    nSpaceCount += nColWidth
                    strIndentStr = CreateIndentString(nSpaceCount)
                Case Else 'No change to indent width
                    strFixedSrc &= strIndentStr & strLine & vbCrLf
            End Select
        Next
        Return strFixedSrc
    End Function

    ''' <summary>
    ''' This returns nColWidth spaces. Zero or a negative width gives "".
    ''' </summary>
    Private Function CreateIndentString(ByVal nColWidth As Integer) As String
        Dim nIdx As Integer, strIndentStr As String
        strIndentStr = ""
        nIdx = 0
        For nIdx = 1 To nColWidth
            strIndentStr &= " "
        Next
        Return strIndentStr
    End Function

    'TidyCode functions for assy code - unlike adjust column width, this does not change
    ' or fix case of any code - only modifies whitespaces.
    Public Function TidyAssyCodeRemoveBlankLines(ByVal szSrc() As String) As String
        Dim nIdx As Integer, nRCount As Integer, strFixedSrc As String = ""
        nRCount = 0
        ' The bound TextBox is cleared before the result is built. The caller gets the new text
        ' only through the return value.
        m_txtProgram.Text = ""
        ' Leading whitespace is kept here, unlike in TidyCodeRemoveBlankLines. ReformatLine uses
        ' it to tell a label line (letter in column 0) from an instruction line (space or tab
        ' first).
        For nIdx = 0 To szSrc.GetUpperBound(0) - 1
            If Not (Trim(szSrc(nIdx)) = "") Then
                strFixedSrc &= szSrc(nIdx) & vbCrLf
            End If
        Next
        ' The last line is added trimmed and without vbCrLf. If it is blank it is dropped.
        If Not (Trim(szSrc(szSrc.GetUpperBound(0))) = "") Then
            'VIC20 code is always terminated by null. If last is not null then exclude last line from update, a new
            ' null terminated line will be appended to the program on save to file.
            strFixedSrc &= Trim(szSrc(szSrc.GetUpperBound(0)))
        End If
        Return strFixedSrc
    End Function

    'TidyCode functions
    Public Function TidyCodeRemoveBlankLines(ByVal szSrc() As String) As String
        Dim nIdx As Integer, nRCount As Integer, strFixedSrc As String = ""
        nRCount = 0
        m_txtProgram.Text = ""
        For nIdx = 0 To szSrc.GetUpperBound(0) - 1
            If Not (Trim(szSrc(nIdx)) = "") Then
                ' Every kept line is trimmed, so indentation is lost.
                strFixedSrc &= Trim(szSrc(nIdx)) & vbCrLf
            End If
        Next
        If Not (Trim(szSrc(szSrc.GetUpperBound(0))) = "") Then
            'VIC20 code is always terminated by null. If last is not null then exclude last line from update, a new
            ' null terminated line will be appended to the program on save to file.
            strFixedSrc &= Trim(szSrc(szSrc.GetUpperBound(0)))
        End If
        Return strFixedSrc
    End Function

    Public Sub TidyCodeAdjustColumnWidth(ByVal szSrc() As String, ByVal nColWidth As Integer)
        Dim nIdx As Integer, nRCount As Integer, strFixedSrc As String = ""
        Dim strBFsrc As String, strFxsrc As String

        nRCount = 0

        For nIdx = 0 To szSrc.GetUpperBound(0)
            If Not (Trim(szSrc(nIdx)) = "") Then
                strBFsrc = szSrc(nIdx)
                strFxsrc = ReformatLine(strBFsrc)
                ' "##NOCHANGE##" is ReformatLine's sentinel for keeping the line as it was. Blank
                ' lines are never passed to it.
                If strFxsrc <> "##NOCHANGE##" Then
                    szSrc(nIdx) = strFxsrc
                Else
                    szSrc(nIdx) = strBFsrc
                End If
            End If
        Next
    End Sub

    Private Function ReformatLine(ByVal szline As String) As String
        Dim szFxLine As String = "", RmSplit() As String, nPos As Integer, sComSplit() As String, sComments As String, sOrigLine As String
        Dim sDirective As String
        sComments = ""
        sOrigLine = szline
        sDirective = ""
        Try
            If szline.StartsWith(";") Then 'Comment line - no change.
                Return "##NOCHANGE##"
            End If

            ' This is tested before the "=" check because "*=" also contains "=".
            If InStr(szline, "*=") > 0 Then 'org directive
                Return "##NOCHANGE##"
            End If

            If InStr(Split(szline, ";")(0), "=") > 0 Then
                'Line may contain both = and ;. split at ;
                nPos = InStr(szline, ";")
                If nPos > 0 Then
                    sComments = Mid(szline, nPos)
                    szline = Replace(szline, sComments, "")
                End If
                szFxLine = StripWhitespaces(szline)
                ' All spaces and tabs are removed, so "X = A + 1" comes out as X, tab, "= A+1".
                szFxLine = szFxLine.Replace(" ", "")
                szFxLine = szFxLine.Replace(vbTab, "")
                RmSplit = szFxLine.Split("=")
                ' If no "=" is left once the comment is removed, the original line is returned
                ' with vbCrLf appended.
                If RmSplit.GetUpperBound(0) < 1 Then
                    'Probably not an equate after all but still has = sign.
                    Return sOrigLine & vbCrLf
                End If
                If sComments = "" Then
                    szFxLine = Trim(RmSplit(0)) & vbTab & "= " & Trim(RmSplit(1))
                Else
                    szFxLine = Trim(RmSplit(0)) & vbTab & "= " & Trim(RmSplit(1)) & vbTab & Trim(sComments)
                End If
                Return szFxLine
            End If
            'Then what's left could contain one or more of : instruction, operand1, or operan2
            'if Instruction is a directive for the assembler then there are 2 or 3 operands
            If szline.Chars(0) >= "a" And szline.Chars(0) <= "z" Or _
               szline.Chars(0) >= "A" And szline.Chars(0) <= "Z" Then

                nPos = InStr(szline, ";")
                If nPos > 0 Then
                    sComments = Mid(szline, nPos)
                    szline = Replace(szline, sComments, "")
                End If
                szFxLine = StripWhitespaces(szline)
                ' StripWhitespaces has collapsed runs of spaces and tabs into single spaces, so
                ' the token count is the number of fields.
                RmSplit = szFxLine.Split(" ")
                'If the line was a comment only then return that - no change.
                Select Case RmSplit.GetUpperBound(0)
                    Case 0
                        'Could still be any of the above or a mnemonic only.
                        sDirective = AssemblerFunctions.ContainsDirective(szFxLine)

                        If sDirective = "##NODIRECTIVES##" Then
                            System.Diagnostics.Trace.WriteLine("one part")
                            If sComments = "" Then
                                szFxLine = Trim(RmSplit(0))
                            Else
                                ' Fewer fields get more tabs before the comment (3, 2, then 1), so
                                ' the comment starts further along on short lines.
                                szFxLine = Trim(RmSplit(0)) & vbTab & vbTab & vbTab & Trim(sComments)
                                sComments = ""
                            End If
                        Else
                            szFxLine = sDirective 'So far so good. All is the same
                        End If

                    Case 1
                        'Could still be any of the above or a mnemonic + 1 operand.
                        sDirective = AssemblerFunctions.ContainsDirective(szFxLine)
                        If sDirective = "##NODIRECTIVES##" Then
                            System.Diagnostics.Trace.WriteLine("two parts")
                            If sComments = "" Then
                                szFxLine = Trim(RmSplit(0)) & vbTab & Trim(RmSplit(1))
                            Else
                                szFxLine = Trim(RmSplit(0)) & vbTab & _
                                           Trim(RmSplit(1)) & vbTab & vbTab & Trim(sComments)
                                sComments = ""
                            End If
                        Else
                            szFxLine = sDirective 'So far so good. All is the same
                        End If
                    Case 2
                        System.Diagnostics.Trace.WriteLine("three parts")
                        sDirective = AssemblerFunctions.ContainsDirective(szFxLine)
                        If sDirective = "##NODIRECTIVES##" Then
                            'No assembler directives here to interpret.
                            If sComments = "" Then
                                szFxLine = Trim(RmSplit(0)) & vbTab & _
                                           Trim(RmSplit(1)) & vbTab & _
                                           Trim(RmSplit(2))
                            Else
                                szFxLine = Trim(RmSplit(0)) & vbTab & _
                                           Trim(RmSplit(1)) & vbTab & _
                                           Trim(RmSplit(2)) & vbTab & _
                                           Trim(sComments)
                                sComments = ""
                            End If
                        Else
                            szFxLine = sDirective
                        End If
                    Case Else
                        ' Four or more fields leave the line unchanged unless a directive result
                        ' comes back.
                        System.Diagnostics.Trace.WriteLine("too many parts")
                        sDirective = AssemblerFunctions.ContainsDirective(szFxLine)
                        If sDirective = "##NODIRECTIVES##" Then
                            'All comments - no change
                            Return "##NOCHANGE##"
                        Else
                            Return sDirective
                        End If
                End Select

                If sComments <> "" Then
                    'Move pointer to end of the code line to start the trailing comments
                    szFxLine &= vbTab & Trim(sComments)
                End If
                Return szFxLine
            End If

            'So, involves an assembly mnemonic that may take zero,one, or more arguments.
            'Starts with space or tab
            If szline.StartsWith(" ") Or szline.StartsWith(vbTab) Then
                nPos = InStr(szline, ";")
                If nPos > 0 Then
                    sComments = Mid(szline, nPos)
                    szline = Replace(szline, sComments, "")
                End If
                szFxLine = StripWhitespaces(szline)
                RmSplit = szFxLine.Split(" ")
                'If the line was a comment only then return that - no change.
                Select Case RmSplit.GetUpperBound(0)
                    Case 0
                        'Could still be any of the above or a mnemonic only.
                        sDirective = AssemblerFunctions.ContainsDirective(szFxLine)

                        If sDirective = "##NODIRECTIVES##" Then
                            System.Diagnostics.Trace.WriteLine("one part")

                            If sComments = "" Then
                                szFxLine = vbTab & Trim(RmSplit(0))
                            Else
                                szFxLine = vbTab & Trim(RmSplit(0)) & vbTab & vbTab & Trim(sComments)
                                sComments = ""
                            End If
                        Else
                            szFxLine = sDirective 'So far so good. All is the same
                        End If
                    Case 1
                        'Could still be any of the above or a mnemonic + 1 operand.
                        sDirective = AssemblerFunctions.ContainsDirective(szFxLine)
                        If sDirective = "##NODIRECTIVES##" Then
                            System.Diagnostics.Trace.WriteLine("two parts")
                            If sComments = "" Then
                                szFxLine = vbTab & Trim(RmSplit(0)) & vbTab & Trim(RmSplit(1))
                            Else
                                szFxLine = vbTab & Trim(RmSplit(0)) & vbTab & _
                                           Trim(RmSplit(1)) & vbTab & Trim(sComments)
                                sComments = ""
                            End If
                        Else
                            szFxLine = sDirective 'So far so good. All is the same
                        End If
                    Case 2
                        sDirective = AssemblerFunctions.ContainsDirective(szFxLine)
                        If sDirective = "##NODIRECTIVES##" Then
                            System.Diagnostics.Trace.WriteLine("three parts")
                            If sComments = "" Then
                                szFxLine = vbTab & Trim(RmSplit(0)) & vbTab & _
                                           Trim(RmSplit(1)) & vbTab & _
                                           Trim(RmSplit(2))
                            Else
                                szFxLine = vbTab & Trim(RmSplit(0)) & vbTab & _
                                           Trim(RmSplit(1)) & vbTab & _
                                           Trim(RmSplit(2)) & vbTab & Trim(sComments)
                                sComments = ""
                            End If
                        Else
                            szFxLine = sDirective
                        End If
                    Case Else
                        System.Diagnostics.Trace.WriteLine("too many parts")
                        sDirective = AssemblerFunctions.ContainsDirective(szFxLine)
                        If sDirective = "##NODIRECTIVES##" Then
                            'All comments - no change
                            Return "##NOCHANGE##"
                        Else
                            Return sDirective
                        End If
                End Select

                'Is there a comment at the last tab position +1?
                If sComments <> "" Then
                    'Move pointer to end of the code line to start the trailing comments
                    szFxLine &= vbTab & Trim(sComments)
                End If
                Return szFxLine
            End If
            'Default - echo line w/o change. line could be a CR
            Return "##NOCHANGE##"
        Catch ex As Exception
            ' On any exception szline is returned as it stands at that point. If its comment was
            ' already cut off, it is not put back.
            Return szline
        End Try

    End Function

    ''' <summary>
    ''' This follows the same layout rules as ReformatLine, but it returns line text instead of the
    ''' "##NOCHANGE##" sentinel and never calls AssemblerFunctions.ContainsDirective. Its Case Else
    ''' keeps the whitespace-collapsed line.
    ''' </summary>
    Private Function ReformatLineBAK(ByVal szline As String) As String
        Dim szFxLine As String = "", RmSplit() As String, nPos As Integer, sComSplit() As String, sComments As String, sOrigLine As String
        sComments = ""
        sOrigLine = szline
        Try
            If szline.StartsWith(";") Then 'Comment line - no change.
                Return szline
            End If

            If InStr(szline, "*=") > 0 Then 'org directive
                Return szline
            End If

            If InStr(szline, "=") > 0 Then
                'Line may contain both = and ;. split at ;
                nPos = InStr(szline, ";")
                If nPos > 0 Then
                    sComments = Mid(szline, nPos)
                    szline = Replace(szline, sComments, "")
                End If
                szFxLine = StripWhitespaces(szline)
                szFxLine = szFxLine.Replace(" ", "")
                szFxLine = szFxLine.Replace(vbTab, "")
                RmSplit = szFxLine.Split("=")
                If RmSplit.GetUpperBound(0) < 1 Then
                    'Probably not an equate after all but still has = sign.
                    Return sOrigLine & vbCrLf
                End If
                If sComments = "" Then
                    szFxLine = Trim(RmSplit(0)) & vbTab & "= " & Trim(RmSplit(1))
                Else
                    szFxLine = Trim(RmSplit(0)) & vbTab & "= " & Trim(RmSplit(1)) & vbTab & Trim(sComments)
                End If
                Return szFxLine
            End If
            'Then what's left could contain one or more of : instruction, operand1, or operan2
            'if Instruction is a directive for the assembler then there are 2 or 3 operands
            If szline.Chars(0) >= "a" And szline.Chars(0) <= "z" Or _
               szline.Chars(0) >= "A" And szline.Chars(0) <= "Z" Then

                nPos = InStr(szline, ";")
                If nPos > 0 Then
                    sComments = Mid(szline, nPos)
                    szline = Replace(szline, sComments, "")
                End If
                szFxLine = StripWhitespaces(szline)
                RmSplit = szFxLine.Split(" ")
                'If the line was a comment only then return that - no change.
                Select Case RmSplit.GetUpperBound(0)
                    Case 0
                        'Could still be any of the above or a mnemonic only.
                        System.Diagnostics.Trace.WriteLine("one part")
                        szFxLine = Trim(RmSplit(0))
                    Case 1
                        'Could still be any of the above or a mnemonic + 1 operand.
                        System.Diagnostics.Trace.WriteLine("two parts")
                        szFxLine = Trim(RmSplit(0)) & vbTab & Trim(RmSplit(1))
                    Case 2
                        System.Diagnostics.Trace.WriteLine("three parts")
                        'No assembler directives here to interpret.
                        szFxLine = Trim(RmSplit(0)) & vbTab & _
                                   Trim(RmSplit(1)) & vbTab & _
                                   Trim(RmSplit(2))
                    Case Else
                        System.Diagnostics.Trace.WriteLine("too many parts")
                End Select

                If sComments <> "" Then
                    'Move pointer to end of the code line to start the trailing comments
                    szFxLine &= vbTab & Trim(sComments)
                End If
                Return szFxLine
            End If

            'So, involves an assembly mnemonic that may take zero,one, or more arguments.
            'Starts with space or tab
            If szline.StartsWith(" ") Or szline.StartsWith(vbTab) Then
                nPos = InStr(szline, ";")
                If nPos > 0 Then
                    sComments = Mid(szline, nPos)
                    szline = Replace(szline, sComments, "")
                End If
                szFxLine = StripWhitespaces(szline)
                RmSplit = szFxLine.Split(" ")
                'If the line was a comment only then return that - no change.
                Select Case RmSplit.GetUpperBound(0)
                    Case 0
                        'Could still be any of the above or a mnemonic only.
                        System.Diagnostics.Trace.WriteLine("one part")
                        szFxLine = vbTab & Trim(RmSplit(0))
                    Case 1
                        'Could still be any of the above or a mnemonic + 1 operand.
                        System.Diagnostics.Trace.WriteLine("two parts")
                        szFxLine = vbTab & Trim(RmSplit(0)) & vbTab & Trim(RmSplit(1))
                    Case 2
                        System.Diagnostics.Trace.WriteLine("three parts")
                        'No assembler directives here to interpret.
                        szFxLine = vbTab & Trim(RmSplit(0)) & vbTab & _
                                   Trim(RmSplit(1)) & vbTab & _
                                   Trim(RmSplit(2))
                    Case Else
                        System.Diagnostics.Trace.WriteLine("too many parts")
                End Select

                'Is there a comment at the last tab position +1?
                If sComments <> "" Then
                    'Move pointer to end of the code line to start the trailing comments
                    szFxLine &= vbTab & Trim(sComments)
                End If
                Return szFxLine
            End If
            'Default - echo line w/o change. line could be a CR
            Return szline & vbCrLf
        Catch ex As Exception
            Return szline
        End Try

    End Function

    ''' <summary>
    ''' This collapses each run of whitespace, tabs included, into one space and drops leading and
    ''' trailing whitespace. Example: "  LDA  #$00  " gives "LDA #$00".
    ''' </summary>
    Public Function StripWhitespaces(ByVal szLine As String) As String
        Dim sXLine As String = szLine, sbldr As System.Text.StringBuilder, bX As Boolean, bY As Boolean
        sbldr = New System.Text.StringBuilder(sXLine.Length)
        For idx As Integer = 0 To sXLine.Length - 1
            bX = bY
            bY = Char.IsWhiteSpace(sXLine.Chars(idx))
            If Not bY Then
                ' bX says whether the previous character was whitespace. The Length check stops
                ' leading whitespace from producing a space. Trailing whitespace never produces
                ' one, because a space is added only before a non-whitespace character.
                If bX = True AndAlso sbldr.Length > 0 Then
                    sbldr.Append(Space(1))
                End If
                sbldr.Append(sXLine.Chars(idx))
            End If

        Next

        Return sbldr.ToString
    End Function

    ''' <summary>
    ''' This puts a space after the leading line number when none follows, so "10PRINT" becomes "10
    ''' PRINT". Every non-empty line is also trimmed.
    ''' </summary>
    Public Sub TidyCodeInsertSpace(ByVal szSrc() As String)
        Dim nIndex As Integer, nCharIdx As Integer, szTline As String
        Dim szLine As String
        For nIndex = 0 To szSrc.GetUpperBound(0)
            If szSrc(nIndex) <> "" Then
                nCharIdx = 0
                szTline = Trim(szSrc(nIndex))

                While nCharIdx < Len(szTline) AndAlso IsNumeric(szTline.Chars(nCharIdx))
                    nCharIdx += 1
                End While
                'nCharIdx now holds pos of first char after
                If nCharIdx < Len(szTline) AndAlso szTline.Chars(nCharIdx) <> " " Then
                    szSrc(nIndex) = szTline.Insert(nCharIdx, " ")
                Else
                    szSrc(nIndex) = szTline
                End If
            End If
        Next
    End Sub
#End Region

#Region "    CASE CHANGE FUNCTIONS"
    ''' <summary>
    ''' Options: 0 changes nothing. 1 and 4 give upper or lower case outside the first string
    ''' literal. 2 and 5 convert the whole line, literals included. 3 and 6 convert only inside the
    ''' first literal and leave code as is. Other values change nothing.
    ''' </summary>
    Public Sub TidyCodeWithOpts(ByVal szSrc() As String, ByVal nOpts As Integer)
        Select Case nOpts
            Case 0
            Case 1
                'CASE 1:ALL CODE APPEARS IN UPPER CASE.
                'parse code for first quote marks before changing to upper case. 
                Dim nQchar As Integer, i As Integer, nIdx As Integer
                Dim szLeadinText As String, szQuotedText As String, szTrailText As String
                Dim szLine As String
                nQchar = 0
                nIdx = 0
                For i = 0 To szSrc.GetUpperBound(0)
                    If szSrc(i) <> "" Then
                        szLine = szSrc(i)
                        nQchar = InStr(szLine, """", CompareMethod.Binary)
                        If nQchar > 0 Then  'First quote found
                            nIdx = nQchar
                            ' nQchar is 1-based, so as a 0-based index it points at the character
                            ' after the opening quote. The scan stops at the closing quote or at
                            ' the last character.
                            While Not szLine.Chars(nIdx) = """" And Not nIdx = Len(szLine) - 1
                                nIdx += 1
                            End While
                            szLeadinText = Left(szLine, nQchar)
                            szTrailText = Right(szLine, Len(szLine) - nIdx - 1)
                            ' Example: for `10 PRINT "hi" : a=1` (19 characters), nQchar is 10 and
                            ' nIdx is 12. The lead is the first 10 characters, up to and including
                            ' the opening quote. The quoted part is Mid from 11 for 3 characters,
                            ' "hi" plus the closing quote. The trail is the last 19 - 12 - 1 = 6
                            ' characters.
                            szQuotedText = Mid$(szLine, nQchar + 1, nIdx - nQchar + 1)
                            szLeadinText = szLeadinText.ToUpper
                            ' Any later literals lie in the trail and are converted along with it.
                            szTrailText = szTrailText.ToUpper
                            szLine = szLeadinText & szQuotedText & szTrailText
                            szSrc(i) = szLine
                        Else
                            szSrc(i) = szSrc(i).ToUpper
                        End If
                    End If
                Next
            Case 2
                'CASE 2:ALL CODE APPEARS IN UPPER CASE neglectiing string literals 
                Dim i As Integer
                For i = 0 To szSrc.GetUpperBound(0)
                    If szSrc(i) <> "" Then
                        szSrc(i) = szSrc(i).ToUpper
                    End If
                Next
            Case 3
                'CASE 3:Code appears in mixed case, outside string literals 
                Dim nQchar As Integer, i As Integer, nIdx As Integer
                Dim szLeadinText As String, szQuotedText As String, szTrailText As String
                Dim szLine As String
                For i = 0 To szSrc.GetUpperBound(0)
                    If szSrc(i) <> "" Then
                        'Parse for quoted text then change case for only leading text and trail end text
                        szLine = szSrc(i)
                        nQchar = InStr(szLine, """", CompareMethod.Binary)
                        If nQchar > 0 Then  'First quote found
                            nIdx = nQchar
                            While Not szLine.Chars(nIdx) = """" And Not nIdx = Len(szLine) - 1
                                nIdx += 1
                            End While
                            szLeadinText = Left(szLine, nQchar)
                            szTrailText = Right(szLine, Len(szLine) - nIdx - 1)
                            szQuotedText = Mid$(szLine, nQchar + 1, nIdx - nQchar + 1)
                            ' Only the text of the first literal changes here. Lines without
                            ' quotes are left as they are.
                            szQuotedText = szQuotedText.ToUpper
                            szLine = szLeadinText & szQuotedText & szTrailText
                            szSrc(i) = szLine
                        End If
                    End If
                Next
            Case 4 'Code appears in lower case, outside string literals 
                Dim nQchar As Integer, i As Integer, nIdx As Integer
                Dim szLeadinText As String, szQuotedText As String, szTrailText As String
                Dim szLine As String
                nQchar = 0
                nIdx = 0
                For i = 0 To szSrc.GetUpperBound(0)
                    If szSrc(i) <> "" Then
                        szLine = szSrc(i)
                        nQchar = InStr(szLine, """", CompareMethod.Binary)
                        If nQchar > 0 Then  'First quote found
                            nIdx = nQchar
                            While Not szLine.Chars(nIdx) = """" And Not nIdx = Len(szLine) - 1
                                nIdx += 1
                            End While
                            szLeadinText = Left(szLine, nQchar)
                            szTrailText = Right(szLine, Len(szLine) - nIdx - 1)
                            szQuotedText = Mid$(szLine, nQchar + 1, nIdx - nQchar + 1)
                            szLeadinText = szLeadinText.ToLower
                            szTrailText = szTrailText.ToLower
                            szLine = szLeadinText & szQuotedText & szTrailText
                            szSrc(i) = szLine
                        Else
                            szSrc(i) = szSrc(i).ToLower
                        End If
                    End If
                Next
            Case 5  'CASE 5:ALL CODE APPEARS IN LOWER CASE neglectiing string literals. (Code requires lower case for l.c. cpu instructions to run)
                Dim i As Integer
                For i = 0 To szSrc.GetUpperBound(0)
                    If szSrc(i) <> "" Then
                        szSrc(i) = szSrc(i).ToLower
                    End If
                Next
            Case 6 'CASE 6:Code appears in mixed case, outside string literals. (Code requires lower case for l.c. cpu instructions to run)
                Dim nQchar As Integer, i As Integer, nIdx As Integer
                Dim szLeadinText As String, szQuotedText As String, szTrailText As String
                Dim szLine As String
                For i = 0 To szSrc.GetUpperBound(0)
                    If szSrc(i) <> "" Then
                        'Parse for quoted text then change case for only leading text and trail end text
                        szLine = szSrc(i)
                        nQchar = InStr(szLine, """", CompareMethod.Binary)
                        If nQchar > 0 Then  'First quote found
                            nIdx = nQchar
                            While Not szLine.Chars(nIdx) = """" And Not nIdx = Len(szLine) - 1
                                nIdx += 1
                            End While
                            szLeadinText = Left(szLine, nQchar)
                            szTrailText = Right(szLine, Len(szLine) - nIdx - 1)
                            szQuotedText = Mid$(szLine, nQchar + 1, nIdx - nQchar + 1)
                            szQuotedText = szQuotedText.ToLower
                            szLine = szLeadinText & szQuotedText & szTrailText
                            szSrc(i) = szLine
                        End If
                    End If
                Next
        End Select
    End Sub
#End Region
End Class
