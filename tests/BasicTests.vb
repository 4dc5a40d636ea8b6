''' <summary>
''' BASIC text to VIC-20 program bytes and back, through cVIC20Prg and frmProgram as the menus use them.
''' </summary>
Public Class BasicTests

    ''' <summary>
    ''' Loads a named sample into a throwaway multiline text box and returns its text; the trace is
    ''' cleared first so later checks see only new messages.
    ''' </summary>
    Private Shared Function Sample(ByVal szName As String) As String
        Dim txt As New TextBox With {.Multiline = True}
        Main().oTrace.Clear()
        Dim oProgs As New CTestProgs(txt)
        oProgs.SelectTestProgram(szName)
        Return txt.Text
    End Function

    ' Tokenises the text as frmProgram.GeneratePrgToFile does.
    Private Shared Function GeneratePrg(ByVal szText As String) As String
        ' SaveBinary(True, "") writes to AutoPrg, so the path is returned for the caller to read.
        Dim szPrg As String = AutoPrg
        Dim oPrg As New CVIC20Prg("")
        Main().m_bPrgError = False
        oPrg.m_oBasic.LoadScreenCodes()
        ' TrimEnd stops a trailing line break from producing an empty last line to tokenise.
        For Each szLine As String In szText.TrimEnd().Split({vbCrLf}, StringSplitOptions.None)
            oPrg.TokeniseLine(szLine, "")
        Next
        ' The trace text is the failure message, so a tokenising error shows its cause.
        Assert.False(Main().m_bPrgError, Main().txtTrace.Text)
        Assert.True(oPrg.SaveBinary(True, ""))
        Return szPrg
    End Function

    ' Line starts from the links, which must chain from nBase to a 00 00 link.
    Private Shared Function LineStarts(ByVal byMem As Byte(), ByVal nBase As Integer, ByVal nOffset As Integer) As List(Of Integer)
        ' Index = address - nBase + nOffset: with a file, nBase $1001 and nOffset 2, line $1001 is
        ' at index 2 after the load address; with RAM, nOffset = nBase, so indexes are addresses.
        Dim cStarts As New List(Of Integer)
        Dim nAddr As Integer = nBase
        ' A 00 00 link ends the program; if that end link is missing, the loop keeps reading until
        ' it goes past the array.
        Do While byMem(nAddr - nBase + nOffset) Or byMem(nAddr - nBase + nOffset + 1)
            cStarts.Add(nAddr - nBase + nOffset)
            Dim nNext As Integer = byMem(nAddr - nBase + nOffset) + 256 * byMem(nAddr - nBase + nOffset + 1)
            ' Each link must point forward, and the byte just before the next line must be the 0
            ' that ends the current line.
            Assert.True(nNext > nAddr)
            Assert.Equal(0, byMem(nNext - nBase + nOffset - 1))
            nAddr = nNext
        Loop
        Return cStarts
    End Function

    Private Shared Function Bytes(ByVal byMem As Byte(), ByVal nStart As Integer, ByVal nCount As Integer) As Byte()
        Return byMem.Skip(nStart).Take(nCount).ToArray()
    End Function

    ' Runs the action while a timer picks the first program in a dlgD64Image and closes any other
    ' dialog (message box or file dialog), whose titles are returned.
    Private Shared Function WithDialogs(ByVal oAction As Action) As List(Of String)
        Dim cShown As New List(Of String)
        ' Only forms from the Windows Forms assembly are recorded and closed; an empty list
        ' therefore means no message box or file dialog came up while the action ran.
        WhileOpen(oAction, Sub(oForm)
                               Dim dlg As dlgD64Image = TryCast(oForm, dlgD64Image)
                               ' A D64 list with no items is left open, as it is neither picked
                               ' nor closed.
                               If dlg IsNot Nothing AndAlso dlg.lstD64.Items.Count > 0 Then
                                   dlg.lstD64.SelectedIndex = 0
                                   dlg.OK_Button.PerformClick()
                               ElseIf oForm.GetType().Assembly Is GetType(Form).Assembly Then
                                   cShown.Add(oForm.Text)
                                   oForm.Close()
                               End If
                           End Sub)
        Return cShown
    End Function

    <Fact>
    Public Sub BouncingBallGeneratesTokenisedPrgFile()
        Dim byPrg As Byte() = File.ReadAllBytes(GeneratePrg(Sample("SAMPLEBouncingBall")))
        Assert.Equal(New Byte() {1, &H10, &H15, &H10, 10, 0, &H8F, &H20, &H42, &H4F, &H55, &H4E, &H43, &H49, &H4E, &H47,
                                 &H20, &H42, &H41, &H4C, &H4C, 0, &H1F, &H10, 20, 0, &H99, &H20, &H22, &H93, &H22, 0}, Bytes(byPrg, 0, 32))
        Dim cStarts As List(Of Integer) = LineStarts(byPrg, &H1001, 2)
        Assert.Equal(15, cStarts.Count)
        ' 25 FOR X=1 to 10: PRINT "{down}": NEXT
        Assert.Equal(New Byte() {&H81, &H20, &H58, &HB2, &H31, &H20, &HA4, &H20, &H31, &H30, &H3A, &H20, &H99, &H20, &H22, &H11, &H22, &H3A, &H20, &H82, 0},
                     Bytes(byPrg, cStarts(2) + 4, 21))
        ' 90 PRINT" {left}{left}o{left}";
        Assert.Equal(New Byte() {&H99, &H22, &H20, &H9D, &H9D, &H4F, &H9D, &H22, &H3B, 0}, Bytes(byPrg, cStarts(10) + 4, 10))
    End Sub

    <Fact>
    Public Sub ColourBarsGeneratesToMemoryAtTheLoadAddress()
        Main().oTrace.Clear()
        Dim frm As frmProgram = OpenEditor("BASIC")
        Try
            frm.oTestProgs.SelectTestProgram("SAMPLEColourBars")
            frm.GeneratePrgToMemory("")
            Dim byRAM As Byte() = Main().m_oMemory.m_byRAM
            ' With nOffset equal to nBase, each index in cStarts is the RAM address itself, and
            ' the first line must be at $1001.
            Dim cStarts As List(Of Integer) = LineStarts(byRAM, &H1001, &H1001)
            Assert.Equal(13, cStarts.Count)
            Assert.Equal(&H1001, cStarts(0))
            ' 5 PRINT CHR$(147): REM ...
            Assert.Equal(New Byte() {5, 0, &H99, &H20, &HC7, &H28, &H31, &H34, &H37, &H29, &H3A, &H20, &H8F}, Bytes(byRAM, cStarts(1) + 2, 13))
            Assert.Contains(">> Generation finished", Main().txtTrace.Text)
        Finally
            CloseEditor(frm)
            Main().m_oMemory.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub PrgImportsBackFromFileAndFromD64Image()
        Dim szPrg As String = GeneratePrg(Sample("SAMPLEBouncingBall"))
        Dim byPrg As Byte() = File.ReadAllBytes(szPrg)
        ' Lines that start with !- are comments added by the import, so they are dropped before
        ' the text is compared with the sample.
        Dim szText As String = String.Join(vbCrLf, New CVIC20Prg("").ImportPrg(szPrg).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(s) Not s.StartsWith("!-")))
        Assert.StartsWith("10 REM BOUNCING BALL" & vbCrLf & "20 PRINT ""{clear}""" & vbCrLf & "25 FOR X=1 TO 10: PRINT ""{down}"": NEXT", szText)
        ' Two {left} codes next to each other come back as {left*2}, and the tokenised bytes are
        ' still the same.
        Assert.Contains(vbCrLf & "90 PRINT"" {left*2}o{left}"";" & vbCrLf, szText)
        ' Tokenising the imported text again must give a byte-for-byte copy of the original file.
        Assert.Equal(byPrg, File.ReadAllBytes(GeneratePrg(szText)))

        ' The same program from a .d64 image written as SaveBinary writes one.
        Dim szD64 As String = Path.Combine(Path.GetTempPath(), "basictests.d64")
        Dim oImage As New cD64Image
        ' WithDialogs picks the first program in the image's list, which is BALL, the only file
        ' added here.
        oImage.CreateNewImage("BASICTESTS", 26)
        oImage.AddFile("BALL", byPrg)
        oImage.SaveImage(szD64)
        Dim szD64Text As String = ""
        Assert.Empty(WithDialogs(Sub() szD64Text = New CVIC20Prg("").ImportPrg(szD64)))
        Assert.Contains("!- Import of : BALL", szD64Text)
        ' The D64 import adds its !- lines before the program text, so only the end is compared.
        Assert.EndsWith(szText & vbCrLf, szD64Text)
    End Sub

    <Fact>
    Public Sub T64ImportsTheProgramFromItsDataOffset()
        Dim szText As String = "10 PRINT ""{clear}HELLO""" & vbCrLf & "20 X=X+1" & vbCrLf & "30 GOTO 10"
        Dim byPrg As Byte() = File.ReadAllBytes(GeneratePrg(szText))
        ' A 64-byte header, one 32-byte entry at $1001 whose data starts at $60, then the program
        Dim byT64(&H5F) As Byte
        Text.Encoding.ASCII.GetBytes("VIC20 tape image file").CopyTo(byT64, 0)
        ' Offsets 66–67 hold the start address $1001 and offset 72 the data offset $60, which is
        ' the length of this header, so the program follows straight after it.
        byT64(34) = 1 : byT64(36) = 1
        byT64(64) = 1 : byT64(65) = 1 : byT64(66) = 1 : byT64(67) = &H10 : byT64(72) = &H60
        Dim szT64 As String = Path.Combine(Path.GetTempPath(), "basictests.t64")
        ' Skip(2) drops the load address, because the entry already gives it.
        File.WriteAllBytes(szT64, byT64.Concat(byPrg.Skip(2)).ToArray())
        Dim szImport As String = ""
        Assert.Empty(WithDialogs(Sub() szImport = New CVIC20Prg("").ImportPrg(szT64)))
        Assert.EndsWith(vbCrLf & szText & vbCrLf, szImport)
    End Sub

    <Fact>
    Public Sub UnknownScreenCodeIsReportedAndNoFileIsWritten()
        Main().oTrace.Clear()
        Dim szPrg As String = AutoPrg
        File.Delete(szPrg)
        Dim frm As frmProgram = OpenEditor("BASIC")
        Try
            frm.txtProgram.Text = "10 PRINT ""{clear}""" & vbCrLf & "15 STOP" & vbCrLf & "20 PRINT ""{fred}"""
            Assert.Empty(WithDialogs(Sub() frm.GeneratePrgToFile("")))
            Assert.Contains(">> ERROR : Line 20 invalid control code fred", Main().txtTrace.Text)
            Assert.Contains(">> Generation finished with error(s)", Main().txtTrace.Text)
            Assert.False(File.Exists(szPrg))
            Main().oTrace.Clear()
            ' The memory usage menu tokenises the text as well, so it must report the same error.
            frm.CalcMemoryUsageToolStripMenuItem.PerformClick()
            Assert.Contains(">> ERROR : Line 20 invalid control code fred", Main().txtTrace.Text)
            Assert.DoesNotContain("FOR without NEXT", Main().txtTrace.Text)
        Finally
            CloseEditor(frm)
        End Try
    End Sub

    <Fact>
    Public Sub RenumberMovesEachJumpTargetWithItsLine()
        Dim frm As frmProgram = OpenEditor("BASIC")
        Try
            frm.txtProgram.Text = "5 X=5: ON X GOTO 5, 7" & vbCrLf & "7 GOSUB 9: PRINT ""9""" & vbCrLf & "9 RETURN" & vbCrLf & "10"
            ' Answer gives the values for the renumber dialog that the menu opens, starting at 100
            ' in steps of 10.
            Answer(My.Forms.dlgRenumber, Sub()
                                             My.Forms.dlgRenumber.TxtStart.Text = "100"
                                             My.Forms.dlgRenumber.TxtIncrement.Text = "10"
                                         End Sub)
            frm.ToolStripMenuItemRenumber.PerformClick()
            Assert.Equal({"100 X=5: ON X GOTO 100, 110", "110 GOSUB 120: PRINT ""9""", "120 RETURN", "130"}, frm.txtProgram.Lines)
        Finally
            CloseEditor(frm)
        End Try
    End Sub

    <Fact>
    Public Sub TokeniserRules()
        My.Settings.cfgCstNames.Add("maxx")
        My.Settings.cfgCstValues.Add("22")
        Try
            Dim oPrg As New CVIC20Prg("")
            Main().m_bPrgError = False
            oPrg.m_oBasic.LoadScreenCodes()
            ' keyword order: INPUT# and PRINT# before INPUT and PRINT, lower case keywords
            oPrg.TokeniseLine("10 INPUT#1,A:print#1,A")
            ' quotes keep keywords as text; upper case letters are shifted
            oPrg.TokeniseLine("20 PRINT""PRINT Ab""")
            ' REM runs to the end of the line, DATA to the next colon
            oPrg.TokeniseLine("30 REM PRINT:PRINT")
            ' DATA ends at the colon, so the second PRINT is tokenised.
            oPrg.TokeniseLine("40 DATA PRINT:PRINT")
            ' screen codes by name in any case, with a count, by number and the {*} form
            oPrg.TokeniseLine("50 PRINT""{CLEAR}{space*3}{147}{*}""")
            ' constants are replaced outside quotes only
            oPrg.TokeniseLine("60 X=maxx:PRINT""maxx""")
            oPrg.SaveBinaryToMemory(False, "")
            Assert.False(Main().m_bPrgError, Main().txtTrace.Text)
            Dim byRAM As Byte() = Main().m_oMemory.m_byRAM
            Dim cStarts As List(Of Integer) = LineStarts(byRAM, &H1001, &H1001)
            Assert.Equal(New Byte() {&H84, &H31, &H2C, &H41, &H3A, &H98, &H31, &H2C, &H41, 0}, Bytes(byRAM, cStarts(0) + 4, 10))
            Assert.Equal(New Byte() {&H99, &H22, &HD0, &HD2, &HC9, &HCE, &HD4, &H20, &HC1, &H42, &H22, 0}, Bytes(byRAM, cStarts(1) + 4, 12))
            Assert.Equal(New Byte() {&H8F, &H20, &H50, &H52, &H49, &H4E, &H54, &H3A, &H50, &H52, &H49, &H4E, &H54, 0}, Bytes(byRAM, cStarts(2) + 4, 14))
            Assert.Equal(New Byte() {&H83, &H20, &H50, &H52, &H49, &H4E, &H54, &H3A, &H99, 0}, Bytes(byRAM, cStarts(3) + 4, 10))
            Assert.Equal(New Byte() {&H99, &H22, &H93, &H20, &H20, &H20, &H93, &H2A, &H22, 0}, Bytes(byRAM, cStarts(4) + 4, 10))
            ' Outside the quotes maxx becomes the digits 2, 2; inside them it stays as text.
            Assert.Equal(New Byte() {&H58, &HB2, &H32, &H32, &H3A, &H99, &H22, &H4D, &H41, &H58, &H58, &H22, 0}, Bytes(byRAM, cStarts(5) + 4, 13))

            ' every byte inside quotes imports as text that tokenises back to it
            Dim cLine As New List(Of Byte) From {&H1, &H10, &HFF, &HFF, 10, 0, &H99, &H22}
            ' Every byte from 1 to 255 except 34 is used, because a quote would close the string.
            cLine.AddRange(Enumerable.Range(1, 255).Where(Function(n) n <> 34).Select(Function(n) CByte(n)))
            ' Closing quote, the 0 that ends the line, then the 00 00 end link.
            cLine.AddRange({&H22, 0, 0, 0})
            Dim szPrg As String = Path.Combine(Path.GetTempPath(), "basictests.prg")
            File.WriteAllBytes(szPrg, cLine.ToArray())
            Dim szText As String = New CVIC20Prg("").ImportPrg(szPrg)
            Dim byBack As Byte() = File.ReadAllBytes(GeneratePrg(szText))
            ' Skip(4) drops the load address and the $FFFF link, which the new save replaces with
            ' a real one.
            Assert.Equal(cLine.Skip(4).ToArray(), byBack.Skip(4).ToArray())

            ' the load address follows cfgExpansion, or cfgCodeBase when the default is off
            My.Settings.cfgExpansion = 1
            oPrg = New CVIC20Prg("")
            oPrg.TokeniseLine("10 END")
            oPrg.SaveBinaryToMemory(False, "")
            ' With cfgExpansion 1 the program starts at $401; the link is $401 + 2 + 2 + 1 + 1 =
            ' $407, so it reads 7, 4.
            Assert.Equal(New Byte() {7, 4, 10, 0, &H80, 0, 0, 0}, Bytes(byRAM, &H401, 8))
            My.Settings.cfgUseDefaultStartAddress = False
            My.Settings.cfgCodeBase = "$1201"
            oPrg = New CVIC20Prg("")
            oPrg.TokeniseLine("10 END")
            oPrg.SaveBinaryToMemory(False, "")
            ' With the default start address turned off, cfgCodeBase $1201 is used, which gives a
            ' link of $1207.
            Assert.Equal(New Byte() {7, &H12, 10, 0, &H80, 0, 0, 0}, Bytes(byRAM, &H1201, 8))
        Finally
            My.Settings.cfgCstNames.Clear()
            My.Settings.cfgCstValues.Clear()
            My.Settings.cfgExpansion = 0
            My.Settings.cfgUseDefaultStartAddress = True
            My.Settings.cfgCodeBase = "$1001"
            ' The settings changed above are put back and saved, and the RAM is cleared, so later
            ' tests start from the defaults.
            My.Settings.Save()
            Main().m_oMemory.Clear()
        End Try
    End Sub

End Class
