' Converts Commodore BASIC programs between their tokenised binary form and the editor's text form
' for a VIC-20 target. ImportPrg reads a .prg, a .t64 or a .d64 (through a temporary file) and
' walks the linked line records, rebuilding text with keywords from the CVIC20Basic token table
' and control bytes written as {..} screen-code names. In the other direction, TokeniseLine is
' called once per source line and appends the link, line number, tokens and zero terminator to
' m_byMemory through Push. SaveBinary or SaveBinaryToMemory then add the load address and write
' that image to a file, a .d64 image or the emulator RAM. The base address comes either from the
' expansion setting or from the user's code base, and the same mapping is repeated in the
' properties, the tokeniser and the savers, so all of them must change together. A uselib line
' loads a library binary into m_byMemory and sets m_bUsingLibrary, which changes how later lines
' are tokenised and how much is saved.
Option Compare Text
Option Explicit On

''' <summary>
''' Option Compare Text above makes string "=", Select Case and default InStr comparisons in this
''' class case-insensitive, so expansion names such as "unexpanded" also match "Unexpanded".
''' String.StartsWith and EndsWith calls are not affected by that option.
''' </summary>
Public Class CVIC20Prg

    ''' <summary>
    ''' Program image without its two-byte load address: index 0 corresponds to the base address
    ''' returned by StartAddress. Push fills it from index 0 upward, and LoadLibrary writes library
    ''' bytes at a higher offset. It holds 65536 bytes, so any write past index 65535 raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private m_byMemory(65535) As Byte
    ''' <summary>
    ''' Next free index in m_byMemory, and so also the count of bytes tokenised so far. EndAddress,
    ''' the line links written by TokeniseLine and the save sizes are all derived from it.
    ''' </summary>
    Private m_lMemPointer As Long
    Private m_bQuoteMode As Boolean
    Private m_sPrintHashes(10) As String
    ''' <summary>
    ''' Set by ImportPrg to choose the header it writes. 1 means a .prg with a known VIC-20 load
    ''' address, 2 a .t64, 3 a .d64 entry, 4 a .prg at any other address and 5 a .prg at $0801 that
    ''' the user agreed to import.
    ''' </summary>
    Private m_nProgType As Integer
    ''' <summary>
    ''' Created by LoadLibrary. It is only consulted while m_bUsingLibrary is True, so it stays
    ''' Nothing for programs without a uselib line.
    ''' </summary>
    Private m_oLibrary As cLibrary
    ''' <summary>
    ''' Expansion name passed to the constructor. When default start addresses are on and this is
    ''' not empty, LoadLibrary uses it instead of the settings to pick the program base.
    ''' </summary>
    Private m_szExp As String
    ''' <summary>
    ''' Filled by GetScreenCodes with one entry per {..} code, holding the screen code and its
    ''' repeat count. m_nScreenCodeIndex is the number of entries in use, and there are 201 slots.
    ''' </summary>
    Public m_stScreenCodes(200) As tPrgScreenCode
    Public m_nScreenCodeIndex As Integer
    Public m_oBasic As CVIC20Basic
    ''' <summary>
    ''' Outputs of DecodeLeftMultiplier and DecodeRightMultiplier: the code name and its repeat
    ''' count. GetScreenCodes reads them straight after each call.
    ''' </summary>
    Private m_szScreenCode As String
    Private m_nMultiplier As Integer
    ''' <summary>
    ''' Set by LoadLibrary. While True, TokeniseLine passes every later line through the library's
    ''' procedure scan, and SaveBinary can widen the saved image when cfgSaveBASICRam is on.
    ''' </summary>
    Private m_bUsingLibrary As Boolean

    ''' <summary>
    ''' Base address of the program. With default addresses, expansion setting 0 gives $1001, 1
    ''' gives $401 and 2 to 4 give $1201; any other setting leaves the Select without a Return and
    ''' yields 0. Otherwise cfgCodeBase is parsed: "$1201" is read as hex, giving 4609, while "4609"
    ''' is read as decimal. Text that is not a valid number makes Convert.ToInt32 throw
    ''' FormatException.
    ''' </summary>
    Public ReadOnly Property StartAddress As Integer
        Get
            If My.Settings.cfgUseDefaultStartAddress Then
                Select Case My.Settings.cfgExpansion
                    Case 0 : Return &H1001
                    Case 1 : Return &H401
                    Case 2, 3, 4 : Return &H1201
                End Select
            Else
                'use user specified base
                Dim val As String = My.Settings.cfgCodeBase
                Dim hexVal As String = ""
                Dim nControlCode As Integer = 0

                ' A leading "$" selects base 16. Replace removes every "$" in the text, not only
                ' the first one.
                If val.StartsWith("$") Then
                    hexVal = val.Replace("$", "")
                    nControlCode = Convert.ToInt32(hexVal, 16) ' Hex
                Else
                    nControlCode = Convert.ToInt32(val, 10)   ' Decimal string
                End If
                Return nControlCode
            End If
        End Get
    End Property

    ''' <summary>
    ''' Address one past the last byte pushed, using the same base rules as StartAddress. For
    ''' example, an unexpanded machine with 20 bytes tokenised gives $1001 + 20 = $1015.
    ''' </summary>
    Public ReadOnly Property EndAddress As Integer
        Get
            If My.Settings.cfgUseDefaultStartAddress Then
                Select Case My.Settings.cfgExpansion
                    Case 0 : Return CInt(&H1001 + m_lMemPointer)
                    Case 1 : Return CInt(&H401 + m_lMemPointer)
                    Case 2, 3, 4 : Return CInt(&H1201 + m_lMemPointer)
                End Select
            Else
                'use user specified base
                Dim val As String = My.Settings.cfgCodeBase
                Dim hexVal As String = ""
                Dim nControlCode As Integer = 0

                If val.StartsWith("$") Then
                    hexVal = val.Replace("$", "")
                    nControlCode = Convert.ToInt32(hexVal, 16) ' Hex
                Else
                    nControlCode = Convert.ToInt32(val, 10)   ' Decimal string
                End If
                Return CInt(nControlCode + m_lMemPointer)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Records the expansion name for LoadLibrary and creates the CVIC20Basic instance that
    ''' supplies keyword tokens, screen codes and constants. The image starts empty, with
    ''' m_lMemPointer at 0 and no library in use.
    ''' </summary>
    Public Sub New(ByVal szExpansion As String)

        m_szExp = szExpansion
        m_oBasic = New CVIC20Basic
        m_byMemory(0) = 0
        m_lMemPointer = 0
        m_bUsingLibrary = False

    End Sub

    ''' <summary>
    ''' Returns the program as text under a "!-" header, or "##NOFILE##" when the user cancels,
    ''' declines a warning or an exception occurs. FileName is ByRef: an empty name is filled in
    ''' from the open dialog, and on cancel or failure it can be set to "##NOFILE##". The file is
    ''' read in two passes: first to classify it and find where the data starts, then again in full
    ''' to decode the lines.
    ''' </summary>
    Public Function ImportPrg(ByRef FileName As String) As String

        Dim oOpenFileDialog As OpenFileDialog = New OpenFileDialog
        Dim sLine As String
        Dim sImportPrg As String
        Dim sImportInfo As String = ""
        Dim sFileDetails As String = ""
        sLine = ""
        sImportPrg = ""
        Dim nExpansion As Integer = 0

        Try

            ' With no name supplied, the user picks one from a dialog, and the screen-code table
            ' is loaded only on this path.
            If FileName = "" Then
                oOpenFileDialog.InitialDirectory = GetLastDirectory()
                oOpenFileDialog.Filter = "Program files (*.prg)|*.prg|Disk Images (*.d64)|*.d64"
                m_oBasic.LoadScreenCodes()
                If oOpenFileDialog.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK Then
                    FileName = oOpenFileDialog.FileName
                Else
                    Return "##NOFILE##"
                End If
            End If

            ' A missing file skips all decoding and falls through to the final Return with
            ' sImportPrg still empty.
            If My.Computer.FileSystem.FileExists(FileName) Then
                Dim oFS As New System.IO.FileStream(FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Dim oBR As IO.BinaryReader
                oBR = New IO.BinaryReader(oFS)
                Dim bOK As Boolean = True
                Dim nChar As Integer = 0
                Dim nNext As Integer = 0
                Dim nLoadAddress As Long = 0
                ' Total file size. It is compared at the end with how far decoding got, to warn
                ' about trailing bytes.
                Dim nFileSize As Long = GetFileSize(FileName)
                ' Offset of the first line record in the file. Two skips the .prg load address,
                ' and the .t64 branch replaces it.
                Dim nDataStart As Integer = 2


                Try

                    ' The extension is found with InStr anywhere in the path, case-insensitively,
                    ' and each of the three checks is tested on its own.
                    If InStr(FileName, ".t64", vbTextCompare) Then

                        m_nProgType = 2
                        Dim oT64Header As New CT64Header
                        Dim oT64Record As New CT64Record

                        ' Only the first record's data offset is kept as the start of the program,
                        ' while sImportInfo ends up holding the details of the last record read.
                        If oT64Header.ReadHeader(oBR) Then
                            sFileDetails = oT64Header.GetHeaderInfo(FileName)
                            For x As Integer = 0 To oT64Header.GetMaxEntries - 1
                                oT64Record.ReadRecord(oBR)
                                ' BitConverter reads the four offset bytes in the machine's byte
                                ' order.
                                If x = 0 Then nDataStart = BitConverter.ToInt32(oT64Record.byOffset, 0)
                                sImportInfo = oT64Record.GetRecordInfo
                            Next
                        End If

                    End If

                    If InStr(FileName, ".prg", vbTextCompare) Then

                        m_nProgType = 1

                        ' Runs exactly once, because bOK is cleared at the bottom; it only wraps
                        ' the load-address check.
                        Do While bOK

                            ' Load address, low byte first: the bytes 01 10 give $1001.
                            nNext = oBR.ReadByte
                            nNext = nNext Or (oBR.ReadByte * 256)
                            nLoadAddress = nNext
                            ' Maps the known VIC-20 start addresses to an expansion index used for
                            ' the header label: $1001 gives 0, $401 gives 1 and $1201 gives 2.
                            Select Case nNext
                                'normal program loading addresses
                                Case Is = &H1001 : nExpansion = 0
                                Case Is = &H401 : nExpansion = 1
                                Case Is = &H1201 : nExpansion = 2
                                Case Is = &H1201 : nExpansion = 3
                                Case Is = &H1201 : nExpansion = 4

                                    ' c64 program
                                Case &H801
                                    ' TopMost and BringToFront keep the question above the main
                                    ' form, and TopMost is reset on both answers.
                                    frmMain.TopMost = True
                                    frmMain.BringToFront()
                                    If MessageBox.Show("This .prg appears to be Commodore 64 BASIC. Import it anyway?", My.Settings.cfgAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        m_nProgType = 5
                                        frmMain.TopMost = False
                                    Else
                                        frmMain.TopMost = False
                                        Return "##NOFILE##"
                                    End If

                                ' Any other load address gets the same yes/no question. Accepting
                                ' marks the file as type 4, whose header shows the raw address.
                                Case Else
                                    frmMain.TopMost = True
                                    frmMain.BringToFront()
                                    If MessageBox.Show("This .prg does not appear to be Commodore 64 BASIC. Import it anyway?", My.Settings.cfgAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        m_nProgType = 4
                                        frmMain.TopMost = False
                                    Else
                                        frmMain.TopMost = False
                                        Return "##NOFILE##"
                                    End If
                            End Select
                            bOK = False
                        Loop

                    End If

                    ' The dialog extracts the chosen entry to cfgD64TempFile. The original image
                    ' is closed, and the temporary file is reopened so its size replaces
                    ' nFileSize. The two bytes read here only step past its load address, because
                    ' the whole temporary file is loaded again below.
                    If InStr(FileName, ".d64", vbTextCompare) Then

                        m_nProgType = 3
                        Dim oD64Image As New dlgD64Image(FileName)
                        If oD64Image.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            sImportInfo = oD64Image.GetImportFileName
                            oBR.Close()
                            oFS.Close()
                            If My.Computer.FileSystem.FileExists(My.Settings.cfgD64TempFile) = False Then
                                MessageBox.Show("Problem reading temporary file.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Returns CStr(False), that is the text "False", as the program
                                ' text.
                                Return CStr(False)
                            Else
                                oFS = New System.IO.FileStream(My.Settings.cfgD64TempFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                                oBR = New IO.BinaryReader(oFS)
                                nFileSize = GetFileSize(My.Settings.cfgD64TempFile)
                                nChar = oBR.ReadByte
                                nChar = nChar Or (oBR.ReadByte * 256)
                            End If
                        Else
                            FileName = "##NOFILE##"
                            Return "##NOFILE##"
                        End If
                    End If

                Catch oEndEx As IO.EndOfStreamException
                    bOK = False
                End Try

                oBR.Close()
                oFS.Close()

                ' Re-armed as the condition for the line-decoding loop below.
                bOK = True

                Dim szLine As String = ""
                Dim nUsingQuotes As Integer = 0
                Dim nCharComplete As Integer = 0
                Dim szNextColonStr As String = New String(ChrW(0), 4)
                Dim nLastToken As Integer = 0

                'allocate enough memory to hold the whole file plus overheads
                Dim m_byBuffer(&HFFFF) As Byte

                'load the entire  file locally as we do not know how long this line is!
                oFS = New IO.FileStream(If(m_nProgType = 3, My.Settings.cfgD64TempFile, FileName), IO.FileMode.Open, IO.FileAccess.Read)
                oBR = New IO.BinaryReader(oFS)
                m_byBuffer = oBR.ReadBytes(m_byBuffer.Length)
                Dim nLineLength As Integer
                ' Index 2 skips the load address; a .t64's program starts at its first record's data
                ' offset, with no load address. Each line then holds a two-byte link, a two-byte
                ' line number, its text and a zero byte.
                Dim nLinePos As Integer = nDataStart
                ' Grows the buffer by eleven zero bytes. Look-ahead reads at nLinePos+1 and +2 and
                ' the end-of-program test then find zeros past the file data instead of running
                ' out of range at the last line.
                nLineLength = m_byBuffer.Length
                nLineLength = nLineLength + 10
                ReDim Preserve m_byBuffer(nLineLength)

                Try

                    Do While bOK

                        ' The two-byte link to the next line is read only to step over it; lines
                        ' are followed by position, not by link.
                        nChar = m_byBuffer(nLinePos)
                        nLinePos = nLinePos + 1
                        nChar = nChar Or CInt((m_byBuffer(nLinePos) * 256))
                        nLinePos = nLinePos + 1

                        'rebuild line numbers where necessary
                        nNext = m_byBuffer(nLinePos)
                        nLinePos = nLinePos + 1
                        nNext = nNext Or (CInt(m_byBuffer(nLinePos)) * 256)
                        nLinePos = nLinePos + 1
                        nUsingQuotes = 0
                        szLine = szLine & nNext.ToString & " "

                        ' Decodes bytes up to the line's zero terminator. nUsingQuotes switches
                        ' between keyword decoding outside strings and screen-code decoding inside
                        ' them.
                        Do While m_byBuffer(nLinePos) <> 0

                            If m_byBuffer(nLinePos) = Asc("£") Then
                                Trace.WriteLine("debug")
                            End If

                            ' Screen-code text for the current byte, kept for the run-length
                            ' output and for bytes with no plain ASCII form.
                            sLine = m_oBasic.GetScreenCodeString(m_byBuffer(nLinePos), False)
                            ' Inside a string, a closing quote ends quote mode and "*" is copied
                            ' as is; every other byte is checked for runs of repeated values.
                            If nUsingQuotes Then

                                If m_byBuffer(nLinePos) = 34 Then
                                    szLine = szLine & """"
                                    nUsingQuotes = 0
                                ElseIf m_byBuffer(nLinePos) = 42 Then
                                    szLine = szLine & "*"
                                Else

                                    Dim nCheckRepeatChars As Integer = 1

                                    ' A run starts when the next byte is the same value.
                                    If m_byBuffer(nLinePos) = m_byBuffer(nLinePos + 1) Then

                                        If nCheckRepeatChars Or (m_byBuffer(nLinePos) = 32) Or (m_byBuffer(nLinePos) = m_byBuffer(nLinePos + 2)) Then

                                            If Not (nLastToken) Or (m_byBuffer(nLinePos) = 32) Or (sLine.Length > 1) Then

                                                ' Counts how many bytes from nLinePos share its
                                                ' value, the first byte included. Five spaces
                                                ' therefore give nRepeats = 5 and the output
                                                ' "{space*5}".
                                                Dim nCharPosition As UShort = CUShort(nLinePos)
                                                Dim nRepeats As Integer = 0

                                                Do Until Not (m_byBuffer(nLinePos) = m_byBuffer(nCharPosition))
                                                    nCharPosition = CUShort((nCharPosition + 1))
                                                    nRepeats = (nRepeats + 1)
                                                Loop

                                                If (m_byBuffer(nLinePos) = 32) Then
                                                    szLine = (szLine & ("{space*" + (nRepeats.ToString + "}")))
                                                Else

                                                    Dim bTripleChars As Boolean = False

                                                    ' Bytes 0 to 31 and 97 to 192 are written as one
                                                    ' braced code with the braces of the table text
                                                    ' stripped. For example, three equal bytes whose
                                                    ' table text is "{X}" become "{X*3}". Any other byte
                                                    ' is written out nRepeats times in full.
                                                    Select Case CInt(m_byBuffer(nLinePos))
                                                        Case 0 To 31, 97 To 192
                                                            If nRepeats > 1 Then
                                                                sLine = Replace(sLine, "{", "")
                                                                sLine = Replace(sLine, "}", "")
                                                                If m_byBuffer(nLinePos) = &H20 Then
                                                                    szLine = szLine & "{" & String.Format("space*{0}", nRepeats.ToString) & "}"
                                                                Else
                                                                    szLine = szLine & "{" & String.Format("{0}*{1}", sLine, nRepeats.ToString) & "}"
                                                                End If
                                                            End If
                                                        Case Else
                                                            Select Case nRepeats
                                                                Case 1
                                                                    szLine = (szLine + sLine)

                                                                Case 2
                                                                    szLine = szLine & sLine & sLine

                                                                Case Else
                                                                    For m As Integer = 1 To nRepeats
                                                                        szLine = szLine & sLine
                                                                    Next
                                                            End Select
                                                    End Select

                                                End If

                                                ' Moves to the last byte of the run; the increment
                                                ' at the loop bottom then steps past it. The GoTo
                                                ' skips the single-byte output below.
                                                nLinePos = (nLinePos + (nRepeats - 1))
                                                GoTo NextChar
                                            End If

                                        End If

                                    End If

                                    ' A byte not in a run is written through the screen-code
                                    ' table.
                                    szLine = szLine & m_oBasic.GetScreenCodeString(m_byBuffer(nLinePos), False)
NextChar:
                                End If

                            Else
                                ' Outside strings, bytes $80 to $CB are keywords from the token
                                ' table. Bytes $CC to $FE are traced as token errors and produce
                                ' no text.
                                If (m_byBuffer(nLinePos) >= &H80) And (m_byBuffer(nLinePos) <= &HFE) Then
                                    If (m_byBuffer(nLinePos) <= &HCB) Then
                                        szLine = (szLine + m_oBasic.GetTokenString(m_byBuffer(nLinePos)))
                                    Else
                                        frmMain.oTrace.TraceError(String.Format("token error {0}", m_byBuffer(nLinePos).ToString))
                                    End If

                                Else
                                    ' Space through "@", "[" and "]" are copied as their ASCII
                                    ' characters, and an opening quote switches on quote mode for
                                    ' the rest of the string.
                                    If ((m_byBuffer(nLinePos) >= &H20) And (m_byBuffer(nLinePos) <= &H40)) Or (&H5B = m_byBuffer(nLinePos)) Or (&H5D = m_byBuffer(nLinePos)) Then

                                        szLine = (szLine + Chr(m_byBuffer(nLinePos)))
                                        If (34 = m_byBuffer(nLinePos)) Then
                                            nUsingQuotes = 1
                                        End If

                                    Else
                                        ' Bytes $41 to $5A are copied as letters. Anything left
                                        ' over, such as control bytes or $FF, uses the screen-code
                                        ' text.
                                        If (m_byBuffer(nLinePos) >= &H41) And (m_byBuffer(nLinePos) <= &H5A) Then
                                            szLine = (szLine + Chr(m_byBuffer(nLinePos)))

                                        Else
                                            szLine = (szLine & sLine)

                                        End If

                                    End If

                                End If

                            End If

                            nLinePos = (nLinePos + 1)

                        Loop

                        ' Steps past the zero terminator onto the next line's link.
                        nLinePos = (nLinePos + 1)
                        szLine = (szLine & ControlChars.NewLine)
                        Trace.WriteLine(szLine)
                        ' A link of two zero bytes marks the end of the program. Reading the
                        ' second byte past the data relies on the padding added above.
                        bOK = Not (((m_byBuffer(nLinePos) = &H0) And (m_byBuffer(nLinePos + 1) = &H0)))

                    Loop

                Catch oEndEx As IO.EndOfStreamException
                    bOK = False
                End Try

                oBR.Close()
                oFS.Close()

                ' Compares the bytes after the load address with the position where decoding
                ' stopped, which is on the final zero link. For example, a 100-byte file that
                ' stops at position 80 reports 18 extra bytes.
                If (nFileSize - 2) > nLinePos Then
                    frmMain.TopMost = True
                    frmMain.BringToFront()
                    Dim szMessage As String =
                        String.Format("Warning, this file is larger by {0} bytes and contains addition data or assembler code that was not imported.", (nFileSize - 2 - nLinePos))
                    MessageBox.Show(szMessage, My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    frmMain.TopMost = False
                End If

                ' Only the .prg branch sets nExpansion, so .d64 imports are always labelled
                ' "Unexpanded VIC20".
                Dim szExpansion As String = ""
                Select Case nExpansion
                    Case 0 : szExpansion = "Unexpanded VIC20"
                    Case 1 : szExpansion = "VIC20 with 3K expansion"
                    Case 2 : szExpansion = "VIC20 with 8K expansion"
                    Case 3 : szExpansion = "VIC20 with 16K expansion"
                    Case 4 : szExpansion = "VIC20 with 24K expansion"
                End Select

                ' Every header line starts with "!-", and TokeniseLine skips lines that start that
                ' way. The header therefore survives in the editor without ever being tokenised.
                Select Case m_nProgType
                    Case 2
                        sImportPrg &= sFileDetails & ControlChars.NewLine
                        sImportPrg &= sImportInfo & ControlChars.NewLine
                        sImportPrg &= szLine

                    Case 3
                        sImportPrg = String.Concat(
                            "!--------------------------------------------------" & ControlChars.NewLine &
                            "!- ",
                            Format(Now, "Long Date"),
                            " ",
                            Format(Now, "Long Time"),
                            ControlChars.NewLine &
                            "!- Import of : ",
                            sImportInfo,
                            ControlChars.NewLine &
                           "!- From      : ",
                           FileName,
                           ControlChars.NewLine &
                           "!- " & szExpansion & ControlChars.NewLine &
                           "!--------------------------------------------------" & ControlChars.NewLine
                            )
                        sImportPrg &= szLine

                    Case 1
                        sImportPrg = String.Concat(
                            "!--------------------------------------------------" & ControlChars.NewLine &
                            "!- ",
                            Format(Now, "Long Date"),
                            " ",
                            Format(Now, "Long Time"),
                            ControlChars.NewLine &
                            "!- Import of : " & ControlChars.NewLine &
                            "!- ",
                            FileName,
                            ControlChars.NewLine &
                            "!- " & szExpansion & ControlChars.NewLine &
                            "!--------------------------------------------------" & ControlChars.NewLine
                            )
                        sImportPrg &= szLine

                    ' ToString("X2") pads to at least two hex digits, so a load address of 4609
                    ' prints as "1201".
                    Case 4
                        sImportPrg = String.Concat(
                            "!--------------------------------------------------" & ControlChars.NewLine &
                            "!- ",
                            Format(Now, "Long Date"),
                            " ",
                            Format(Now, "Long Time"),
                            ControlChars.NewLine &
                            "!- Import of : " & ControlChars.NewLine &
                            "!- ",
                            FileName,
                            ControlChars.NewLine &
                            "!- Unknown source .prg ($" & nLoadAddress.ToString("X2") & ")" & ControlChars.NewLine &
                            "!--------------------------------------------------" & ControlChars.NewLine
                            )
                        sImportPrg &= szLine

                    Case 5
                        sImportPrg = String.Concat(
                            "!--------------------------------------------------" & ControlChars.NewLine &
                            "!- ",
                            Format(Now, "Long Date"),
                            " ",
                            Format(Now, "Long Time"),
                            ControlChars.NewLine &
                            "!- Import of : " & ControlChars.NewLine &
                            "!- ",
                            FileName,
                            ControlChars.NewLine &
                            "!- C64 Basic ($" & nLoadAddress.ToString("X2") & ")" & ControlChars.NewLine &
                            "!--------------------------------------------------" & ControlChars.NewLine
                            )
                        sImportPrg &= szLine

                End Select

                frmMain.Text = My.Settings.cfgAppName
                SaveLastDirectory(FileName)

            Else

                MessageBox.Show("Can't find requested file.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            Dim sMessage As String = "General Exception in cVIC20Prg. This is usually because you are trying to import a binary" &
                ControlChars.NewLine & "or machine code program."
            MessageBox.Show(sMessage, My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            FileName = "##NOFILE##"
            Return "##NOFILE##"
        End Try

        Return sImportPrg

    End Function

    ''' <summary>
    ''' Copies the tokenised image into frmMain.m_oMemory.m_byRAM at the program's base address. An
    ''' empty szExpansion takes the base from the settings, including cfgCodeBase. A named expansion
    ''' always uses that machine's default base, and an unrecognised name leaves the base at 0.
    ''' </summary>
    Public Sub SaveBinaryToMemory(bAutoSave As Boolean, szExpansion As String)

        Dim nMemoryPos As Integer = 0
        Dim i As Integer
        With frmMain.m_oMemory
            Select Case szExpansion
                Case Is = ""
                    'use value in settings.vb
                    If My.Settings.cfgUseDefaultStartAddress Then
                        Select Case My.Settings.cfgExpansion
                            Case 0 : nMemoryPos = &H1001 : .m_byRAM(nMemoryPos) = 1 : .m_byRAM(nMemoryPos + 1) = &H10
                            Case 1 : nMemoryPos = &H401 : .m_byRAM(nMemoryPos) = 1 : .m_byRAM(nMemoryPos + 1) = 4
                            Case 2 : nMemoryPos = &H1201 : .m_byRAM(nMemoryPos) = 1 : .m_byRAM(nMemoryPos + 1) = &H12
                            Case 3 : nMemoryPos = &H1201 : .m_byRAM(nMemoryPos) = 1 : .m_byRAM(nMemoryPos + 1) = &H12
                            Case 4 : nMemoryPos = &H1201 : .m_byRAM(nMemoryPos) = 1 : .m_byRAM(nMemoryPos + 1) = &H12
                        End Select

                    Else
                        'use user specified base
                        Dim val As String = My.Settings.cfgCodeBase
                        Dim hexVal As String = ""
                        Dim nControlCode As Integer = 0


                        If val.StartsWith("$") Then
                            hexVal = val.Replace("$", "")
                            nControlCode = Convert.ToInt32(hexVal, 16) ' Hex
                        Else
                            nControlCode = Convert.ToInt32(val, 10)   ' Decimal string
                        End If
                        nMemoryPos = nControlCode
                        ' For a user base such as 4609, the low byte 1 and the high byte 18 are
                        ' written at the base address.
                        .m_byRAM(nMemoryPos) = CByte(nMemoryPos And 255)
                        .m_byRAM(nMemoryPos + 1) = CByte(nMemoryPos >> 8)
                    End If

                Case Is = "Unexpanded"
                    nMemoryPos = &H1001
                    .m_byRAM(nMemoryPos) = 1
                    .m_byRAM(nMemoryPos + 1) = &H10
                Case Is = "3kExpansion"
                    nMemoryPos = &H401
                    .m_byRAM(nMemoryPos) = 1
                    .m_byRAM(nMemoryPos + 1) = &H4
                Case Is = "8kExpansion", "16kExpansion", "24kExpansion"
                    nMemoryPos = &H1201
                    .m_byRAM(nMemoryPos) = 1
                    .m_byRAM(nMemoryPos + 1) = &H12
            End Select

            ' Copies the same m_lMemPointer + 2 bytes as SaveBinary, starting at nMemoryPos so
            ' that the first line's link sits at the load address.
            For i = 0 To m_lMemPointer + 1
                .m_byRAM(nMemoryPos + i) = m_byMemory(i)
            Next

        End With

        ' Flags the memory object as changed so its consumers can pick up the new contents.
        frmMain.m_oMemory.Updated = True

    End Sub

    ''' <summary>
    ''' Builds the .prg image: a two-byte load address, then m_lMemPointer + 2 bytes of m_byMemory.
    ''' It writes the image to a chosen file or .d64 image, or to the auto-run file when bAutoSave
    ''' is set. Returns False only when CheckFileSize is declined, and True otherwise, even if the
    ''' save dialog is cancelled.
    ''' </summary>
    Public Function SaveBinary(bAutoSave As Boolean, szExpansion As String) As Boolean

        Dim m_byBuffer(65500) As Byte
        Dim i As Integer

        ' With default addresses, an empty szExpansion follows cfgExpansion and a named expansion
        ' picks its own base. Without default addresses, cfgCodeBase is used whatever szExpansion
        ' says.
        If My.Settings.cfgUseDefaultStartAddress Then
            Select Case szExpansion
                Case Is = "" :
                    'use value in settings.vb
                    Select Case My.Settings.cfgExpansion
                        Case 0
                            m_byBuffer(0) = 1
                            m_byBuffer(1) = &H10
                        Case 1
                            m_byBuffer(0) = 1
                            m_byBuffer(1) = 4
                        Case 2
                            m_byBuffer(0) = 1
                            m_byBuffer(1) = &H12
                        Case 3
                            m_byBuffer(0) = 1
                            m_byBuffer(1) = &H12
                        Case 4
                            m_byBuffer(0) = 1
                            m_byBuffer(1) = &H12
                    End Select


                Case Is = "Unexpanded"
                    m_byBuffer(0) = 1
                    m_byBuffer(1) = &H10

                Case Is = "3kExpansion"
                    m_byBuffer(0) = 1
                    m_byBuffer(1) = &H4

                Case Is = "8kExpansion", "16kExpansion", "24kExpansion"
                    m_byBuffer(0) = 1
                    m_byBuffer(1) = &H12

            End Select

        Else
            'use user specified base
            Dim val As String = My.Settings.cfgCodeBase
            Dim hexVal As String = ""
            Dim nControlCode As Integer = 0

            If val.StartsWith("$") Then
                hexVal = val.Replace("$", "")
                nControlCode = Convert.ToInt32(hexVal, 16) ' Hex
            Else
                nControlCode = Convert.ToInt32(val, 10)   ' Decimal string
            End If

            ' Load address, low byte first: "$1201" gives the bytes 01 12.
            m_byBuffer(0) = CByte(nControlCode And 255)
            m_byBuffer(1) = CByte(nControlCode >> 8)

        End If

        ' With a library and cfgSaveBASICRam, m_lMemPointer itself is set to $7800. The copy then
        ' takes in the library bytes loaded into m_byMemory, and EndAddress and any later save see
        ' that size too.
        If (m_bUsingLibrary And My.Settings.cfgSaveBASICRam) Then
            m_lMemPointer = &H7800
        End If

        For i = 0 To m_lMemPointer + 1
            m_byBuffer(i + 2) = m_byMemory(i)
        Next

        ' The limit check uses m_lMemPointer, which is the program body without its load address.
        If CheckFileSize(CInt(m_lMemPointer), szExpansion) = False Then Return False

        Dim szFileName As String

        If bAutoSave = False Then

            Dim oSaveFileDialog As SaveFileDialog = New SaveFileDialog
            oSaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            oSaveFileDialog.Filter = "Program Files (*.prg)|*.prg|D64 Image (*.D64)|*.d64|All Files (*.*)|*.*"
            Dim oCtrl As Form = FrmMain

            If oSaveFileDialog.ShowDialog(oCtrl) = Windows.Forms.DialogResult.OK Then

                szFileName = oSaveFileDialog.FileName
                If m_bUsingLibrary And My.Settings.cfgSaveBASICRam Then
                    ' Trims the buffer to its final size. Normally that is m_lMemPointer + 4
                    ' bytes: two address bytes, the program and the two-byte closing link, so a
                    ' 20-byte program gives a 24-byte file. With the library option the upper
                    ' bound is $7800.
                    ReDim Preserve m_byBuffer(&H7800)
                Else
                    ReDim Preserve m_byBuffer(CInt(m_lMemPointer + 3))
                End If
                ' The .d64 test is case-sensitive on ".D64" or ".d64". Any other name, including
                ' mixed-case ".D64" variants, is written as a raw .prg.
                If (szFileName.EndsWith(".D64") Or szFileName.EndsWith(".d64")) Then
                    SavePrgToD64Image(szFileName, m_byBuffer)
                Else
                    System.IO.File.WriteAllBytes(szFileName, m_byBuffer)
                End If
                SaveLastDirectory(szFileName)

            End If

        Else

            ' The auto-save path has no dialog. It writes to cfgTempDir with the cfgAutoPrg name
            ' and always sizes the file from m_lMemPointer + 3.
            szFileName = My.Settings.cfgTempDir & "\" & My.Settings.cfgAutoPrg
            ReDim Preserve m_byBuffer(CInt(m_lMemPointer + 3))
            System.IO.File.WriteAllBytes(szFileName, m_byBuffer)
            SaveLastDirectory(szFileName)

        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns a Boolean boxed as Object: True when nFileSize fits the limit for the expansion, or
    ''' when the user agrees to go ahead anyway. For example, an unexpanded target allows up to $DFF
    ''' = 3583 bytes. An unrecognised expansion name leaves the limit at 0, so any non-empty program
    ''' prompts.
    ''' </summary>
    Private Function CheckFileSize(ByVal nFileSize As Integer, ByVal szExpansion As String) As Object

        Dim nMemoryLimit As Integer = 0

        Select Case szExpansion
            Case Is = "" : Select Case My.Settings.cfgExpansion
                    Case 0 : nMemoryLimit = &HDFF
                    Case 1 : nMemoryLimit = &H19FF
                    Case 2 : nMemoryLimit = &H2DFF
                    Case 3 : nMemoryLimit = &H4DFF
                    Case 4 : nMemoryLimit = &H6DFF
                End Select
            Case Is = "Unexpanded" : nMemoryLimit = &HDFF
            Case Is = "3kExpansion" : nMemoryLimit = &H19FF
            Case Is = "8kExpansion" : nMemoryLimit = &H2DFF
            Case Is = "16kExpansion" : nMemoryLimit = &H4DFF
            Case Is = "24kExpansion" : nMemoryLimit = &H6DFF
        End Select

        If nFileSize > nMemoryLimit Then
            If MessageBox.Show("This .prg is larger than the target memory configuration." & ControlChars.NewLine &
                    "Generate it anyway?", My.Settings.cfgAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Return True
            End If
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Asks for the name the program should have inside the image, creates a new image, adds
    ''' byBuffer as that file and saves it to FileName. Cancelling the name dialog writes nothing.
    ''' </summary>
    Private Sub SavePrgToD64Image(ByVal FileName As String, ByVal byBuffer As Byte())

        Dim dlgGetPrgName As New dlgGetPrgName
        Dim szTempName As String

        If dlgGetPrgName.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim m_oD64Image As New cD64Image
            szTempName = My.Computer.FileSystem.GetName(FileName)
            m_oD64Image.CreateNewImage(dlgGetPrgName.szName, 26)
            m_oD64Image.AddFile(dlgGetPrgName.szName, byBuffer)
            m_oD64Image.SaveImage(FileName)
        End If

    End Sub

    ''' <summary>
    ''' Low byte through hex text: the last two hex digits of lNum. For example, 4609 is "1201",
    ''' which gives "01" and so 1. With no declared return type the result comes back as Object, and
    ''' callers convert it with CByte.
    ''' </summary>
    Private Function LoByte(ByVal lNum As Long)

        Dim nTop As Integer
        Dim sNumHex = Hex(lNum)

        sNumHex = Right(sNumHex, 2)
        nTop = CInt("&H" & sNumHex)
        Return nTop

    End Function

    ''' <summary>
    ''' High byte through hex text: the hex is padded to four digits and the first two are taken.
    ''' For example, 10 becomes "000A" and gives 0, and 4609 gives $12 = 18. For values with five or
    ''' more hex digits the leftmost two digits are taken.
    ''' </summary>
    Private Function HiByte(ByVal lNum As Long)

        Dim nTop As Integer
        Dim sNumHex = Hex(lNum)

        If Len(sNumHex) = 1 Then sNumHex = "000" & sNumHex
        If Len(sNumHex) = 2 Then sNumHex = "00" & sNumHex
        If Len(sNumHex) = 3 Then sNumHex = "0" & sNumHex

        sNumHex = Left(sNumHex, 2)
        nTop = CLng("&H" & sNumHex)
        Return nTop

    End Function

    ''' <summary>
    ''' Appends one byte at m_lMemPointer and advances it. Every tokenised byte goes through here,
    ''' so the pointer always equals the image length. An index past 65535 throws, and
    ''' TokeniseLine's handler reports it.
    ''' </summary>
    Private Sub Push(ByVal byByte As Byte)

        m_byMemory(m_lMemPointer) = byByte
        m_lMemPointer += 1

    End Sub

    ''' <summary>
    ''' Scans from the 0-based index nStart for the next space. It returns that index plus one,
    ''' which is the space's 1-based position, or -1 when none is found. For example, "10 PRINT"
    ''' from 0 gives 3. Quote characters are not looked at.
    ''' </summary>
    Public Function GetSpacePos(ByVal nStart As Integer, ByVal szLine As String)

        Dim sChar As String
        Dim i As Integer
        Dim nPos As Integer = -1
        Dim bDone As Boolean

        i = nStart
        nPos = -1

        Do While Not (bDone) And i < Len(szLine)
            sChar = szLine(i)
            If sChar = " " Then
                'found next unquoted space
                bDone = True
            Else
                i += 1
            End If
        Loop

        If bDone Then
            nPos = i + 1
        Else
            nPos = -1
        End If

        Return nPos

    End Function

    ''' <summary>
    ''' Tokenises one source line and appends it to m_byMemory. The steps are: two placeholder link
    ''' bytes, the line number low then high, the body with keywords as single tokens and characters
    ''' mapped to VIC bytes, and a zero terminator. The link is then patched with the address just
    ''' past this line. Errors are traced and set frmMain.m_bPrgError, and the line is abandoned,
    ''' but bytes already pushed for it stay in the image.
    ''' </summary>
    Public Sub TokeniseLine(ByVal stLine As String, Optional szExpansion As String = "")

        Dim nOldMemPointer As Long
        Dim nLineNumber As Integer
        Dim nArraySize As Integer
        Dim ncount As Integer = 0
        Dim szCurrentLine As String = stLine
        Dim szLine As String
        Dim szLineNum As String
        Dim sLine As String
        Dim bUsingQuotes As Boolean
        Dim bUsingREM As Boolean
        Dim bUsingData As Boolean
        Dim bCharComplete As Boolean
        Dim sChar As Char
        Dim nLoop As Integer
        Dim nCounter As Integer
        Dim nKeywordLength As Integer
        Dim nMultiplier As Integer
        Dim nUsingQoutes As Integer
        Dim szNextColonStr As String
        Dim nLineTokeniseStartPos As Integer
        Dim nLineAddress As Integer
        Dim nError As Integer = 0

        Dim nNumOfBytes As Integer

        Try

            ' A blank or all-space line is an error and produces no bytes.
            If Len(Trim(stLine)) = 0 Then
                frmMain.oTrace.TraceError("Cannot generate blank line(s)")
                frmMain.m_bPrgError = True
                Exit Sub
            End If

            'remove lines from qbasic if not able to write this prg
            If InStr(stLine, "!halt", vbTextCompare) Then
                frmMain.m_bHalt = True
                Exit Sub
            End If

            'ignore remark line comments
            szLine = Trim(stLine)
            ' Lines starting with "!-", such as the headers ImportPrg writes, are comments for the
            ' editor only.
            If szLine.StartsWith("!-") Then Exit Sub

            'check to see if string markers
            nUsingQoutes = 0
            ' An odd number of quote characters only raises a warning, and tokenising carries on.
            For nCounter = 0 To Len(stLine) - 1
                If stLine(nCounter) = """" Then
                    nUsingQoutes = nUsingQoutes + 1
                End If
            Next

            If (nUsingQoutes Mod 2) <> 0 Then
                frmMain.oTrace.TraceWarning("Line """ & stLine & """ string is not started or terminated properly")
            End If

            'check to see if brackets
            nUsingQoutes = 0
            ' Opening and closing brackets are counted together, so only an odd total is caught:
            ' "((" is even and passes without a warning.
            For nCounter = 0 To Len(stLine) - 1
                If (stLine(nCounter) = "(") Or (stLine(nCounter) = ")") Then
                    nUsingQoutes = nUsingQoutes + 1
                End If
            Next

            If (nUsingQoutes Mod 2) <> 0 Then
                frmMain.oTrace.TraceWarning("Line """ & stLine & """ bracket mismatch")
            End If

            szLine = stLine

            'is this the command to load a library
            If InStr(szLine, "uselib", vbTextCompare) > 0 Then
                Dim szData As String = szLine
                Dim nInQuotes As Integer = InStr(szData, """", vbTextCompare)
                If nInQuotes > 0 Then
                    Dim nDataInQuotes As Integer = InStr(nInQuotes + 1, szData, """", vbTextCompare)
                    szData = Microsoft.VisualBasic.Left(szData, nInQuotes) & Microsoft.VisualBasic.Right(szData, Len(szData) - nDataInQuotes)
                End If
                nInQuotes = InStr(szData, "rem", vbTextCompare)
                If nInQuotes > 0 Then
                    szData = Microsoft.VisualBasic.Left(szData, (nInQuotes - 1))
                End If
                nInQuotes = InStr(szData, "data", vbTextCompare)
                If nInQuotes > 0 Then
                    szData = Microsoft.VisualBasic.Left(szData, (nInQuotes - 1))
                End If

                If InStr(szData, "uselib", vbTextCompare) > 0 Then
                    szLine = LoadLibrary(szData)
                End If

                If szLine = "Library Error" Then
                    frmMain.oTrace.TraceError("""" & stLine & """ unknown/invalid library")
                    frmMain.m_bPrgError = True
                    Exit Sub
                End If
                szCurrentLine = szLine
            End If

            ' Once a library is loaded, any line naming one of its procedures is rewritten by
            ' GetSysCommand. The line number is taken from the first space-separated field, and
            ' bResult coming back True means the parameters did not match.
            If m_bUsingLibrary Then

                Dim szProcName As String = m_oLibrary.ScanLineForProcedures(szLine)
                If szProcName <> "" Then
                    Dim sTmp As String() = szLine.Split(" ")
                    Dim nNumCmdSequence As Integer = CInt(Val(sTmp(0)))
                    Dim bResult As Boolean = False
                    szLine = m_oLibrary.GetSysCommand(nNumCmdSequence, szProcName, szLine, bResult)
                    If bResult Then
                        frmMain.oTrace.TraceError("""" & stLine & """ Invalid or mismatched parameter types")
                        frmMain.m_bPrgError = True
                        Exit Sub
                    End If
                End If

                szCurrentLine = szLine

            End If

            'initialise variables

            szLine = UpdateLineWithConstants(szLine)
            szLineNum = ""
            nLineNumber = 0
            bCharComplete = False
            ncount = 0

            'extract line number from string
            Do While ncount < 5
                If Not IsNumeric(szLine(ncount)) Then Exit Do
                szLineNum = szLineNum & szLine(ncount)
                ncount += 1
                bCharComplete = True
            Loop

            'convert line start string to integer and validate
            If bCharComplete Then
                nLineNumber = Convert.ToInt32(szLineNum)
                If (nLineNumber < 0) Or (nLineNumber > 65535) Or (bCharComplete = False) Then
                    frmMain.oTrace.TraceError("""" & szLineNum & """ is an invalid line number")
                    frmMain.m_bPrgError = True
                    Exit Sub
                End If
            Else
                frmMain.oTrace.TraceError("""" & szLine & """ is an invalid line number")
                frmMain.m_bPrgError = True
                Exit Sub
            End If

            'put in padding line start bytes to be updated later
            nOldMemPointer = m_lMemPointer
            Push(0)
            Push(0)
            ' Line number, low byte first: 10 is pushed as 0A 00.
            Push(CByte(LoByte(nLineNumber)))
            Push(CByte(HiByte(nLineNumber)))

            ' extract line from data
            sLine = Trim(Microsoft.VisualBasic.Right(szLine, szLine.Length - ncount))
            szNextColonStr = ""
            nLineTokeniseStartPos = 0
            bUsingQuotes = False
            ' nArraySize counts the characters left and is reduced alongside each cut of sLine;
            ' the loop ends when either reaches zero.
            nArraySize = sLine.Length
            Dim nTokenMatch As Boolean = False
            bUsingData = False
            bUsingREM = False
            nError = 0

            'search and replace tokens
            Do While (sLine.Length > 0) And (nArraySize > 0)

                sChar = sLine(0)
                Select Case sChar

                    ' A "{" starts a control code: "{name}", "{name*n}", "{n}" for a decimal byte,
                    ' or the "{*}" and "{**n}" forms handled by ParseStarCodeString.
                    Case "{"

                        'look for the contents of the control code
                        Dim bControlCodeError As Boolean = False
                        Dim bMultiplierError As Boolean = False
                        Dim bStarError As Boolean = False
                        Dim szMultiply As String = ""

                        'found an escape code so ouput the relevant screen code
                        Dim szControlCode As String = ""

                        nMultiplier = 1

                        ' Manual scan: characters up to "}" build the name, and "*" switches to
                        ' gathering digits for the repeat count. bMultiplierError is the flag that
                        ' ends the loop at the closing brace. A non-digit after the star is a
                        ' control code error. For example, "{X*3}" gives the name "X" and the
                        ' count "3".
                        If sLine.StartsWith("{*") Then
                            bControlCodeError = ParseStarCodeString(sLine, szControlCode, szMultiply)
                            If bControlCodeError Then GoTo ControlCodeError
                        Else

                            Do
                                sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)

                                ' A line that ends inside the braces jumps straight to the
                                ' terminator without pushing the code.
                                If sLine.Length = 0 Then GoTo LineComplete
                                sChar = sLine(0)

                                If bStarError Then
                                    Select Case sChar
                                        Case "}"
                                            bMultiplierError = True

                                            sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                            If sLine.Length = 0 Then Exit Do
                                            sChar = sLine(0)

                                        Case "0" To "9"
                                            szMultiply &= sChar
                                        Case Else
                                            bControlCodeError = True
                                    End Select

                                Else
                                    Select Case sChar
                                        Case "}"
                                            bMultiplierError = True

                                            sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                            If sLine.Length = 0 Then Exit Do
                                            sChar = sLine(0)

                                        Case "*"
                                            bStarError = True
                                        Case Else
                                            szControlCode &= sChar
                                    End Select
                                End If

                            Loop Until bControlCodeError Or bMultiplierError Or sLine.Length = 0

                        End If

                        ' No count means one copy. Digits that overflow Int32 make Convert throw,
                        ' and the handler at the bottom reports it.
                        If szMultiply <> "" Then nMultiplier = Convert.ToInt32(szMultiply)

                        nNumOfBytes = 0
                        Dim bVaildCode As Boolean = True

                        'validate the escape code
                        nNumOfBytes = m_oBasic.ValidScreenCode(szControlCode)

                        If nNumOfBytes < 0 Then
                            If IsNumeric(szControlCode) Then
                                'this screen code could be decimal
                                nNumOfBytes = Convert.ToInt32(szControlCode)
                                If (nNumOfBytes < 0) Or (nNumOfBytes > 255) Then
                                    bVaildCode = False
                                Else
                                    bVaildCode = True
                                End If
                            Else
                                bVaildCode = False
                            End If
                        End If

                        If bVaildCode = False Or bControlCodeError Then GoTo ControlCodeError

                        ' Pushes the byte nMultiplier times, so "{X*3}" writes it three times and
                        ' a count of 0 writes nothing.
                        Do Until nMultiplier <= 0

                            Push(CByte(nNumOfBytes))
                            nMultiplier = nMultiplier - 1

                        Loop

                        Exit Select

' Reached by GoTo from the checks above. It ends the whole method, leaving this line's link as
' zero and its partial bytes in m_byMemory.
ControlCodeError:

                        'report a bracket mismatch error and bomb out
                        frmMain.oTrace.TraceError("Line " & nLineNumber & " invalid control code " & szControlCode)
                        frmMain.m_bPrgError = True
                        nError = 1
                        Exit Sub


                    Case Else
                        If bUsingQuotes = False Then

                            ' the chtacter being examined is not a control code
                            nTokenMatch = False
                            ' Once DATA or REM mode is on, a colon ends it only if bUsingREM was
                            ' also set.
                            If bUsingData Then
                                If bUsingREM Then
                                    If sChar = ":" Then
                                        bUsingREM = False : bUsingData = False
                                    End If
                                End If
                            End If

                            ' Spaces, digits and text in DATA or REM mode skip the keyword search
                            ' and go to the character mapping below, which still folds lower case
                            ' to upper.
                            If bUsingData Or " " = sChar Or IsNumeric(sChar) Then

                            Else
                                'replace BASIC key words with their respective tokens
                                nLoop = 0
                                nTokenMatch = False

                                ' Keywords are tried in table order until the "LAST_TOKEN" entry,
                                ' and the first prefix match wins, so order settles overlapping
                                ' keywords. And binds tighter than Or here: the keyword as stored
                                ' matches only with the length check, while its lower-case form
                                ' matches on its own. String.StartsWith is case-sensitive, so
                                ' mixed case such as "Print" matches neither form.
                                For Each oCode As cKeyWord In m_oBasic.m_cKeywords
                                    If oCode.m_szKeyword = "LAST_TOKEN" Then Exit For
                                    nKeywordLength = oCode.m_szKeyword.Length
                                    If nArraySize >= nKeywordLength And sLine.StartsWith(oCode.m_szKeyword) Or sLine.StartsWith(oCode.m_szKeyword.ToLower) Then
                                        nTokenMatch = True
                                        Push(CByte(oCode.m_nToken))
                                        sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - nKeywordLength)
                                        nArraySize = nArraySize - nKeywordLength
                                        ' Tokens &H8F and &H83 switch to copying the rest as text.
                                        ' Only &H83 also sets bUsingREM, and so only after it can
                                        ' a colon end that mode.
                                        If oCode.m_nToken = &H8F Or oCode.m_nToken = &H83 Then
                                            'a remark or data token has been found so just ouput the string
                                            bUsingData = True
                                            If oCode.m_nToken = &H83 Then bUsingREM = True
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If
                            If nTokenMatch = False Then
                                ' Space through "[" and "]" are pushed unchanged; this covers
                                ' upper-case letters, digits and punctuation. A quote toggles
                                ' string mode for the characters that follow.
                                If (Asc(sChar) >= 32 And Asc(sChar) <= &H5B) Or Asc(sChar) = &H5D Then

                                    ' Translate VIC to ASCII code values
                                    Push(CByte(Asc(sChar)))
                                    If sChar = """" Then
                                        bUsingQuotes = Not (bUsingQuotes)
                                    End If
                                    sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                    nArraySize = nArraySize - 1

                                ElseIf Asc(sChar) >= 96 And Asc(sChar) <= 122 Then

                                    ' lowercase a-z map to small letters A-Z
                                    Push(CByte(Asc(sChar) - 32))
                                    sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                    nArraySize = nArraySize - 1

                                ElseIf Asc(sChar) = &H5E Then

                                    Push(CByte(Asc(sChar)))
                                    sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                    nArraySize = nArraySize - 1
                                Else
                                    frmMain.oTrace.TraceError("Line " & nLineNumber & " unexpected character ")
                                    frmMain.m_bPrgError = True
                                    sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                    nError = 1

                                End If
                            End If
                        Else
                            ' the chtacter being examined is a quoted string
                            If (Asc(sChar) >= 32 And Asc(sChar) <= 64) Or 91 = Asc(sChar) Or &H5D = Asc(sChar) Or &H5E = Asc(sChar) Then

                                ' Translate VIC to ASCII code values
                                Push(CByte(Asc(sChar)))
                                If sChar = """" Then
                                    bUsingQuotes = Not (bUsingQuotes)
                                End If
                                sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                nArraySize = nArraySize - 1

                            Else
                                ' Inside strings the two cases are kept apart. "A" (65) is pushed
                                ' as 65 Or $80 = 193, while "a" (97) is pushed as 97 And $DF = 65.
                                ' Outside strings both cases give 65.
                                If Asc(sChar) >= 65 And Asc(sChar) <= 90 Then
                                    ' upper case A-Z map to shifted letters
                                    Push(CByte(Asc(sChar) Or &H80))
                                    sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                    nArraySize = nArraySize - 1

                                ElseIf Asc(sChar) >= 97 And Asc(sChar) <= 122 Then
                                    ' lower case a-z map to letters A-Z
                                    Push(CByte(Asc(sChar) And &HDF))
                                    sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                    nArraySize = nArraySize - 1

                                Else

                                    ' Characters outside these ranges, such as a tab, are reported
                                    ' and dropped, and the rest of the string is still tokenised.
                                    frmMain.oTrace.TraceError("Line " & nLineNumber & " illegal character in line")
                                    frmMain.m_bPrgError = True
                                    sLine = Microsoft.VisualBasic.Right(sLine, sLine.Length - 1)
                                    nError = 1

                                End If
                            End If
                        End If
                End Select
            Loop

LineComplete:

            'make sure that the last char in the line is zero
            Push(&H0)

            'Update the line length with the size of the data
            Dim nOffset As Integer = 0

            ' An empty szExpansion uses cfgExpansion. An unrecognised name leaves the offset at 0,
            ' which means the unexpanded base.
            If szExpansion = "" Then
                nOffset = My.Settings.cfgExpansion
            Else
                Select Case szExpansion
                    Case Is = "Unexpanded" : nOffset = 0
                    Case Is = "3kExpansion" : nOffset = 1
                    Case Is = "8kExpansion" : nOffset = 2
                    Case Is = "16kExpansion" : nOffset = 3
                    Case Is = "24kExpansion" : nOffset = 4
                End Select
            End If

            ' The link is the address just past this line's terminator, which is where the next
            ' line will start. For example, the first line "10 PRINT" on an unexpanded machine
            ' pushes 6 bytes, giving the link $1001 + 6 = $1007.
            If My.Settings.cfgUseDefaultStartAddress Then
                Select Case nOffset
                    Case Is = 0 : nLineAddress = CInt(CInt(&H1001) + m_lMemPointer)
                    Case Is = 1 : nLineAddress = CInt(CInt(&H401) + m_lMemPointer)
                    Case Is = 2 : nLineAddress = CInt(CInt(&H1201) + m_lMemPointer)
                    Case Is = 3 : nLineAddress = CInt(CInt(&H1201) + m_lMemPointer)
                    Case Is = 4 : nLineAddress = CInt(CInt(&H1201) + m_lMemPointer)
                End Select
            Else
                'use user specified base
                Dim val As String = My.Settings.cfgCodeBase
                Dim hexVal As String = ""
                Dim nControlCode As Integer = 0


                If val.StartsWith("$") Then
                    hexVal = val.Replace("$", "")
                    nControlCode = Convert.ToInt32(hexVal, 16) ' Hex
                Else
                    nControlCode = Convert.ToInt32(val, 10)   ' Decimal string
                End If

                ' A user base from cfgCodeBase is parsed the same way as in StartAddress, and
                ' m_lMemPointer is added to it.
                nLineAddress = CInt(nControlCode + CLng(m_lMemPointer))


            End If

            'insert the length into the two line start length placeholders
            m_byMemory(nOldMemPointer) = CByte(LoByte(nLineAddress))
            m_byMemory(nOldMemPointer + 1) = CByte(HiByte(nLineAddress))

        Catch ex As Exception
            frmMain.oTrace.TraceError("General Exception in cVIC20Prg : " & ex.ToString)
            frmMain.m_bPrgError = True
        End Try

    End Sub

    ''' <summary>
    ''' Handles "{*}" and "{**n}". It returns True on error and False on success, and on success it
    ''' cuts the code from the front of szLine and sets the name to "*". "{*}" gives multiplier "1"
    ''' and cuts 3 characters. For "{**5}", after removing "{**" the "}" is found at position 2, so
    ''' the multiplier is "5" and 2 + 3 = 5 characters are cut.
    ''' </summary>
    Private Function ParseStarCodeString(ByRef szLine As String, ByRef szControlCode As String, ByRef szControlCodeMultiplier As String) As Boolean

        Dim nNumOfStars As Integer = 0
        Dim nChar As Integer = 1

        Dim bErrorFlag As Boolean
        Dim szCode As String = szLine

        Try
            ' Counts stars from index 1 up to the first "}" or the second-to-last character of the
            ' line.
            Do
                If szCode(nChar) = "*" Then nNumOfStars = nNumOfStars + 1
                nChar += 1
            Loop Until nChar = szCode.Length - 1 Or szCode(nChar) = "}"

            Dim nModify As Integer = 0

            Select Case nNumOfStars
                Case Is = 1
                    szControlCodeMultiplier = "1"
                    nModify = 3
                Case Is = 2

                    ' Replace removes every "{**" in the line, but only the text before the first
                    ' "}" is kept as the count. A non-numeric count is passed back as it is, and
                    ' the caller's Convert.ToInt32 then fails.
                    szCode = szCode.Replace("{**", "")

                    Dim nChr As Integer = InStr(szCode, "}", vbTextCompare)
                    If nChr = 0 Then bErrorFlag = True : Return bErrorFlag
                    szCode = Microsoft.VisualBasic.Left(szCode, (nChr - 1))

                    szControlCodeMultiplier = szCode
                    nModify = nChr + 3

                ' Three or more stars are not a valid form.
                Case Else
                    bErrorFlag = True
                    Return bErrorFlag

            End Select

            szLine = Microsoft.VisualBasic.Right(szLine, szLine.Length - nModify)
            szControlCode = "*"
            bErrorFlag = False

        Catch ex As Exception
            bErrorFlag = True
        End Try

        Return bErrorFlag

    End Function

    ''' <summary>
    ''' Swaps the case of ASCII letters by moving them 32 places: "a" gives 65 and "A" gives 97.
    ''' Every other character returns its own code.
    ''' </summary>
    Private Function TranslateCharacter(ByVal szChar As String) As Integer

        Dim nValue As Integer

        Dim nChar As Integer = Asc(szChar)

        Select Case nChar
            Case 97 To 122 : nValue = nChar - 32
            Case 65 To 90 : nValue = nChar + 32
            Case Else : nValue = nChar
        End Select

        Return nValue

    End Function

    ''' <summary>
    ''' Substitutes the constants in m_oBasic.m_cConstants throughout the line, in list order and
    ''' ignoring case. The first "rem", found anywhere and in any case, splits off the tail of the
    ''' line and keeps it untouched. Without a "rem", only the first quoted string is swapped for a
    ''' placeholder and restored afterwards. For example, with a constant MAX = 10, '10 A=MAX:PRINT
    ''' "MAX"' becomes '10 A=10:PRINT "MAX"'.
    ''' </summary>
    Private Function UpdateLineWithConstants(ByVal szLine As String) As String

        Dim szNewLine As String = szLine
        Dim szQStr As String = ""
        Dim szQReplace As String = "####222####"
        Dim nCharPos As Integer
        Dim szRem As String = ""
        Dim bQuoted As Boolean = False
        Dim bRem As Boolean = False

        'find any remark statements and dont process them
        nCharPos = InStr(szNewLine, "rem", vbTextCompare)
        ' When a "rem" is found the quote protection is skipped, so strings before the remark are
        ' substituted too.
        If nCharPos > 0 Then
            szRem = Microsoft.VisualBasic.Right(szNewLine, Len(szNewLine) - nCharPos + 1)
            szNewLine = Microsoft.VisualBasic.Left(szNewLine, nCharPos - 1)
            bRem = True
        Else

            'now find quoted strings and ignore them
            nCharPos = InStr(szNewLine, """", vbTextCompare)


            If nCharPos > 0 Then

                Dim bQuotePos As Integer = InStr(nCharPos + 1, szNewLine, """", vbTextCompare)

                ' With no closing quote, everything from the opening quote to the end of the line
                ' is protected.
                If bQuotePos = 0 Then bQuotePos = szNewLine.Length

                szQStr = Mid(szNewLine, nCharPos, bQuotePos + 1 - nCharPos)
                szNewLine = Microsoft.VisualBasic.Left(szNewLine, nCharPos - 1) & szQReplace & Microsoft.VisualBasic.Right(szNewLine, Len(szNewLine) - bQuotePos)
                bQuoted = True

            End If
        End If

        For Each oConstant As tConstant In m_oBasic.m_cConstants
            ' The replacement is plain substring matching, so a constant's name is also replaced
            ' inside longer words.
            szNewLine = Replace(szNewLine, oConstant.sConstant, oConstant.sValue, , , CompareMethod.Text)
        Next

        If bQuoted Then
            szNewLine = Replace(szNewLine, szQReplace, szQStr, , , CompareMethod.Text)
        End If

        If bRem Then
            szNewLine = szNewLine & szRem
        End If

        Return szNewLine

    End Function


#Region "helper functions"

    ''' <summary>
    ''' Returns the 1-based position of the first "REM", in any case. It returns 0 when there is
    ''' none, or when an odd number of quotes come before it, because the REM is then inside a
    ''' string. For example, 'PRINT "A REM"' gives 0.
    ''' </summary>
    Private Function REMInline(ByVal sLine As String)

        'returns the position of the start of the REM or zero if not found

        Dim nCharPos As Integer = 0
        Dim nChar As Integer = 0
        Dim nQouteCount As Integer = 0
        Dim szLine As String

        szLine = sLine

        nCharPos = InStr(szLine, "REM", vbTextCompare)

        If nCharPos Then

            For nChar = 0 To nCharPos
                If szLine(nChar) = """" Then nQouteCount = nQouteCount + 1
            Next

            If (nQouteCount) Mod 2 = 1 Then Return (0)
            Return (nCharPos)

        End If

        nCharPos = 0
        Return (nCharPos)

    End Function

    ''' <summary>
    ''' Inserts a space at the 0-based position nPos unless one is already there or nPos is the end
    ''' of the line. For example, ("PRINTA", 5) gives "PRINT A".
    ''' </summary>
    Private Function InsertSpace(ByVal szLine As String, ByVal nPos As Integer) As String

        Dim szNewLine As String

        If nPos = szLine.Length Then Return szLine

        If szLine(nPos) <> " " Then
            Dim szPart1 As String
            Dim szPart2 As String
            szPart1 = Left(szLine, nPos)
            szPart2 = Right(szLine, Len(szLine) - nPos)
            szNewLine = szPart1 & " " & szPart2
        Else
            szNewLine = szLine
        End If

        Return (szNewLine)

    End Function

    ''' <summary>
    ''' Finds sToken from the 1-based position nStart, ignoring case, and reports whether a space
    ''' directly follows it. An empty token gives False. An absent token makes InStr return 0, so
    ''' the character at position Len(sToken) is tested instead. On an exception the error is traced
    ''' and the function falls out returning False.
    ''' </summary>
    Public Function SpaceAfterToken(ByVal sToken As String, ByVal nStart As Integer, ByVal sOrigLine As String) As Boolean

        Dim nTokenPos As Integer
        Dim sTokenExtract As String

        Try
            If sToken = "" Then Return False
            nTokenPos = InStr(nStart, sOrigLine, sToken, vbTextCompare)
            sTokenExtract = Mid(sOrigLine, nTokenPos + Len(sToken), 1)
            If sTokenExtract = " " Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            frmMain.oTrace.TraceError("General Exception in cVIC20Prg : " & ex.ToString)
        End Try

    End Function

#End Region

#Region "screen code parser"

    Public Enum scanMode
        NormalMode = 0
        QuoteMode = 1
        REMMode = 2
        DATAMode = 3
    End Enum

    ''' <summary>
    ''' Splits sLine into screen codes stored in m_stScreenCodes, and puts the text after the last
    ''' "}" in sPrint. It returns -1 for unbalanced braces or an unknown code, 1 if any code was
    ''' found and 0 if none was. For example, "{X*3}HI" stores the code for "{X}" with a count of 3
    ''' and leaves "HI". m_nScreenCodeIndex is reset on every call.
    ''' </summary>
    Public Function GetScreenCodes(ByVal sLine As String, ByRef sPrint As String) As Integer

        'sPrint is a line of text that is to be parsed with screen codes, {} is a control code with codes
        'interspaced with spaces, a mutiplier can be used {holDown 40} where 40 is th number of times
        'a repeat code is ouput. They can be placed in both in side and outside a quoted string
        'the parser returns the code stream and a the string beyond the last token

        Dim nGetScreenCodeMode As Integer
        Dim nCounter As Integer
        Dim i As Integer
        Dim bCodeActive As Boolean = False
        Dim szMultiplier As String
        Dim nTokenStarPos As Integer
        Dim nCodeEnd As Integer
        Dim nNumOfOpeners As Integer = 0
        Dim nNumOfClosures As Integer = 0
        Dim sToken As String
        Dim nStarPos As Integer
        Dim nScreenCode As Integer

        nGetScreenCodeMode = scanMode.NormalMode

        'count number of { and } characters to make sure that they are both present
        For nCounter = 1 To Len(sLine)
            If Mid(sLine, nCounter, 1) = "{" Then
                nNumOfOpeners = nNumOfOpeners + 1
            ElseIf Mid(sLine, nCounter, 1) = "}" Then
                nNumOfClosures = nNumOfClosures + 1
            End If
        Next

        ' Equal counts are the only brace check; the order of "{" and "}" is not tested.
        If nNumOfOpeners <> nNumOfClosures Then Return (-1)

        m_nScreenCodeIndex = 0

        'go through the string
        For nCounter = 1 To Len(sLine) - 1

            If Mid(sLine, nCounter, 1) = "{" Then

                'see if this is the start of a multiplier

                bCodeActive = True
                nTokenStarPos = nCounter

                'find the end of the token
                i = nCounter
                Do Until Mid(sLine, i, 1) = "}"
                    i = i + 1
                Loop
                nCodeEnd = i

                sToken = Mid(sLine, nTokenStarPos + 1, nCodeEnd - nTokenStarPos - 1)

                'search whether this token has a *

                nStarPos = InStr(sToken, "*", vbTextCompare)
                ' A token that is just "*" is looked up as the literal code "{*}" rather than as a
                ' name with a count.
                If nStarPos <> 0 And sToken <> "*" Then

                    If Not IsNumeric(nStarPos - 1) And Not IsNumeric(nStarPos + 1) Then
                        Trace.WriteLine("error -1")
                        Return -1
                    End If

                    ' nStarPos is 1-based, so the character before the star is sToken(nStarPos - 2).
                    If nStarPos > 1 AndAlso IsNumeric(sToken(nStarPos - 2)) Then

                        If DecodeLeftMultiplier(sToken) = False Then
                            Trace.WriteLine("error -1")
                            Return -1
                        End If
                        sToken = m_szScreenCode
                        szMultiplier = CStr(m_nMultiplier)
                    Else
                        If DecodeRightMultiplier(sToken) = False Then
                            Trace.WriteLine("error -1")
                            Return -1
                        End If
                        sToken = m_szScreenCode
                        szMultiplier = CStr(m_nMultiplier)
                    End If
                Else
                    szMultiplier = CStr(1)
                    nStarPos = 1
                End If

                sToken = "{" & sToken & "}"

                'retrive the screen code of the token

                nScreenCode = m_oBasic.GetScreenCode(sToken)

                ' The lookup is done on the braced name, so the table must hold names with their
                ' braces.
                If nScreenCode = -1 Then Return -1

                'load the structure

                m_stScreenCodes(m_nScreenCodeIndex).nCode = CByte(nScreenCode)
                ' Past 201 codes in one line the array index overflows. There is no handler in
                ' this method, so the exception reaches the caller.
                m_stScreenCodes(m_nScreenCodeIndex).nCount = CInt(szMultiplier)

                'update the sreeencode counter

                m_nScreenCodeIndex = m_nScreenCodeIndex + 1
                nCounter = nCodeEnd

            End If

        Next

        'extract the rest of the string that needs printing

        sPrint = Microsoft.VisualBasic.Right(sLine, Len(sLine) - nCodeEnd)

        If bCodeActive Then
            GetScreenCodes = (1)
        Else
            GetScreenCodes = (0)
        End If

    End Function

    ''' <summary>
    ''' For "3*X", m_szScreenCode becomes everything after the first star ("X") and m_nMultiplier
    ''' the leading digits (3). With no leading digits Val gives 0. The function always returns
    ''' True.
    ''' </summary>
    Private Function DecodeLeftMultiplier(ByVal szCode As String) As Boolean

        'this prosedure will decode a multiplier from the start of the string and return the code between it
        'and the end of the string.

        Dim sCode As String = ""
        Dim nPos As Integer

        nPos = InStr(szCode, "*", vbTextCompare)
        m_szScreenCode = Microsoft.VisualBasic.Right(szCode, Len(szCode) - nPos)
        nPos = 0

        'step through the multiplier until the screen code begins characters
        Do While IsNumeric(szCode(nPos))
            sCode = sCode & szCode(nPos)
            nPos += 1
            If nPos = Len(szCode) Then Exit Do
        Loop

        m_nMultiplier = CInt(Val(sCode))

        Return (True)

    End Function

    ''' <summary>
    ''' For "X*3", m_szScreenCode becomes the text before the star and m_nMultiplier the digits
    ''' after it. A star in the last position returns False. Because InStr is 1-based, nPos already
    ''' indexes the character after the star in the 0-based string. A non-digit there leaves the
    ''' count at 0.
    ''' </summary>
    Private Function DecodeRightMultiplier(ByVal szCode As String) As Boolean

        'this prosedure will decode a multiplier from the end of the string and return the code before it

        Dim sCode As String = ""
        Dim nPos As Integer

        nPos = InStr(szCode, "*", vbTextCompare)
        m_szScreenCode = Microsoft.VisualBasic.Left(szCode, nPos - 1)

        If nPos < Len(szCode) Then

            'step through the multiplier until the screen code begins characters
            Do While IsNumeric(szCode(nPos))
                sCode = sCode & szCode(nPos)
                nPos += 1
                If nPos = Len(szCode) Then Exit Do
            Loop

            m_nMultiplier = CInt(Val(sCode))

        Else
            Return (False)
        End If

        Return (True)

    End Function

#End Region

    ''' <summary>
    ''' Checks that line numbers in the active program window strictly increase. It returns 1 when
    ''' they do, or minus the first out-of-order number, so "10", "20", "15" gives -15. Lines whose
    ''' Val is 0, such as "!-" headers and blank lines, are ignored, and the scan starts at the
    ''' second line.
    ''' </summary>
    Public Function CheckLineNumberSequence() As Integer

        Dim nNumberOfRows As Integer
        Dim nActiveLine As Integer = -1
        Dim i As Integer
        Dim nErrorLine As Integer
        Dim sTxt() As String

        'get the text
        sTxt = CType(FrmMain.ActiveMdiChild, frmProgram).txtProgram.Lines()
        nErrorLine = 1
        nNumberOfRows = sTxt.GetUpperBound(0) + 1

        For i = 1 To nNumberOfRows - 1
            If Trim(sTxt(i)) <> "" And Val(sTxt(i)) > 0 Then
                If Val(sTxt(i)) > nActiveLine Then
                    nActiveLine = CInt(Val(sTxt(i)))
                Else
                    nErrorLine = CInt(Val(sTxt(i)) * -1)
                    Exit For
                End If
            End If
        Next

        Return nErrorLine

    End Function

    ''' <summary>
    ''' Rejects a line containing "IF" without THEN, GOTO or GOSUB, and one containing THEN without
    ''' IF, GOTO or GOSUB; every other combination passes. Text from the first "rem" or "data"
    ''' onward is ignored, and the words are found as substrings in any case. An exception counts as
    ''' a pass.
    ''' </summary>
    Public Function CheckIfThenGotoGosub(ByVal szLine As String) As Boolean

        Try

            Dim sVal As String
            Dim nCharPos As Integer

            Dim nIF, nThen, nGoto, nGoSub As Integer
            Dim bResult As Boolean

            sVal = szLine

            sVal = StripQuotedString(sVal)

            'remove remark from test
            nCharPos = InStr(sVal, "rem", vbTextCompare)
            If nCharPos > 0 Then
                sVal = Left(sVal, nCharPos - 1)
            End If

            'remove data from test
            nCharPos = InStr(sVal, "data", vbTextCompare)
            If nCharPos > 0 Then
                sVal = Left(sVal, nCharPos - 1)
            End If

            'look for tokens

            nIF = 0
            nThen = 0
            nGoto = 0
            nGoSub = 0
            bResult = False

            nIF = InStr(sVal, "IF", vbTextCompare)
            nThen = InStr(sVal, "THEN", vbTextCompare)
            nGoto = InStr(sVal, "GOTO", vbTextCompare)
            nGoSub = InStr(sVal, "GOSUB", vbTextCompare)

            'check if the line has an IF THEN GOTO or IF THEN GOSUB or THEN GOTO or THEN GOSUB then it is OK
            'or just a goto or just a gosub is OK

            If nIF > 0 And (nThen > 0 Or nGoto > 0 Or nGoSub > 0) Then
                bResult = True
            ElseIf nThen > 0 And nIF > 0 Then
                bResult = True
            ElseIf nGoto > 0 Or nGoSub > 0 Then
                bResult = True
            ElseIf nIF = 0 And nThen = 0 And nGoto = 0 And nGoSub = 0 Then
                bResult = True
            End If


            Return (bResult)

        Catch ex As Exception
            Return (True)
        End Try

    End Function

    ''' <summary>
    ''' Expects exactly three space-separated fields, line number, command and library name, so
    ''' extra or doubled spaces give "Library Error". It loads the library description, copies
    ''' &lt;cfgLibPath&gt;\&lt;name&gt;.bin into m_byMemory at the library's offset from the base,
    ''' and returns a BASIC line that replaces the uselib line. m_lMemPointer is not moved, so these
    ''' bytes sit beyond the tokenised program rather than being counted in it.
    ''' </summary>
    Private Function LoadLibrary(ByVal szLine As String) As String

        Dim sLines() As String
        Dim sLibName As String
        Dim sLibFile As String

        sLines = szLine.Split(" ")

        If sLines.GetUpperBound(0) = 2 Then
            sLibName = sLines(2)
            m_oLibrary = New cLibrary
            If m_oLibrary.Load(sLibName) = False Then Return ("Library Error")
        Else
            Return "Library Error"
        End If

        sLibFile = My.Settings.cfgLibPath & "\" & sLibName & ".bin"

        If System.IO.File.Exists(sLibFile) = False Then Return ("Library Error")

        'import Memory block
        Dim oFS As New System.IO.FileStream(sLibFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim oBR As IO.BinaryReader
        oBR = New IO.BinaryReader(oFS)
        Dim bOK As Boolean = True

        bOK = True
        ' Library bytes are stored from the library's StartAddress less this program's base
        ' (m_byMemory index 0) until end of file; $7000 over a $1001 base gives index 24575. An
        ' expansion chosen for this program (Generate and Launch) sets the base as in SaveBinary.
        Dim nMemPos As Integer = m_oLibrary.StartAddress - StartAddress
        If My.Settings.cfgUseDefaultStartAddress And m_szExp <> "" Then nMemPos = m_oLibrary.StartAddress - If(m_szExp = "Unexpanded", &H1001, If(m_szExp = "3kExpansion", &H401, &H1201))

        Try

            ' Reads bytes until EndOfStreamException. A binary that runs past index 65535 throws
            ' IndexOutOfRangeException instead, which TokeniseLine's handler catches.
            Do While bOK
                m_byMemory(nMemPos) = oBR.ReadByte
                nMemPos += 1
            Loop
        Catch oEndEx As IO.EndOfStreamException
            bOK = False
        End Try

        oBR.Close()
        oFS.Close()

        Dim sLine() As String = szLine.Split(" ")
        ' The line number comes from the first field, so the replacement line keeps the same
        ' number.
        Dim nLine As Integer = CInt(Val(sLines(0)))
        Dim szNewLine As String
        Dim nError As Integer = 0
        szNewLine = ""

        ' For a library starting above $7FFF, the line is only a REM, optionally with the
        ' variable-block assignment. Otherwise it pokes 55 and 56 with the library start's low and
        ' high bytes, so a start of $7000 gives "POKE 55,0 : POKE 56,112".
        If m_oLibrary.StartAddress > &H7FFF Then
            ' The variable assignment is added only when cfgUseVarBlockVar is set and
            ' cfgParamMethod is 1. It assigns VarBlockAddress to the variable named in
            ' cfgVarBlockVar.
            If (My.Settings.cfgUseVarBlockVar And My.Settings.cfgParamMethod = 1) Then
                szNewLine = String.Format("{0} {1} = {2} : REM USING LIBRARY {3}",
                                          nLine,
                                          My.Settings.cfgVarBlockVar,
                                          m_oLibrary.VarBlockAddress,
                                          m_oLibrary.Name.ToUpper)
            Else
                szNewLine = String.Format("{0} REM USING LIBRARY {1}", nLine, m_oLibrary.Name.ToUpper)
            End If
        Else
            If (My.Settings.cfgUseVarBlockVar And My.Settings.cfgParamMethod = 1) Then
                szNewLine = String.Format("{0} POKE 55,{1} : POKE 56,{2} : {3} = {4} : REM USING LIBRARY {5}",
                                          nLine, m_oLibrary.StartAddress And &HFF, m_oLibrary.StartAddress >> 8,
                                          My.Settings.cfgVarBlockVar, m_oLibrary.VarBlockAddress, m_oLibrary.Name.ToUpper)
            Else
                szNewLine = String.Format("{0} POKE 55,{1} : POKE 56,{2} : REM USING LIBRARY {3}",
                                          nLine,
                                          m_oLibrary.StartAddress And &HFF,
                                          m_oLibrary.StartAddress >> 8,
                                          m_oLibrary.Name.ToUpper)
            End If
        End If
        ' Every path that gets here has built a line, so m_bUsingLibrary becomes True. From then
        ' on TokeniseLine passes each line through m_oLibrary.
        If szNewLine <> "Library Error" Then
            m_bUsingLibrary = True
        Else
            m_bUsingLibrary = False
        End If
        Return szNewLine

    End Function

End Class
