' Merges one or more assembled programs into a single memory image, then writes that image to a
' chosen file, a temporary file named by the settings, a P00 file, a D64 disk image or the main
' form's memory. Link fills the three public fields that every save routine reads. Save dispatches
' on a destination keyword. Most file variants prefix the image with its two-byte start address,
' low byte first, only when cfgIncStartAddr is set.
Option Compare Text
Option Explicit On

Public Class cLinker

    ''' <summary>
    ''' Image bytes that belong at m_nStartAddress onwards; only the first m_nSize are meaningful.
    ''' </summary>
    Public m_byBuffer(65535) As Byte
    Public m_nSize As Integer
    Public m_nStartAddress As Integer

    Public Sub New()
        m_nSize = 0
    End Sub

    Public Sub Link(ByVal cPrgs As Collection)
        Dim i As Integer
        Dim nSmalestStartAddress As Integer
        Dim nLargestStartAddress As Integer
        Dim nLength As Integer
        Dim nMem(65535) As Byte
        Dim nPos As Integer
        Dim nPrgNr As Integer
        Dim nFillBytes As Integer

        Dim PrgRec As cPrg

        ' A single program is copied as it stands and keeps its own start address.
        If cPrgs.Count = 1 Then
            m_nStartAddress = cPrgs(1).m_nStartAddress
            m_nSize = cPrgs(1).m_nSize
            For i = 0 To cPrgs(1).m_nSize
                m_byBuffer(i) = cPrgs(1).m_byBuffer(i)
            Next i
        Else
            ' 70000 lies above every 16-bit address, so the first program's start address replaces
            ' it.
            nSmalestStartAddress = 70000
            nLargestStartAddress = 0
            nLength = 0
            For Each PrgRec In cPrgs
                If PrgRec.m_nStartAddress > nLargestStartAddress Then
                    nLargestStartAddress = PrgRec.m_nStartAddress
                End If
                If PrgRec.m_nStartAddress < nSmalestStartAddress Then
                    nSmalestStartAddress = PrgRec.m_nStartAddress
                End If
            Next PrgRec
            m_nStartAddress = nSmalestStartAddress
            ' The size spans the lowest to the highest start address plus the size of the last
            ' program in the collection, so programs need to be added in ascending start order.
            ' For example, programs at 1000 (100 bytes) and 1200 (50 bytes) give 200 + 50 = 250
            ' bytes.
            nLength = cPrgs(cPrgs.Count).m_nSize
            m_nSize = (nLargestStartAddress - nSmalestStartAddress) + nLength

            ReDim nMem(65535)
            ' nPrgNr follows PrgRec's 1-based collection index, so the next program can be looked
            ' up when the gap is computed.
            nPrgNr = 1
            nPos = 0
            For Each PrgRec In cPrgs
                For i = 0 To PrgRec.m_nSize - 1
                    nMem(nPos) = PrgRec.m_byBuffer(i)
                    nPos = nPos + 1
                Next i
                If nPrgNr < cPrgs.Count Then
                    ' Filler fills the space from this program's end to the next start. If the
                    ' programs overlap, the count is negative: nothing is written, and nPos moves
                    ' back, so the next program overwrites the earlier one's tail.
                    nFillBytes = (cPrgs(nPrgNr + 1).m_nStartAddress - cPrgs(nPrgNr).m_nStartAddress) - cPrgs(nPrgNr).m_nsize
                    For i = 0 To nFillBytes - 1
                        nMem(nPos + i) = &HEA
                    Next i
                    nPos = nPos + nFillBytes
                End If
                nPrgNr = nPrgNr + 1
            Next PrgRec
            'copy assembled prg to m_byBuffer
            For i = 0 To m_nSize
                m_byBuffer(i) = nMem(i)
            Next i
        End If

    End Sub

    Public Sub Save(ByVal szDestination As String)
        ' Under Option Compare Text these keywords match regardless of case. An unmatched keyword,
        ' like p00MEM, writes nothing.
        Select Case szDestination
            Case "AUTOPRGFILE"
                SaveBinaryAutoPrg()
            Case "prgFILE"
                SaveBinaryPrg()
            Case "p00FILE"
                SaveBinaryP00()
            Case "prgMEM"
                SaveBinaryPrgToMem()
            Case "p00MEM"
                ' we do not save .P00 data to memory 
                ' P00 is used by emulators that load a program into memory and run it. 
        End Select
    End Sub

    Public Sub SaveBinaryPrg()
        Dim fD As SaveFileDialog
        Dim szFileName As String
        Dim oFS As IO.FileStream
        Dim oBW As IO.BinaryWriter
        Dim i As Integer

        fD = New SaveFileDialog
        fD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        fD.Filter = "Program Files (*.prg)|*.prg|D64 Image (*.D64)|*.D64|All Files (*.*)|*.*"

        If fD.ShowDialog(frmMain) = Windows.Forms.DialogResult.OK Then

            szFileName = fD.FileName

            ' EndsWith is case-sensitive, so both spellings are tested. A D64 name sends the image
            ' into a new disk image instead of a raw file.
            If szFileName.EndsWith(".D64") Or szFileName.EndsWith(".d64") Then
                SavePrgToD64Image(szFileName, m_nStartAddress, m_nSize)
            Else
                ' FileMode.Create replaces any existing file. Bytes go straight to the FileStream;
                ' closing the BinaryWriter also closes the stream beneath it.
                oFs = New IO.FileStream(szFileName, IO.FileMode.Create, IO.FileAccess.Write)
                oBw = New IO.BinaryWriter(oFs)
                ' save prg to disk
                If My.Settings.cfgIncStartAddr Then
                    ' Optional header: low byte, then high byte of the load address.
                    oFs.WriteByte(CByte(m_nStartAddress And &HFF))
                    oFs.WriteByte(CByte(m_nStartAddress >> 8))
                End If
                For i = 0 To m_nSize - 1
                    oFs.WriteByte(m_byBuffer(i))
                Next i
                oBw.Close()
                oFs.Close()
            End If

        End If
    End Sub

    Private Sub SaveBinaryAutoPrg()
        Dim i As Integer
        Dim szTempDir As String
        Dim szEmuPath As String
        Dim szEmuParams As String
        Dim szPrgName As String
        Dim szTotalPath As String
        Dim oFs As IO.FileStream
        Dim oBw As IO.BinaryWriter
        'save temp file on disk
        szTempDir = My.Settings.cfgTempDir
        szEmuPath = My.Settings.cfgEmuPath
        szEmuParams = My.Settings.cfgEmuParams
        szPrgName = My.Settings.cfgAutoPrg
        szTotalPath = FormTempAutoDirectoryName(szTempDir, szPrgName)

        ' The path is built from the temp directory and program name in the settings, and
        ' quotation marks are stripped before the file is opened.
        szTotalPath = szTotalPath.Replace("""", "")             ' remove any quotations
        oFs = New IO.FileStream(szTotalPath, IO.FileMode.Create, IO.FileAccess.Write)
        oBw = New IO.BinaryWriter(oFs)

        If My.Settings.cfgIncStartAddr Then
            oFs.WriteByte(CByte(m_nStartAddress And &HFF))
            oFs.WriteByte(CByte(m_nStartAddress >> 8))
        End If

        For i = 0 To m_nSize - 1
            oFs.WriteByte(m_byBuffer(i))
        Next i

        oBw.Close()
        oFs.Close()

    End Sub

    Public Sub SaveBinaryP00()
        Dim dlgP00 As New dlgP00Name
        Dim fD As SaveFileDialog
        Dim szFileName As String
        Dim oFS As IO.FileStream
        Dim oBW As IO.BinaryWriter
        Dim i As Integer

        ' A name is asked for first; cancelling either dialog writes nothing.
        If dlgP00.ShowDialog = DialogResult.OK Then

            fD = New SaveFileDialog
            fD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            fD.Filter = "P00 Files (*.p00)|*.p00|All Files (*.*)|*.*"

            If fD.ShowDialog(frmMain) = Windows.Forms.DialogResult.OK Then

                szFileName = fD.FileName

                ' Layout written: an eight-byte signature ending in NULL, a 16-byte name field,
                ' two reserved zero bytes, then the optional address and the image.
                oFs = New IO.FileStream(szFileName, IO.FileMode.Create, IO.FileAccess.Write)
                oBw = New IO.BinaryWriter(oFs)

                ' save P00 files to disk

                oFs.WriteByte(&H43)         ' "C"
                oFs.WriteByte(&H36)         ' "6"
                oFs.WriteByte(&H34)         ' "4"
                oFs.WriteByte(&H46)         ' "F"
                oFs.WriteByte(&H69)         ' "i"
                oFs.WriteByte(&H6C)         ' "l"         
                oFs.WriteByte(&H65)         ' "e"
                oFs.WriteByte(&H0)          ' NULL 

                'If there is room for all 8 bytes before the 
                'terminating NULL then data gets added into the header.
                With dlgP00.szName
                    ' One byte per character, padded with zeros up to 16 bytes, so the header
                    ' totals 8 + 16 + 2 = 26 bytes. A name longer than 16 is written whole and
                    ' shifts everything after it.
                    For i = 0 To .Length - 1
                        oFs.WriteByte(CByte(Asc(.Chars(i))))
                    Next i
                    For i = .Length + 1 To 16
                        oFs.WriteByte(CByte(0)) ' write NULL for each empty byte
                    Next
                End With

                'reserved bytes
                oFs.WriteByte(0)    ' reserved position in P00 Header file 
                oFs.WriteByte(0)    ' reserved position in P00 Header file
                
                If My.Settings.cfgIncStartAddr Then
                    oFs.WriteByte(CByte(m_nStartAddress And &HFF))
                    oFs.WriteByte(CByte(m_nStartAddress >> 8))
                End If

                For i = 0 To m_nSize - 1
                    oFs.WriteByte(m_byBuffer(i))
                Next i

                oBw.Close()
                oFs.Close()

            End If
        End If
    End Sub

    Public Sub SaveBinaryPrgToMem()
        Dim i As Integer
        With frmMain.m_oMemory
            ' save Program to memory
            For i = 0 To m_nSize - 1
                ' Each byte lands at m_nStartAddress + i in the main form's RAM array, replacing
                ' what was there. Updated then marks the memory object as changed.
                .m_byRAM(m_nStartAddress + i) = m_byBuffer(i)
            Next i
        End With
        frmMain.m_oMemory.Updated = True
    End Sub
    Private Sub SavePrgToD64Image(ByVal FileName As String, ByVal nStartAddress As Integer, ByVal nPrgSize As Integer)
        Dim Dlg As New dlgGetPrgName
        Dim D64 As cD64Image
        Dim Buffer() As Byte
        Dim i As Integer
        Dim szD64Name As String

        If Dlg.ShowDialog = DialogResult.OK Then
            ' create new D64 image
            D64 = New cD64Image
            ' An upper bound of m_nSize + 1 gives m_nSize + 2 elements: two address bytes plus the
            ' image. The address is always stored here, whatever cfgIncStartAddr says.
            ReDim Buffer(m_nSize + 1)

            ' prg data with start address
            Buffer(0) = CByte(m_nStartAddress And &HFF)
            Buffer(1) = CByte(m_nStartAddress >> 8)
            For i = 0 To m_nSize - 1
                Buffer(i + 2) = m_byBuffer(i)
            Next i
            ' The disk image takes the chosen file's name with its extension, while the file
            ' inside it uses the name entered in the dialog.
            szD64Name = My.Computer.FileSystem.GetName(FileName)
            D64.CreateNewImage(szD64Name, 26)
            D64.AddFile(Dlg.szName, Buffer)
            D64.SaveImage(FileName)
        End If
        
    End Sub


End Class
