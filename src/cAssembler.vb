Option Compare Text

''' <summary>
''' The 6502 assembler behind the assembler and library windows. A line is
''' "label op operand ;comment": labels start in column 0 without a colon, "name = value" is an
''' equate and "*=" starts a section. Pass one sizes every line and collects the labels, pass two
''' resolves the equates that use later labels, pass three writes the bytes, one cPrg per section.
''' </summary>
Public Class cAssembler

    Private m_cInsts As Collection = GetInstructionList()
    Private m_cPrgs As New Collection           ' cPrg, one per *= section
    Private m_cLabels As New Collection         ' cLabel by name, from pass one
    Private m_cVars As New Collection           ' cAsmVar by name, the value in decimal once resolved
    ''' <summary>
    ''' Reset at the start of every pass, so a name defined in pass one is not reported as a
    ''' duplicate when pass two meets it again; ifdef also sees only names defined above it in the
    ''' current pass.
    ''' </summary>
    Private m_cDefined As Collection            ' names defined so far in this pass
    Private m_cProcs As Collection              ' CProcedure of a library source
    Private m_cIf As Stack(Of Boolean)          ' ifdef nesting, True while the block is assembled
    Private m_oPrg As cPrg
    Private m_oProc As CProcedure
    Private m_nPass As Integer
    Private m_nLineBytes As Integer
    Private m_bResolved As Boolean              ' False when the last expression used a name not yet known
    ''' <summary>
    ''' Indexed by source line and filled only in pass one, then kept for passes two and three, so
    ''' each instruction keeps the size it had when pass one fixed the label addresses; without it a
    ''' line that later turned zero page would shrink and shift every later label.
    ''' </summary>
    Private m_bAbs() As Boolean                 ' lines whose operand was unknown in pass one stay absolute
    Private m_szLibName As String
    Private m_szError As String
    Private m_szListing As String

    ''' <summary>
    ''' Assembles the editor text (or the file szFileName) and hands the sections to cLinker.Save
    ''' with szDestination. Returns 0 or the first gnErr code met.
    ''' </summary>
    Public Function Assemble(ByVal szDestination As String, ByVal szFileName As String) As Integer
        Dim nErr As Integer
        Dim oLinker As New cLinker

        ' Runs all three passes; linking, saving and the listing window happen only when every
        ' line assembled.
        nErr = AssembleSource(szFileName)
        If nErr = gnErrNoError Then
            If My.Settings.cfgGenAssyOutput Then
                oLinker.Link(m_cPrgs)
                oLinker.Save(szDestination)
            End If
            If My.Settings.cfgShowDisAss Then
                Dim oDump As New frmDisAss
                oDump.m_szBuffer = m_szListing
                oDump.Show()
            End If
        End If
        ' EndReport flags the error on FrmMain and hides the status label on both the success and
        ' the failure path.
        Return EndReport(nErr)
    End Function

    ''' <summary>
    ''' The address of a "*=" line, gnErrInvalidStartAddress for any other line.
    ''' </summary>
    Public Function GetStartAddress(ByVal szLine As String) As Integer
        ' Comment and blanks are removed first, so "*= $1001 ; start" becomes "*=$1001" and yields
        ' 4097.
        Dim szWork As String = NoSpace(StripComment(szLine))
        Dim nValue As Integer

        If Not szWork.StartsWith("*=") Then Return gnErrInvalidStartAddress
        ' Eval counts an unknown name as 0 and clears m_bResolved, so a start address that refers
        ' to a label not yet known is rejected instead of giving 0.
        If Eval(szWork.Substring(2), nValue) <> gnErrNoError Or Not m_bResolved Or nValue < 0 Or nValue > 65535 Then
            Return gnErrInvalidStartAddress
        End If
        Return nValue
    End Function

    ''' <summary>
    ''' Shows the BASIC loader of the sections of the last Assemble.
    ''' </summary>
    Public Sub GenerateBASIC()
        ' Uses the sections left by the most recent assembly, or the empty collection if nothing
        ' has been assembled yet.
        Dim oPreview As New frmPreview(m_cPrgs)
        oPreview.Show()
    End Sub

    ''' <summary>
    ''' Assembles a library source (CreateLibrary, *=, varblock =, StartProc ... EndProc) into
    ''' cfgLibPath\name.xml and the raw bytes into cfgLibPath\name.bin, as uselib reads them.
    ''' </summary>
    Public Function AssembleLibrary(ByVal szType As String) As Integer
        Dim nErr As Integer
        Dim oLibrary As New cLibrary
        Dim oLinker As New cLinker
        Dim oProc As CProcedure

        ' An empty file name makes AssembleSource read the active editor's text.
        nErr = AssembleSource("")
        If nErr = gnErrNoError Then
            ' The checks run in order and only the first one that fails is reported; an m_oProc
            ' still set after the last line means a StartProc was never closed.
            If m_szLibName = "" Then
                nErr = Fail(gnErrNoCreateLib, "No " & gszCreateLib & " line")
            ElseIf Not m_cVars.Contains(gszVarBlock) Then
                nErr = Fail(gnErrNoVarBlock, "No " & gszVarBlock & " = address line")
            ElseIf m_oProc IsNot Nothing Then
                nErr = Fail(gnErrNoProcEndProc, gszStartProc & " " & m_oProc.szProcName & " has no " & gszEndProc)
            ElseIf m_cProcs.Count = 0 Then
                nErr = Fail(gnErrNoProcedures, "No procedures (" & gszStartProc & " ... " & gszEndProc & ")")
            End If
            ' Fail only stores the message, so it is traced here.
            If nErr <> gnErrNoError Then FrmMain.oTrace.TraceError(m_szError)
        End If
        If nErr = gnErrNoError And My.Settings.cfgGenAssyOutput Then
            oLibrary.Name = m_szLibName
            ' Collection indices start at 1, so this is the first *= section.
            oLibrary.StartAddress = m_cPrgs(1).m_nStartAddress
            ' After a successful pass three every equate is resolved, because pass three fails on
            ' unknown names, so the stored value is a decimal string.
            oLibrary.VarBlockAddress = CInt(m_cVars(gszVarBlock).GetValue)
            For Each oProc In m_cProcs
                oLibrary.AddProcedure(oProc)
            Next
            oLibrary.Save()
            oLinker.Link(m_cPrgs)
            ' The linker buffer is cut to m_nSize so only the filled bytes are written.
            File.WriteAllBytes(My.Settings.cfgLibPath & "\" & m_szLibName & ".bin", oLinker.m_byBuffer.Take(oLinker.m_nSize).ToArray())
            FrmMain.oTrace.Trace("Library " & m_szLibName & " written to " & My.Settings.cfgLibPath)
        End If
        Return EndReport(nErr)
    End Function

    Private Function AssembleSource(ByVal szFileName As String) As Integer
        Dim szLines() As String
        Dim i As Integer
        Dim nErr As Integer

        FrmMain.m_bPrgError = False
        FrmMain.m_bHalt = False
        If My.Settings.cfgClearStatus = True Then FrmMain.oTrace.Clear()
        FrmMain.oTrace.Trace("Generation started")
        FrmMain.ToolStripStatusLabel1.Text = "Generating..."
        FrmMain.ToolStripStatusLabel1.Visible = True

        If szFileName = "" Then
            szLines = GetEditor().txtProgram.Lines
        ElseIf File.Exists(szFileName) Then
            szLines = File.ReadAllLines(szFileName)
        Else
            FrmMain.oTrace.TraceError("File not found: " & szFileName)
            Return gnTempFileNotFound
        End If

        ' One flag per line (with one spare entry), reset for each assembly rather than for each
        ' pass.
        ReDim m_bAbs(szLines.Length)
        ' Labels and equates survive across passes so later passes can use names that were defined
        ' further down in the source.
        m_cLabels = New Collection
        m_cVars = New Collection
        ' Sections, procedures, the ifdef stack and the listing are rebuilt every pass, so only
        ' the results of pass three remain afterwards.
        For m_nPass = gnAssemblyPassOne To gnAssemblyPassThree
            m_cPrgs = New Collection
            m_cDefined = New Collection
            m_cProcs = New Collection
            m_cIf = New Stack(Of Boolean)
            m_oPrg = Nothing
            m_oProc = Nothing
            m_szLibName = ""
            m_szListing = ""
            For i = 0 To szLines.GetUpperBound(0)
                m_nLineBytes = 0
                ' Assembly stops at the first failing line, and the trace shows its 1-based line
                ' number.
                nErr = AssembleLine(szLines(i), i)
                If nErr <> gnErrNoError Then
                    FrmMain.oTrace.TraceError(String.Format("Line {0}: {1} ({2})", i + 1, m_szError, Trim(szLines(i))))
                    Return nErr
                End If
                ' Only lines that emitted bytes appear in the listing.
                If m_nLineBytes > 0 Then AddToListing(szLines(i))
            Next
        Next
        If m_cPrgs.Count = 0 Then
            FrmMain.oTrace.TraceError("No start address (*=)")
            Return gnErrNoStartAddress
        End If
        Return gnErrNoError
    End Function

    Private Function EndReport(ByVal nErr As Integer) As Integer
        If nErr = gnErrNoError Then
            FrmMain.oTrace.Trace("Generation finished")
        Else
            FrmMain.m_bPrgError = True
            FrmMain.oTrace.Trace("Generation finished with error(s)")
        End If
        FrmMain.ToolStripStatusLabel1.Visible = False
        Return nErr
    End Function

    ''' <summary>
    ''' The program window that asked: the active MDI child of FrmMain, else the default instance
    ''' (as cVIC20Prg does).
    ''' </summary>
    Private Function GetEditor() As frmProgram
        ' Only a program window counts; any other active child falls back to the default
        ' frmProgram instance.
        If TypeOf FrmMain.ActiveMdiChild Is frmProgram Then Return CType(FrmMain.ActiveMdiChild, frmProgram)
        Return frmProgram
    End Function

    Private Function AssembleLine(ByVal szLine As String, ByVal nLine As Integer) As Integer
        ' The comment is stripped while respecting quotes before any parsing, so a ';' inside text
        ' survives.
        Dim szRest As String = StripComment(szLine).TrimEnd()
        Dim szLabel As String = ""
        Dim szOp As String
        Dim szWork As String
        Dim nValue As Integer
        Dim nEq As Integer
        Dim nErr As Integer

        If szRest.Trim() = "" Then Return gnErrNoError

        ' Conditional assembly: ifdef name / else / endif
        szWork = szRest
        ' The first token is examined before label handling, so ifdef, else and endif work whether
        ' or not they start in column 0.
        szOp = NextToken(szWork)
        ' Outside any block every line is assembled; inside one the top of the stack decides.
        Dim bActive As Boolean = m_cIf.Count = 0 OrElse m_cIf.Peek
        Select Case szOp
            Case gszCondIF
                ' A block nested in an inactive block is always inactive. Otherwise it is active
                ' only if the name was defined earlier in this pass, for example after "FOO = 1".
                m_cIf.Push(bActive AndAlso m_cDefined.Contains(szWork))
                Return gnErrNoError
            Case gszCondElse, gszCondEndif
                If m_cIf.Count = 0 Then Return Fail(gnErrInvalidInstruction, szOp & " without " & gszCondIF)
                bActive = Not m_cIf.Pop
                ' else inverts the popped state but stays inactive when the enclosing block is
                ' inactive. With an inactive outer block the inner ifdef pushed False; Not False
                ' is True, and True AndAlso the outer False gives False.
                If szOp = gszCondElse Then m_cIf.Push(bActive AndAlso (m_cIf.Count = 0 OrElse m_cIf.Peek))
                Return gnErrNoError
        End Select
        ' Inside an inactive block, equates and labels are skipped as well, so they are not
        ' defined.
        If Not bActive Then Return gnErrNoError

        ' Origin: *=address starts a new section
        szWork = NoSpace(szRest)
        If szWork.StartsWith("*=") Then
            If Eval(szWork.Substring(2), nValue) <> gnErrNoError Or Not m_bResolved Or nValue < 0 Or nValue > 65535 Then
                Return Fail(gnErrInvalidStartAddress, "Invalid start address")
            End If
            ' Each *= opens a new section, and PC continues from that section's own start.
            m_oPrg = New cPrg(nValue)
            m_cPrgs.Add(m_oPrg)
            Return gnErrNoError
        End If

        ' Equate: name = value in column 0
        nEq = InStr(szRest, "=")
        ' An equate needs a non-blank column 0, a valid name before the '=', and exactly one '='.
        ' Lines that fail any of these fall through to label and op handling.
        If nEq > 0 AndAlso Not Char.IsWhiteSpace(szRest(0)) AndAlso IsName(Left(szRest, nEq - 1).Trim()) AndAlso szRest.Split("="c).Length = 2 Then
            szLabel = Left(szRest, nEq - 1).Trim()
            nErr = Eval(Mid(szRest, nEq + 1), nValue)
            If nErr <> gnErrNoError Then Return nErr
            If Not Define(szLabel) Then Return gnErrInvalidVarLabel
            If m_cVars.Contains(szLabel) Then m_cVars.Remove(szLabel)
            ' Resolved equates store their value as a decimal string, so "SCREEN = $0400" stores
            ' "1024". Unresolved ones keep the expression text and are evaluated again in the next
            ' pass.
            Dim oVar As New cAsmVar(szLabel, If(m_bResolved, CStr(nValue), Mid(szRest, nEq + 1)))
            oVar.Resolved = m_bResolved
            m_cVars.Add(oVar, szLabel)
            Return gnErrNoError
        End If

        ' Label in column 0, unless it is an op written there
        szWork = szRest
        ' A word in column 0 is a label unless it is a mnemonic or a directive, so "lda #1"
        ' written at column 0 still assembles as an instruction.
        If Not Char.IsWhiteSpace(szRest(0)) AndAlso Not IsOp(szOp) Then
            szLabel = NextToken(szWork)
            If Not IsName(szLabel) Then Return Fail(gnErrInvalidVarLabel, "Invalid label " & szLabel)
            If Not Define(szLabel) Then Return gnErrInvalidVarLabel
            ' Labels are recorded only in pass one, at the PC of that moment; m_bAbs keeps later
            ' passes emitting the same sizes so these addresses stay valid.
            If m_nPass = gnAssemblyPassOne Then m_cLabels.Add(New cLabel(szLabel, PC), szLabel)
        End If
        ' Without a label this reads the same first token again from the unchanged text.
        szOp = NextToken(szWork)

        Select Case szOp
            Case ""
                Return gnErrNoError
            Case gszCreateLib
                ' The rest of the line is taken as the name and stored before it is checked.
                m_szLibName = szWork
                If Not IsName(szWork) Then Return Fail(gnErrInvalidLibraryName, "Invalid library name " & szWork)
                Return gnErrNoError
            Case gszStartProc
                Return StartProc(szWork)
            Case gszEndProc
                If m_oProc Is Nothing Then Return Fail(gnErrNoProcEndProc, gszEndProc & " without " & gszStartProc)
                ' Procedures are keyed by name; StartProc has already rejected duplicates within
                ' this pass.
                m_cProcs.Add(m_oProc, m_oProc.szProcName)
                m_oProc = Nothing
                Return gnErrNoError
        End Select

        ' Both directives and instructions emit into m_oPrg, so a section must be open.
        If m_oPrg Is Nothing Then Return Fail(gnErrNoStartAddress, "No start address (*=) before the code")
        Select Case szOp
            Case "byte", "word", "fltp", "text", gszDIncBin
                Return Directive(szOp, szWork)
            Case Else
                ' Blanks are removed from the operand, so "( $fb ), y" parses as "($fb),y".
                Return Instruction(szOp, NoSpace(szWork), nLine)
        End Select
    End Function

    Private Function Instruction(ByVal szOp As String, ByVal szArg As String, ByVal nLine As Integer) As Integer
        Dim nMode As eADDR_MODE
        Dim oInst As cInstruction = Nothing
        Dim nValue As Integer
        Dim nErr As Integer
        Dim szUp As String = szArg.ToUpper

        ' A mode of -1 matches any form, so this only checks that the mnemonic exists.
        If FindInst(szOp, -1) Is Nothing Then Return Fail(gnErrInvalidInstruction, "Unknown instruction " & szOp)

        If szUp = "" Or szUp = "A" Then
            ' "asl a" takes the accumulator form where one exists; a mnemonic without it, such as
            ' nop, becomes implied.
            nMode = If(FindInst(szOp, eADDR_MODE.AM_ACCUMULATOR) Is Nothing, eADDR_MODE.AM_IMPLIED, eADDR_MODE.AM_ACCUMULATOR)
            szArg = ""
        ElseIf szUp.StartsWith("#") Then
            nMode = eADDR_MODE.AM_IMMEDIATE : szArg = szArg.Substring(1)
        ElseIf szUp.StartsWith("(") And szUp.EndsWith(",X)") Then
            nMode = eADDR_MODE.AM_PRE_IND_X : szArg = Mid(szArg, 2, szArg.Length - 4)
        ElseIf szUp.StartsWith("(") And szUp.EndsWith("),Y") Then
            nMode = eADDR_MODE.AM_POST_IND_Y : szArg = Mid(szArg, 2, szArg.Length - 4)
        ElseIf szUp.StartsWith("(") And szUp.EndsWith(")") Then
            nMode = eADDR_MODE.AM_INDIRECT : szArg = Mid(szArg, 2, szArg.Length - 2)
        ElseIf szUp.EndsWith(",X") Then
            nMode = eADDR_MODE.AM_ABSOLUTE_X : szArg = Left(szArg, szArg.Length - 2)
        ElseIf szUp.EndsWith(",Y") Then
            nMode = eADDR_MODE.AM_ABSOLUTE_Y : szArg = Left(szArg, szArg.Length - 2)
        ElseIf FindInst(szOp, eADDR_MODE.AM_RELATIVE) IsNot Nothing Then
            nMode = eADDR_MODE.AM_RELATIVE
        Else
            nMode = eADDR_MODE.AM_ABSOLUTE
        End If

        ' With no operand, nValue stays 0 and the value counts as known.
        m_bResolved = True
        If szArg <> "" Then nErr = Eval(szArg, nValue)
        If nErr <> gnErrNoError Then Return nErr

        ' A known value below 256 takes the zero page form where the opcode has one
        If m_nPass = gnAssemblyPassOne And Not m_bResolved Then m_bAbs(nLine) = True
        ' A known value below 256 picks the zero page variant: "lda $20" and "lda $0020" both
        ' become 2 bytes, while "lda $0120" stays absolute.
        If Not m_bAbs(nLine) And nValue >= 0 And nValue < 256 Then
            Select Case nMode
                Case eADDR_MODE.AM_ABSOLUTE : oInst = FindInst(szOp, eADDR_MODE.AM_ZERO_PAGE)
                Case eADDR_MODE.AM_ABSOLUTE_X : oInst = FindInst(szOp, eADDR_MODE.AM_ZERO_PAGE_X)
                Case eADDR_MODE.AM_ABSOLUTE_Y : oInst = FindInst(szOp, eADDR_MODE.AM_ZERO_PAGE_Y)
            End Select
        End If
        If oInst Is Nothing Then oInst = FindInst(szOp, nMode)
        If oInst Is Nothing Then Return Fail(gnErrInvalidAddrMode, "Invalid addressing mode for " & szOp)

        ' The opcode is emitted first, so PC already points at the operand byte when the branch
        ' offset is computed.
        Emit(oInst.GetOpCode)
        If nMode = eADDR_MODE.AM_RELATIVE Then
            ' The offset is taken from the address after the 2-byte branch. A branch at $1000 to
            ' $1000 gives $1000 - ($1001 + 1) = -2.
            nValue -= PC + 1
            ' Unknown targets in early passes are not range-checked; their bytes are discarded
            ' when the next pass rebuilds the sections.
            If m_bResolved And (nValue < -128 Or nValue > 127) Then Return Fail(gnErrInvalidBranch, "Branch out of range (" & nValue & " bytes)")
        ElseIf m_bResolved And (nValue < 0 Or nValue >= 256 ^ (oInst.GetNumBytes - 1)) Then
            Return Fail(gnErrInvalidOperand, "Operand out of range")
        End If
        ' The operand is written low byte first; Emit keeps only the low 8 bits, so the offset -2
        ' is stored as $FE.
        If oInst.GetNumBytes > 1 Then Emit(nValue)
        If oInst.GetNumBytes > 2 Then Emit(nValue >> 8)
        Return gnErrNoError
    End Function

    ''' <summary>
    ''' byte/word/fltp take a comma list, text a quoted string (as screen codes), incbin a quoted
    ''' file name.
    ''' </summary>
    Private Function Directive(ByVal szOp As String, ByVal szArg As String) As Integer
        Dim szItem As String
        Dim nValue As Integer
        Dim dValue As Double
        Dim byF(4) As Byte
        Dim i As Integer
        Dim nErr As Integer

        Select Case szOp
            Case "text", gszDIncBin
                ' The argument must start and end with the same quote character, either single or
                ' double.
                If szArg.Length < 2 OrElse (szArg(0) <> "'"c And szArg(0) <> """"c) OrElse szArg(szArg.Length - 1) <> szArg(0) Then
                    Return If(szOp = "text", Fail(gnInvalidCharValue, "Invalid text"), Fail(gnIncBinInvalidParams, "Invalid " & gszDIncBin & " file name"))
                End If
                szArg = Mid(szArg, 2, szArg.Length - 2)
                If szOp = gszDIncBin Then
                    If Not File.Exists(szArg) Then Return Fail(gnIncBinFileNotFound, "File not found: " & szArg)
                    ' The file is rejected when its bytes, as counted by GetFileSize, would run
                    ' past address 65535.
                    If PC + GetFileSize(szArg) > 65536 Then Return Fail(gnIncBinFileTooLarge, "File too large: " & szArg)
                    For Each b As Byte In File.ReadAllBytes(szArg)
                        Emit(b)
                    Next
                    Return gnErrNoError
                End If
                ' Letters are upper-cased, then codes 64 to 95 are shifted down by 64: "A" (65)
                ' becomes 1 and "@" becomes 0, while a space (32) stays 32.
                For Each c As Char In szArg.ToUpper
                    nValue = AscW(c)
                    If nValue > 127 Then Return Fail(gnInvalidCharValue, "Invalid character " & c)
                    Emit(If(nValue >= 64 And nValue < 96, nValue - 64, nValue))
                Next
                Return gnErrNoError
        End Select

        ' Every comma-separated item is evaluated on its own; an empty item, as after a trailing
        ' comma, fails in Eval as a missing value.
        For Each szItem In szArg.Split(","c)
            Select Case szOp
                Case "byte", "word"
                    nErr = Eval(szItem, nValue)
                    If nErr <> gnErrNoError Then Return nErr
                    ' Unresolved items still emit a placeholder, so the line has the same size in
                    ' every pass.
                    If m_bResolved And (nValue < 0 Or nValue >= If(szOp = "byte", 256, 65536)) Then
                        Return Fail(If(szOp = "byte", gnInvalidByteValue, gnInvalidWordValue), "Invalid " & szOp & " value " & Trim(szItem))
                    End If
                    Emit(nValue)
                    ' A word is stored low byte first.
                    If szOp = "word" Then Emit(nValue >> 8)
                Case "fltp"
                    ' The invariant culture keeps '.' as the decimal separator on any locale. The
                    ' item is parsed as a plain number, not as an expression.
                    If Not Double.TryParse(szItem, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dValue) Then
                        Return Fail(gnInvalidFloatValue, "Invalid float value " & Trim(szItem))
                    End If
                    ' FloatToBytes fills five bytes, which are emitted in array order.
                    FloatToBytes(dValue, byF(0), byF(1), byF(2), byF(3), byF(4))
                    For i = 0 To 4
                        Emit(byF(i))
                    Next
            End Select
        Next
        Return gnErrNoError
    End Function

    ''' <summary>
    ''' StartProc name(type, ...) with the types byte, word, string and float; no list, or (), for
    ''' none.
    ''' </summary>
    Private Function StartProc(ByVal szArg As String) As Integer
        Dim nOpen As Integer = InStr(szArg, "(")
        Dim szName As String = Trim(If(nOpen > 0, Left(szArg, nOpen - 1), szArg))
        Dim szType As String

        ' A StartProc that is still open blocks a new one.
        If m_oProc IsNot Nothing Then Return Fail(gnErrNoProcEndProc, gszStartProc & " " & m_oProc.szProcName & " has no " & gszEndProc)
        If Not IsName(szName) Then Return Fail(gnErrInvalidProcName, "Invalid procedure name " & szName)
        If m_cProcs.Contains(szName) Then Return Fail(gnErrDuplicateProcName, "Duplicate procedure " & szName)
        If m_oPrg Is Nothing Then Return Fail(gnErrNoStartAddress, "No start address (*=) before the code")
        m_oProc = New CProcedure
        m_oProc.szProcName = szName
        ' The procedure's address is the PC at its StartProc line.
        m_oProc.nAddress = PC
        If nOpen = 0 Then Return gnErrNoError
        If Not szArg.EndsWith(")") Then Return Fail(gnErrInvalidProcArgs, "Invalid procedure arguments")
        ' This takes the text between the parentheses: for "p(byte)", nOpen is 2 and Mid(3, 4)
        ' gives "byte".
        szArg = Mid(szArg, nOpen + 1, szArg.Length - nOpen - 1)
        If Trim(szArg) = "" Then Return gnErrNoError
        For Each szType In szArg.Split(","c)
            ' The bound is checked before writing, so the number of parameters is limited by the
            ' size of the nParams array.
            If m_oProc.nParamCount > m_oProc.nParams.GetUpperBound(0) Then Return Fail(gnErrInvalidProcArgs, "Too many arguments")
            Select Case Trim(szType)
                Case gszParamByte : m_oProc.nParams(m_oProc.nParamCount) = gnProcParamByte
                Case gszParamWord : m_oProc.nParams(m_oProc.nParamCount) = gnProcParamWord
                Case gszParamString : m_oProc.nParams(m_oProc.nParamCount) = gnProcParamString
                Case gszParamFloat : m_oProc.nParams(m_oProc.nParamCount) = gnProcParamFloat
                Case Else : Return Fail(gnErrInvalidProcArgs, "Invalid argument type " & Trim(szType))
            End Select
            m_oProc.nParamCount += 1
        Next
        Return gnErrNoError
    End Function

    ''' <summary>
    ''' Evaluates terms joined by + - * / from left to right. A term is $hex, %bin, @oct, decimal
    ''' or a name; before the last pass an unknown name counts 0 and clears m_bResolved.
    ''' </summary>
    Private Function Eval(ByVal szExpr As String, ByRef nValue As Integer) As Integer
        Dim szTerm As String
        Dim nTerm As Integer
        Dim nStart As Integer = 0
        Dim cOp As Char = "+"c
        Dim i As Integer
        Dim nErr As Integer

        ' Blanks are removed, and m_bResolved starts out True for every expression.
        szExpr = NoSpace(szExpr)
        m_bResolved = True
        nValue = 0
        If szExpr = "" Then Return Fail(gnErrInvalidExpression, "Missing value")
        ' The loop runs one past the end so the final term is closed at i = Length.
        For i = 0 To szExpr.Length
            ' An operator at position 0 does not split the expression, which lets a leading '-'
            ' belong to the first term.
            If i = szExpr.Length OrElse ("+-*/".IndexOf(szExpr(i)) >= 0 And i > 0) Then
                szTerm = szExpr.Substring(nStart, i - nStart)
                ' Only the first term can begin with '-', so "-5+3" gives -5 + 3 = -2.
                If szTerm.StartsWith("-") Then
                    nErr = Term(szTerm.Substring(1), nTerm)
                    nTerm = -nTerm
                Else
                    nErr = Term(szTerm, nTerm)
                End If
                If nErr <> gnErrNoError Then Return nErr
                ' Operators apply strictly left to right with no precedence: "2+3*4" gives (2+3)*4
                ' = 20.
                Select Case cOp
                    Case "+"c : nValue += nTerm
                    Case "-"c : nValue -= nTerm
                    Case "*"c : nValue *= nTerm
                    Case "/"c
                        ' An unresolved divisor counts as 0; the division is skipped instead of
                        ' failing, and the next pass evaluates the expression again.
                        If nTerm = 0 And m_bResolved Then Return Fail(gnErrInvalidExpression, "Division by zero")
                        If nTerm <> 0 Then nValue \= nTerm
                End Select
                If i < szExpr.Length Then cOp = szExpr(i)
                nStart = i + 1
            End If
        Next
        Return gnErrNoError
    End Function

    Private Function Term(ByVal szTerm As String, ByRef nTerm As Integer) As Integer
        nTerm = 0
        Try
            ' An empty term gets a blank as its first character so indexing does not throw, and it
            ' falls through to Case Else.
            Select Case If(szTerm = "", " "c, szTerm(0))
                Case "$"c : nTerm = Convert.ToInt32(szTerm.Substring(1), 16)
                Case "%"c : nTerm = Convert.ToInt32(szTerm.Substring(1), 2)
                Case "@"c : nTerm = Convert.ToInt32(szTerm.Substring(1), 8)
                ' Bad digits or an overflow make Convert throw, and the handler below turns that
                ' into "Invalid number"; "$1G" ends there, for example.
                Case "0"c To "9"c : nTerm = Convert.ToInt32(szTerm, 10)
                Case Else
                    ' Resolved equates are looked up before labels, so an equate wins over a label
                    ' with the same name.
                    If m_cVars.Contains(szTerm) AndAlso m_cVars(szTerm).Resolved Then
                        nTerm = CInt(m_cVars(szTerm).GetValue)
                    ElseIf m_cLabels.Contains(szTerm) Then
                        nTerm = CType(m_cLabels(szTerm), cLabel).GetAddress
                    ElseIf m_nPass < gnAssemblyPassThree And IsName(szTerm) Then
                        m_bResolved = False
                    ElseIf IsName(szTerm) Then
                        Return Fail(gnErrInvalidVarLabel, "Undefined label " & szTerm)
                    Else
                        Return Fail(gnErrInvalidExpression, "Invalid value " & szTerm)
                    End If
            End Select
        Catch ex As Exception
            Return Fail(gnErrInvalidOperand, "Invalid number " & szTerm)
        End Try
        Return gnErrNoError
    End Function

    Private Function FindInst(ByVal szOp As String, ByVal nMode As Integer) As cInstruction
        Dim oInst As cInstruction
        For Each oInst In m_cInsts
            ' The first entry in list order wins; under Option Compare Text the mnemonic match
            ' ignores case.
            If oInst.GetMnemonic = szOp And (nMode < 0 Or oInst.GetAddrMode = nMode) Then Return oInst
        Next
        Return Nothing
    End Function

    Private Function IsOp(ByVal szWord As String) As Boolean
        Select Case szWord
            Case "byte", "word", "text", "fltp", gszDIncBin, gszCreateLib, gszStartProc, gszEndProc
                Return True
        End Select
        Return FindInst(szWord, -1) IsNot Nothing
    End Function

    Private Function IsName(ByVal szName As String) As Boolean
        ' The first character must be a letter or '_' and the rest letters, digits or '_';
        ' Char.IsLetter also accepts non-ASCII letters.
        Return szName <> "" AndAlso (Char.IsLetter(szName(0)) Or szName(0) = "_"c) AndAlso szName.All(Function(c) Char.IsLetterOrDigit(c) Or c = "_"c)
    End Function

    ''' <summary>
    ''' Records a label or equate name for this pass; False (with the message) if it is taken.
    ''' </summary>
    Private Function Define(ByVal szName As String) As Boolean
        ' Collection keys ignore case, so "Loop" and "LOOP" count as the same name.
        If m_cDefined.Contains(szName) Then
            Fail(gnErrInvalidVarLabel, "Duplicate name " & szName)
            Return False
        End If
        m_cDefined.Add(szName, szName)
        Return True
    End Function

    Private Function Fail(ByVal nErr As Integer, ByVal szMessage As String) As Integer
        ' Only the latest message is kept; callers trace it.
        m_szError = szMessage
        Return nErr
    End Function

    ''' <summary>
    ''' The address of the next byte; 0 before the first *=.
    ''' </summary>
    Private ReadOnly Property PC As Integer
        Get
            If m_oPrg Is Nothing Then Return 0
            ' For a section starting at $1000 that already holds 3 bytes, PC is $1003.
            Return m_oPrg.m_nStartAddress + m_oPrg.m_nSize
        End Get
    End Property

    Private Sub Emit(ByVal nByte As Integer)
        ' Values outside 0 to 255 wrap to their low byte, which is how the high byte from "nValue
        ' >> 8" and negative branch offsets are stored.
        m_oPrg.AddByte(CByte(nByte And &HFF))
        m_nLineBytes += 1
    End Sub

    Private Sub AddToListing(ByVal szLine As String)
        Dim szBytes As String = ""
        Dim i As Integer
        ' The current line's bytes are the last m_nLineBytes bytes of the section buffer.
        For i = m_oPrg.m_nSize - m_nLineBytes To m_oPrg.m_nSize - 1
            szBytes &= m_oPrg.m_byBuffer(i).ToString("X2") & " "
        Next
        ' The listing line shows the line's start address, its bytes padded to 10 columns (three
        ' bytes fit), then the source, as in "1000   A9 01      lda #1".
        m_szListing &= (PC - m_nLineBytes).ToString("X4") & "   " & szBytes.PadRight(10) & szLine.Trim() & vbCrLf
    End Sub

    Private Function StripComment(ByVal szLine As String) As String
        ' A Char set to Nothing is the null character, which here means "not inside quotes".
        Dim cQuote As Char = Nothing
        Dim i As Integer
        For i = 0 To szLine.Length - 1
            If cQuote <> Nothing Then
                If szLine(i) = cQuote Then cQuote = Nothing
            ElseIf szLine(i) = "'"c Or szLine(i) = """"c Then
                cQuote = szLine(i)
            ElseIf szLine(i) = ";"c Then
                Return szLine.Substring(0, i)
            End If
        Next
        Return szLine
    End Function

    Private Function NoSpace(ByVal szText As String) As String
        ' Spaces and tabs are removed everywhere in the text, including inside quotes.
        Return szText.Replace(" ", "").Replace(vbTab, "")
    End Function

    ''' <summary>
    ''' Returns the text up to the first space or tab (empty for an empty line) and, through the
    ''' ByRef argument, leaves the trimmed remainder.
    ''' </summary>
    Private Function NextToken(ByRef szRest As String) As String
        Dim n As Integer
        szRest = szRest.TrimStart()
        n = szRest.IndexOfAny(New Char() {" "c, ControlChars.Tab})
        If n < 0 Then n = szRest.Length
        NextToken = szRest.Substring(0, n)
        szRest = szRest.Substring(n).Trim()
    End Function

End Class
