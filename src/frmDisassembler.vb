' A form that turns a range of the shared 64 KB memory image into a text listing, one line per
' instruction, showing the address, the raw bytes and the mnemonic with its decoded operand. Load
' builds the instruction table and an empty byte buffer through CreateInstructionList. That must
' happen before ShowDisassembly, which needs both. The Disassemble button parses a hex start and
' length and calls ShowDisassembly. ShowDisassembly copies FrmMain's memory, decodes each opcode
' through GetInstructionDetails and writes the listing to txtDisassembly. The last range is kept
' so the ROM checkbox can redraw it with or without symbol names.
Imports System.Text
Public Class frmDisassembler

#Region "Member Variables"
    ''' <summary>
    ''' Instruction definitions from GetInstructionList, searched one by one for every decoded byte;
    ''' Nothing until CreateInstructionList runs.
    ''' </summary>
    Private cInsts As Collection
    ''' <summary>
    ''' Holds a snapshot of memory, refreshed at the start of each ShowDisassembly so the listing
    ''' reflects the current contents.
    ''' </summary>
    Private m_oBuffer As cByteBuffer
    ''' <summary>
    ''' The start and end of the last range shown, reused by chkShowROM to redraw the same listing.
    ''' </summary>
    Private m_nStartAddress As Integer
    Private m_nEndAddress As Integer
    ''' <summary>
    ''' When True, absolute-mode operands are replaced by a CROMDump symbol name where one is found;
    ''' the checkbox overwrites this default.
    ''' </summary>
    Private m_bShowROM As Boolean
#End Region

#Region "Constructor"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        My.Settings.Reload()

        ' Settings are reloaded first so the listing uses the saved font and colour.
        txtDisassembly.Font = My.Settings.cfgMemFontName
        txtDisassembly.ForeColor = My.Settings.cfgMemFontColour

        m_bShowROM = True

    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' Create a list of tInsts
    ''' </summary>
    Public Sub CreateInstructionList()

        ' Replaces both the instruction table and the buffer, so calling this again discards any
        ' earlier snapshot.
        cInsts = GetInstructionList()

        m_oBuffer = New cByteBuffer
        m_oBuffer.Clear()

    End Sub

    ''' <summary>
    ''' Surely there's an event to resize controls
    ''' on the form automatically...
    ''' </summary>
    Private Sub frmDisassembler_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Keeps fixed margins: the text box stays 30 pixels narrower and 120 pixels shorter than
        ' the form.
        txtDisassembly.Width = Me.Width - 30
        txtDisassembly.Height = Me.Height - 120

    End Sub

    ''' <summary>
    ''' Disassemble button clicked
    ''' </summary>
    Private Sub btnDisassemble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisassemble.Click

        Dim bErr As Boolean = False
        Dim nStartAddress, nLength As Integer
        Dim szStartAddress, szLength As String

        ' Both fields accept hex with an optional "$"; Replace strips every "$", then the rest is
        ' read in base 16, so "$C000" gives 49152.
        szStartAddress = Trim(txtStartAddress.Text)
        szLength = Trim(txtLength.Text)

        Try

            If szStartAddress = "" Then
                bErr = True
            Else
                If szStartAddress.StartsWith("$") Then
                    szStartAddress = szStartAddress.Replace("$", "")
                End If
                ' Non-hex text makes Convert.ToInt32 throw, which lands in the Catch below rather
                ' than setting bErr.
                nStartAddress = Convert.ToInt32(szStartAddress, 16)
                If nStartAddress < 0 Or nStartAddress > 65535 Then
                    bErr = True
                End If
            End If

            ' handle length
            If szLength = "" Then
                bErr = True
            Else
                If szLength.StartsWith("$") Then
                    szLength = szLength.Replace("$", "")
                End If
                nLength = Convert.ToInt32(szLength, 16)
                If nLength < 0 Or nLength > 65535 Then
                    bErr = True
                End If
            End If

            ' One flag covers both fields, so a bad start or a bad length gives the same message.
            If bErr Then
                MessageBox.Show("Enter a valid start address ($0 - $FFFF) or length", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The end is start plus length and the loop includes it, so start $C000 with length
            ' $10 decodes from $C000 up to an opcode at $C010; a sum above $FFFF is clamped in
            ' ShowDisassembly.
            ShowDisassembly(nStartAddress, nStartAddress + nLength)

        Catch ex As Exception
            MessageBox.Show("Enter a valid start address ($0 - $FFFF)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Actually do the disassembly
    ''' </summary>
    Public Sub ShowDisassembly(ByVal nStartAddress As Integer, ByVal nEndAddress As Integer)

        ' Clamps the end so a large length cannot push the loop past the 64 KB image.
        If nEndAddress > 65535 Then
            nEndAddress = 65535
        End If

        Dim sbDisassembly As New StringBuilder("")
        ' Reserves room up front so long listings do not force repeated regrowth.
        sbDisassembly.Capacity = 30000

        Dim MeDumper As CROMDump

        Dim nByteIdx, nInstStartAddress As Integer
        Dim sHexAddr, sHexNums, nArg1, nArg2 As String
        Dim sInst As String
        Dim sLine As String = ""

        nByteIdx = 0
        Dim nMemLine As Integer = 0

        sLine = ""
        nInstStartAddress = nStartAddress

        ' Placeholder values; each pass reassigns sHexNums and sInst before the line is formatted.
        sHexNums = "BD"
        nArg1 = "00"
        nArg2 = "D4"
        sInst = "STA $D400"

        MeDumper = New CROMDump

        ' Any exception drops the half-built listing, because the text box is only assigned after
        ' the loop finishes, so it keeps its earlier contents.
        Try

            ' Copy current memory buffer from 64kb scratchpad
            m_oBuffer.SetBuffer(FrmMain.m_oMemory.GetBuffer)

            ' Store the start and end address
            m_nStartAddress = nStartAddress
            ' Saved before decoding so a later checkbox redraw reuses exactly this range.
            m_nEndAddress = nEndAddress

            ' nByteIdx also advances inside the body past each operand, so together with the For
            ' step it lands on the next opcode; nInstStartAddress tracks the displayed address
            ' separately.
            For nByteIdx = nStartAddress To nEndAddress

                ' get byte
                sHexNums = Hex(m_oBuffer.GetByte(nByteIdx))

                ' pad
                If sHexNums.Length = 1 Then sHexNums = "0" & sHexNums

                ' An unknown opcode comes back as "???" with no operands, so it takes one byte and
                ' one line.
                Dim m_oCurrInst As tInst = GetInstructionDetails(CInt(m_oBuffer.GetByte(nByteIdx)))

                ' Operands are read ahead of nByteIdx, before it moves. Two-byte operands are
                ' little-endian: byte+2 is the high part shown first. So bytes 8D 00 D4 give
                ' "$D400".
                Select Case m_oCurrInst.nAddrMode
                    Case eADDR_MODE.AM_IMMEDIATE
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        sInst = m_oCurrInst.szInst & " #$" & nArg1
                    Case eADDR_MODE.AM_ZERO_PAGE
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        sInst = m_oCurrInst.szInst & " $" & nArg1
                    Case eADDR_MODE.AM_ZERO_PAGE_X
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        sInst = m_oCurrInst.szInst & " $" & nArg1 & ",X"
                    Case eADDR_MODE.AM_ABSOLUTE

                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 2))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        nArg2 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg2.Length = 1 Then nArg2 = "0" & nArg2

                        ' Only plain absolute mode tries a symbol; the key is the four hex digits,
                        ' such as "D400", and "-" means no match.
                        If m_bShowROM Then

                            ' search for symbol
                            Dim sSymbol As String = MeDumper.Find(nArg1 & nArg2)
                            If sSymbol <> "-" Then
                                sInst = m_oCurrInst.szInst & " " & CStr(sSymbol)
                            Else
                                sInst = m_oCurrInst.szInst & " $" & nArg1 & nArg2
                            End If

                        Else
                            sInst = m_oCurrInst.szInst & " $" & nArg1 & nArg2
                        End If

                    Case eADDR_MODE.AM_ABSOLUTE_X
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 2))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        nArg2 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg2.Length = 1 Then nArg2 = "0" & nArg2
                        sInst = m_oCurrInst.szInst & " $" & nArg1 & nArg2 & ",X"
                    Case eADDR_MODE.AM_ABSOLUTE_Y
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 2))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        nArg2 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg2.Length = 1 Then nArg2 = "0" & nArg2
                        sInst = m_oCurrInst.szInst & " $" & nArg1 & nArg2 & ",Y"
                    Case eADDR_MODE.AM_PRE_IND_X
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        sInst = m_oCurrInst.szInst & " ($" & nArg1 & ",X)"
                    Case eADDR_MODE.AM_POST_IND_Y
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        sInst = m_oCurrInst.szInst & " ($" & nArg1 & "),Y"
                    Case eADDR_MODE.AM_ACCUMULATOR
                        sInst = m_oCurrInst.szInst
                    Case eADDR_MODE.AM_RELATIVE

                        ' Relative targets count from the address after the two-byte branch.
                        ' Offset $05 at $C000 gives $C007. Offset $FB at $C010 gives $C010 - ($FE
                        ' - $FB) = $C00D, the same as $C012 - 5.
                        If m_oBuffer.GetByte(nByteIdx + 1) < &H80 Then
                            nArg1 = Hex((m_oBuffer.GetByte(nByteIdx + 1) + nInstStartAddress) + 2)
                        Else
                            nArg1 = Hex(nInstStartAddress - (&HFE - m_oBuffer.GetByte(nByteIdx + 1)))
                        End If

                        sInst = m_oCurrInst.szInst & " $" & nArg1
                    Case eADDR_MODE.AM_IMPLIED
                        sInst = m_oCurrInst.szInst
                    Case eADDR_MODE.AM_INDIRECT

                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 2))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        nArg2 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg2.Length = 1 Then nArg2 = "0" & nArg2

                        sInst = m_oCurrInst.szInst & " ($" & nArg1 & nArg2 & ")"
                    Case eADDR_MODE.AM_ZERO_PAGE_Y
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx + 1))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        sInst = m_oCurrInst.szInst & " $" & nArg1 & ",Y"
                    Case Else
                        sInst = m_oCurrInst.szInst
                End Select

                ' Now that the mnemonic text is built, nArg1 and nArg2 are reused for the raw
                ' operand bytes in memory order. Blanks with no operands keep the columns lined
                ' up. Counts other than 0, 1 or 2 leave them unchanged.
                Select Case m_oCurrInst.nArgs
                    Case 0
                        nArg1 = "  "
                        nArg2 = "  "
                    Case 1
                        nByteIdx += 1
                        nMemLine += 1
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        nArg2 = "  "
                    Case 2
                        nByteIdx += 1
                        nArg1 = Hex(m_oBuffer.GetByte(nByteIdx))
                        If nArg1.Length = 1 Then nArg1 = "0" & nArg1
                        nByteIdx += 1
                        nArg2 = Hex(m_oBuffer.GetByte(nByteIdx))
                        If nArg2.Length = 1 Then nArg2 = "0" & nArg2
                End Select

                ' pad address
                sHexAddr = Hex(nInstStartAddress)
                ' Pads the address to four hex digits, so $A becomes "000A".
                Select Case sHexAddr.Length
                    Case 1
                        sHexAddr = "000" & sHexAddr
                    Case 2
                        sHexAddr = "00" & sHexAddr
                    Case 3
                        sHexAddr = "0" & sHexAddr
                End Select

                ' Assemble full line
                sLine = String.Format("{0000}   {1} {2} {3}   {4}", sHexAddr, sHexNums, nArg1, nArg2, sInst)

                ' Add to output
                sbDisassembly.Append(sLine & vbCrLf)

                ' Increment instruction pointer
                nInstStartAddress = nInstStartAddress + (m_oCurrInst.nArgs + 1)

            Next

            ' output
            txtDisassembly.Text = sbDisassembly.ToString

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' tInst this opcode is associated with
    ''' </summary>
    Private Function GetInstructionDetails(ByVal nOpCode As Integer) As tInst

        ' The default is returned when no entry matches. Its mode of -1 falls to Case Else in
        ' ShowDisassembly, showing just "???".
        Dim oCurrentInst, oRet As tInst

        oRet.szInst = "???"
        oRet.nAddrMode = -1
        oRet.nArgs = 0

        ' The first entry with a matching opcode wins; nArgs is the byte count minus one for the
        ' opcode itself.
        For Each m_oInst As cInstruction In cInsts
            If m_oInst.GetOpCode = nOpCode Then
                oCurrentInst.szInst = m_oInst.GetMnemonic
                oCurrentInst.nAddrMode = m_oInst.GetAddrMode
                oCurrentInst.nArgs = m_oInst.GetNumBytes - 1
                Return oCurrentInst
            End If
        Next

        Return oRet

    End Function

    ''' <summary>
    ''' Load disassembler form
    ''' </summary>
    Private Sub frmDisassembler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run before any disassembly, since ShowDisassembly reads both cInsts and m_oBuffer.
        CreateInstructionList()
        txtDisassembly.Text = vbCrLf
    End Sub

    ''' <summary>
    ''' Show disassembly of basic ROMS vs. disassembly of memory buffer
    ''' </summary>
    Private Sub chkShowROM_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowROM.CheckedChanged
        ' Redraws the stored range at once. With no earlier disassembly both bounds are zero, so
        ' only the instruction at $0000 is shown.
        m_bShowROM = chkShowROM.Checked
        ShowDisassembly(m_nStartAddress, m_nEndAddress)
    End Sub

#End Region

End Class
