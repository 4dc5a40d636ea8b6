''' <summary>
''' The 6502 assembler behind the assembler and library windows, through frmProgram's menus where
''' they need no dialog, and through cAssembler as those menus call it.
''' </summary>
Public Class AssemblerTests
    Implements IDisposable


    ''' <summary>
    ''' Expected bytes of the SAMPLEHelloWorld program assembled at $1400, 30 in all; the file tests
    ''' put the load address 0, $14 in front of them.
    ''' </summary>
    Private Shared ReadOnly HelloBytes As Byte() = {&HA2, 0, &HBD, &H11, &H14, &HC9, 0, &HF0, 7, &H9D, 0, &H1E, &HE8, &H4C, 2, &H14, &H60,
        8, 5, &HC, &HC, &HF, &H20, &H17, &HF, &H12, &HC, 4, &H21, 0}

    ' The window that asks, opened as File > New Assembler Program opens one.
    Private m_oEditor As frmProgram

    ''' <summary>
    ''' Opens the editor only on first use, so tests that never touch it (such as the cAssembler
    ''' calls in SysCallHeaderAssemblesInFrontOfTheProgram before its editor step) open no window.
    ''' </summary>
    Private ReadOnly Property Editor As frmProgram
        Get
            If m_oEditor Is Nothing Then m_oEditor = OpenEditor("ASSY")
            Return m_oEditor
        End Get
    End Property

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so every test that used
    ''' Editor gets its own window, closed here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If m_oEditor IsNot Nothing Then CloseEditor(m_oEditor)
    End Sub

    Private Sub LoadHelloWorld()
        ' The text is emptied first so that the loaded sample does not mix with what an earlier
        ' step left in the editor.
        Editor.txtProgram.Text = ""
        Assert.True(New CTestProgs(Editor.txtProgram).SelectTestProgram("SAMPLEHelloWorld"))
    End Sub

    ''' <summary>
    ''' Assemble is given only the destination, not the source, so the text has to be put in the
    ''' editor before it is called; the returned code is 0 on success or a negative error code.
    ''' </summary>
    Private Function Asm(ByVal szText As String, Optional ByVal szDest As String = "prg") As Integer
        Editor.txtProgram.Text = szText
        Return New cAssembler().Assemble(szDest, "")
    End Function

    ''' <summary>
    ''' Reads a copy of the emulator RAM shared with the main form, so results from PRGMEM builds
    ''' and the To Memory menu can be checked by address.
    ''' </summary>
    Private Shared Function Ram(ByVal nStart As Integer, ByVal nCount As Integer) As Byte()
        Return My.Forms.FrmMain.m_oMemory.m_byRAM.Skip(nStart).Take(nCount).ToArray()
    End Function

    <Fact>
    Public Sub HelloWorldGoesToPrgFileAndToMemory()
        LoadHelloWorld()
        ' Turning cfgShowDisAss on makes the build open a frmDisAss window, which is checked
        ' below; Finally turns it off again even when Assemble fails.
        My.Settings.cfgShowDisAss = True
        Try
            Assert.Equal(0, New cAssembler().Assemble("AUTOPRGFILE", ""))
        Finally
            My.Settings.cfgShowDisAss = False
        End Try
        ' The file is the little-endian load address $1400 (0, $14) followed by the program bytes.
        Assert.Equal(New Byte() {0, &H14}.Concat(HelloBytes), File.ReadAllBytes(AutoPrg))
        Dim fDump As frmDisAss = Application.OpenForms.OfType(Of frmDisAss).Last
        Assert.Contains("1400   A2 00", fDump.m_szBuffer)
        fDump.Close()

        ' Clearing 64 bytes at $1400 first means the check below can only pass if the menu wrote
        ' the bytes, not if an earlier test left them there.
        Array.Clear(My.Forms.FrmMain.m_oMemory.m_byRAM, &H1400, 64)
        Editor.ToMemoryToolStripMenuItem1.PerformClick()
        Assert.Equal(HelloBytes, Ram(&H1400, HelloBytes.Length))
        Assert.Contains("Generation finished", My.Forms.FrmMain.txtTrace.Text)
    End Sub

    ' Generate .p00 asks for the name and the file in two dialogs; the timer answers them.
    <Fact>
    Public Sub HelloWorldGoesToP00File()
        Dim szFile As String = Path.Combine(Path.GetTempPath(), "hello.p00")
        File.Delete(szFile)
        LoadHelloWorld()
        ' The second lambda answers each dialog the menu opens: the name dialog gets HELLO, and
        ' the Save As dialog gets the temporary file.
        WhileOpen(Sub() Editor.ToolStripMenuItemGenp00_Click(Nothing, EventArgs.Empty),
                  Sub(f)
                      If TypeOf f Is dlgP00Name Then
                          CType(f, dlgP00Name).txtP00Name.Text = "HELLO"
                          CType(f, dlgP00Name).OK_Button.PerformClick()
                      ElseIf f.Text = "Save As" Then
                          AnswerSaveAs(f, szFile)
                      End If
                  End Sub)
        ' New Byte(12) holds 13 zero bytes, so the header is 7 + 1 + 5 + 13 = 26 bytes before the
        ' load address and the program.
        Dim byHeader As Byte() = System.Text.Encoding.ASCII.GetBytes("C64File" & vbNullChar & "HELLO").Concat(New Byte(12) {}).ToArray
        Assert.Equal(byHeader.Concat({CByte(0), CByte(&H14)}).Concat(HelloBytes), File.ReadAllBytes(szFile))
    End Sub

    <Fact>
    Public Sub BasicLoaderHoldsTheBytesInDataLines()
        LoadHelloWorld()
        Editor.ToolStripMenuItemGenerateBASICLoader_Click(Nothing, EventArgs.Empty)
        Dim fPreview As frmPreview = Application.OpenForms.OfType(Of frmPreview).Last
        Dim szText As String = fPreview.txtPreview.Text
        fPreview.Close()
        ' 5120 is $1400, and the loop runs 0 TO 29 because the program is 30 bytes long.
        Assert.Contains("20 SA=5120" & vbCrLf & "30 FOR N=0 TO 29", szText)
        Assert.Contains("100 DATA 162,0,189,17,20,201,0,240" & vbCrLf & "110 DATA 7,157,0,30,232,76,2,20", szText)
        Assert.EndsWith("130 DATA 15,18,12,4,33,0", szText)
    End Sub

    <Fact>
    Public Sub SysCallHeaderAssemblesInFrontOfTheProgram()
        Dim oAsm As New cAssembler
        ' Only a *= line gives an address; spaces around * and = and a trailing comment are
        ' allowed, while a comment line or an instruction gives gnErrInvalidStartAddress.
        Assert.Equal(&H1400, oAsm.GetStartAddress("*=$1400 "))
        Assert.Equal(4096, oAsm.GetStartAddress(vbTab & "* = 4096 ; BASIC"))
        Assert.Equal(gnErrInvalidStartAddress, oAsm.GetStartAddress("; 10 SYS (4109)"))
        Assert.Equal(gnErrInvalidStartAddress, oAsm.GetStartAddress("        LDA #1"))

        Editor.txtProgram.Text = "*=$1400" & vbCrLf & vbTab & "RTS"
        Editor.GenerateSYSToolStripMenuItem_Click(Nothing, EventArgs.Empty)
        ' The program stays at $1400 (5120); the menu puts a SYS comment line and a new origin of
        ' $1000 in front of it, so the BASIC line that starts the code comes first in memory.
        Assert.StartsWith("; 10 SYS (5120)" & vbCrLf & "*=$1000", Editor.txtProgram.Text)
        Assert.Equal(0, New cAssembler().Assemble("PRGMEM", ""))
        Assert.Equal(New Byte() {0, &HE, 8, &HA, 0, &H9E, &H20, &H28, &H35, &H31, &H32, &H30, &H29, 0, 0, 0, &HEA}, Ram(&H1000, 17))
        ' The byte just before $1400 and the RTS at $1400 show that the gap up to the original
        ' origin is filled and that the code still starts at 5120.
        Assert.Equal(New Byte() {&HEA, &H60}, Ram(&H13FF, 2))

        ' With no start address in the text, the dialog's hex address is used
        Editor.txtProgram.Text = vbTab & "RTS"
        WhileOpen(Sub() Editor.GenerateSYSToolStripMenuItem_Click(Nothing, EventArgs.Empty),
                  Sub(f)
                      Dim dlg As dlgGetStartAddress = TryCast(f, dlgGetStartAddress)
                      ' The timer also sees the dialog before it is visible, so the text is set
                      ' only once it is shown.
                      If dlg Is Nothing OrElse Not dlg.Visible Then Exit Sub
                      dlg.txtLoadAddress.Text = "1400"
                      dlg.OK_Button.PerformClick()
                  End Sub)
        Assert.StartsWith("; 10 SYS (5120)", Editor.txtProgram.Text)
    End Sub

    ''' <summary>
    ''' The library is at $7000 with its variable block at $C000; border takes 7 bytes (two 3-byte
    ''' instructions and an RTS), so putch starts at $7007.
    ''' </summary>
    Private Const LibSource As String = "CreateLibrary asmtestlib" & vbCrLf & vbCrLf & "*=$7000" & vbCrLf & vbCrLf &
        "varblock = $C000" & vbCrLf & vbCrLf &
        "StartProc border(byte)" & vbCrLf & vbTab & "LDA varblock" & vbCrLf & vbTab & "STA $900F" & vbCrLf & vbTab & "RTS" & vbCrLf & "EndProc" & vbCrLf &
        "StartProc putch(byte, word)" & vbCrLf & vbTab & "LDA varblock" & vbCrLf & vbTab & "LDX varblock+1" & vbCrLf & vbTab & "STA $1E00,X" & vbCrLf & vbTab & "RTS" & vbCrLf & "EndProc"

    <Fact>
    Public Sub LibraryGoesToXmlAndBinAndBasicUsesIt()
        Dim oLib As New cLibrary
        Dim bError As Boolean
        Editor.txtProgram.Text = LibSource
        Editor.GenerateToolStripMenuItem_Click(Nothing, EventArgs.Empty)
        Assert.Equal(New Byte() {&HAD, 0, &HC0, &H8D, &HF, &H90, &H60, &HAD, 0, &HC0, &HAE, 1, &HC0, &H9D, 0, &H1E, &H60},
                     File.ReadAllBytes(My.Settings.cfgLibPath & "\asmtestlib.bin"))
        Assert.True(oLib.Load("asmtestlib"))
        Assert.Equal(New Integer() {&H7000, &HC000}, {oLib.StartAddress, oLib.VarBlockAddress})
        ' For putch(1, 2) the byte argument goes to $C000 (49152), and the word goes low byte then
        ' high byte to 49153 and 49154; SYS 28679 is $7007, the start of putch.
        Assert.Equal("30  POKE 49152,1 : POKE 49153,2 : POKE 49154,0 : SYS 28679", oLib.GetSysCommand(30, "putch", "30 putch(1, 2)", bError))

        ' The BASIC program that uses it
        Dim oPrg As New CVIC20Prg("")
        ' The error flag is shared on the main form and is not cleared by the tokeniser, so it is
        ' reset before the lines are tokenised.
        My.Forms.FrmMain.m_bPrgError = False
        oPrg.m_oBasic.LoadScreenCodes()
        oPrg.TokeniseLine("10 uselib asmtestlib", "")
        oPrg.TokeniseLine("20 border(6)", "")
        Assert.False(My.Forms.FrmMain.m_bPrgError, My.Forms.FrmMain.txtTrace.Text)
        Assert.True(oPrg.SaveBinary(True, ""))
        Dim szPrg As String = System.Text.Encoding.ASCII.GetString(File.ReadAllBytes(AutoPrg))
        ' border(6) becomes a POKE of 6 into the variable block followed by a SYS to 28672, which
        ' is $7000, the start of border.
        Assert.Contains("49152,6", szPrg)
        Assert.Contains("28672", szPrg)

        ' Saved with the BASIC RAM (the size question answered Yes), the library sits at $7000
        My.Settings.cfgSaveBASICRam = True
        Try
            WhileOpen(Sub() Assert.True(oPrg.SaveBinary(True, "")),
                      Sub(f) f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")?.PerformClick())
        Finally
            ' Reload drops the unsaved cfgSaveBASICRam change, so later tests see the stored
            ' settings again.
            My.Settings.Reload()
        End Try
        ' In the file, address A is at 2 + A - $1001 because of the 2-byte load address, so $7000
        ' is at offset 2 + 24575 = 24577, where the 17 library bytes must appear.
        Assert.Equal(File.ReadAllBytes(My.Settings.cfgLibPath & "\asmtestlib.bin"), File.ReadAllBytes(AutoPrg).Skip(2 + &H7000 - &H1001).Take(17).ToArray())
    End Sub

    <Fact>
    Public Sub ErrorsAreReportedWithTheLineAndWriteNoFile()
        ' Each case holds the source, the expected return code as text, and the trace message; in
        ' the branch case, BNE at $1400 would have to reach $1500, which is $1500 - $1402 = 254
        ' bytes ahead, more than a relative branch can reach.
        Dim aCases As String()() = {
            New String() {"*=$1400" & vbCrLf & " LDQ #1", "-1", "Line 2: Unknown instruction LDQ"},
            New String() {"*=$1400" & vbCrLf & "here BNE there" & vbCrLf & " byte 0" & vbCrLf & " *=$1500" & vbCrLf & "there RTS", "-8", "Line 2: Branch out of range"},
            New String() {"*=$1400" & vbCrLf & vbCrLf & " JMP nowhere", "-7", "Line 3: Undefined label nowhere"}}
        For Each aCase As String() In aCases
            ' The file is deleted before each case, so the later File.Exists check proves that the
            ' failing build wrote nothing.
            File.Delete(AutoPrg)
            Assert.Equal(CInt(aCase(1)), Asm(aCase(0), "AUTOPRGFILE"))
            Assert.Contains("ERROR : " & aCase(2), My.Forms.FrmMain.txtTrace.Text)
            Assert.True(My.Forms.FrmMain.m_bPrgError)
            Assert.False(File.Exists(AutoPrg))
        Next
        ' Generate output file off: a good build writes nothing either
        My.Settings.cfgGenAssyOutput = False
        Try
            Assert.Equal(0, Asm("*=$1400" & vbCrLf & " RTS", "AUTOPRGFILE"))
        Finally
            My.Settings.cfgGenAssyOutput = True
        End Try
        Assert.False(File.Exists(AutoPrg))
    End Sub

    <Fact>
    Public Sub EveryAddressingModeEncodes()
        ' There is no zero-page,Y form of LDA, so LDA $10,Y must encode as absolute,Y with a 0
        ' high byte; back is at $201E, so BNE back gives -2 ($FE) and BEQ back, two bytes later,
        ' gives -4 ($FC).
        Assert.Equal(0, Asm("*=$2000" & vbCrLf &
            " LDA #$10" & vbCrLf & " LDA $10" & vbCrLf & " LDA $10,X" & vbCrLf & " LDX $10,Y" & vbCrLf &
            " LDA $1234" & vbCrLf & " lda $1234,x" & vbCrLf & " LDA $1234,Y" & vbCrLf & " LDA ($10,X)" & vbCrLf &
            " LDA ($10),Y" & vbCrLf & " ASL" & vbCrLf & " ROR A" & vbCrLf & " JMP ($1234)" & vbCrLf & " CLC" & vbCrLf &
            " LDA $10,Y" & vbCrLf & "back BNE back" & vbCrLf & " BEQ back", "PRGMEM"))
        Assert.Equal(New Byte() {&HA9, &H10, &HA5, &H10, &HB5, &H10, &HB6, &H10, &HAD, &H34, &H12, &HBD, &H34, &H12,
            &HB9, &H34, &H12, &HA1, &H10, &HB1, &H10, &HA, &H6A, &H6C, &H34, &H12, &H18, &HB9, &H10, 0, &HD0, &HFE, &HF0, &HFC},
            Ram(&H2000, 34))
    End Sub

    <Fact>
    Public Sub LabelsEquatesNumbersAndDirectives()
        Dim szBin As String = Path.Combine(Path.GetTempPath(), "asmtest.bin")
        File.WriteAllBytes(szBin, {&HDE, &HAD})
        ' zpl is defined only after it is used, so LDA zpl is encoded as 3-byte absolute; #%1010
        ' is 10, #@17 is 15, #010 is decimal 10, and #ptr+1-2 is $FA; fwd comes after 16 bytes, so
        ' it is $3010.
        Assert.Equal(0, Asm("ptr = $FB" & vbCrLf & "*=$3000" & vbCrLf &
            " LDA ptr" & vbCrLf & " STA fwd" & vbCrLf & " LDA zpl" & vbCrLf &
            " LDA #%1010" & vbCrLf & " LDA #@17" & vbCrLf & " LDA #010" & vbCrLf & " LDA #ptr+1-2" & vbCrLf &
            "fwd byte 1,$FF ; comment" & vbCrLf & " word $1234, fwd" & vbCrLf & " text 'AB@;'" & vbCrLf & " fltp 1, 10" & vbCrLf &
            " ifdef ptr" & vbCrLf & " byte 7" & vbCrLf & " else" & vbCrLf & " byte 8" & vbCrLf & " endif" & vbCrLf &
            " ifdef zpl" & vbCrLf & " byte 9" & vbCrLf & " endif" & vbCrLf & " incbin '" & szBin & "'" & vbCrLf & "zpl" & vbTab & "= 2", "PRGMEM"))
        ' In text, A, B and @ become 1, 2 and 0, and the ; inside quotes stays a data byte rather
        ' than starting a comment; ifdef ptr keeps 7 and drops the else part, and ifdef zpl emits
        ' nothing because zpl is not yet defined at that point.
        Assert.Equal(New Byte() {&HA5, &HFB, &H8D, &H10, &H30, &HAD, 2, 0, &HA9, &HA, &HA9, &HF, &HA9, &HA, &HA9, &HFA,
            1, &HFF, &H34, &H12, &H10, &H30, 1, 2, 0, &H3B, &H81, 0, 0, 0, 0, &H84, &H20, 0, 0, 0, 7, &HDE, &HAD},
            Ram(&H3000, 39))
        ' Zero, and a fraction whose mantissa starts after leading zero bits
        Assert.Equal(0, Asm("*=$3100" & vbCrLf & " fltp 0, 0.1", "PRGMEM"))
        ' Each fltp value takes five bytes: zero gives five zeros, and 0.1 gives the next five.
        Assert.Equal(New Byte() {0, 0, 0, 0, 0, &H7D, &H4C, &HCC, &HCC, &HCD}, Ram(&H3100, 10))
    End Sub

    <Fact>
    Public Sub BadSourcesGiveTheirErrorCodes()
        ' Each source has exactly one fault, so the return code shows which check caught it; Asm
        ' uses the default destination "prg".
        Dim aCases As Object(,) = {
            {" RTS", gnErrNoStartAddress}, {"*=$10000", gnErrInvalidStartAddress}, {"*=$1000" & vbCrLf & " STA #1", gnErrInvalidAddrMode},
            {"*=$1000" & vbCrLf & " LDA #256", gnErrInvalidOperand}, {"*=$1000" & vbCrLf & " LDA #$1G", gnErrInvalidOperand},
            {"*=$1000" & vbCrLf & "a RTS" & vbCrLf & "a RTS", gnErrInvalidVarLabel}, {"*=$1000" & vbCrLf & " LDA #1+", gnErrInvalidExpression},
            {"*=$1000" & vbCrLf & " byte 256", gnInvalidByteValue}, {"*=$1000" & vbCrLf & " word -1", gnInvalidWordValue},
            {"*=$1000" & vbCrLf & " text HELLO", gnInvalidCharValue}, {"*=$1000" & vbCrLf & " fltp x", gnInvalidFloatValue},
            {"*=$1000" & vbCrLf & " incbin nofile", gnIncBinInvalidParams}, {"*=$1000" & vbCrLf & " incbin '/nonexistent.bin'", gnIncBinFileNotFound}}
        For i As Integer = 0 To aCases.GetUpperBound(0)
            Assert.Equal(CInt(aCases(i, 1)), Asm(CStr(aCases(i, 0))))
        Next

        ' Each case breaks one library rule starting from the valid LibSource: no CreateLibrary, a
        ' name with a space, no varblock, an unclosed StartProc, no procedures, a name starting
        ' with a digit, an unknown argument type, or a repeated procedure name.
        Dim aLibCases As Object(,) = {
            {LibSource.Replace("CreateLibrary asmtestlib", ""), gnErrNoCreateLib}, {LibSource.Replace("asmtestlib", "asm test"), gnErrInvalidLibraryName},
            {LibSource.Replace("varblock = $C000", "vb = $C000").Replace("varblock", "vb"), gnErrNoVarBlock},
            {LibSource.Replace("EndProc" & vbCrLf & "StartProc putch", "StartProc putch"), gnErrNoProcEndProc},
            {LibSource.Substring(0, LibSource.IndexOf("StartProc")), gnErrNoProcedures}, {LibSource.Replace("putch(", "9putch("), gnErrInvalidProcName},
            {LibSource.Replace("(byte)", "(bite)"), gnErrInvalidProcArgs}, {LibSource.Replace("putch", "border"), gnErrDuplicateProcName}}
        For i As Integer = 0 To aLibCases.GetUpperBound(0)
            Editor.txtProgram.Text = CStr(aLibCases(i, 0))
            Assert.Equal(CInt(aLibCases(i, 1)), New cAssembler().AssembleLibrary("LIB"))
        Next
    End Sub

End Class
