''' <summary>
''' Decodes one 32-byte directory entry at the parent's current m_lImageIndex; the offsets match
''' those AddFile writes at DIR_1ST_ENTRY.
''' </summary>
Public Class cD64DirEntry
    Private byTrackSectorNextDir(2) As Byte
    Private byFileType As Byte
    Private byFirstTrackSectorOfFile(2) As Byte
    Private byFileName(16) As Byte
    Private byTrackSectorSSB(2) As Byte
    Private byRelLength As Byte
    Private byFileSize(2) As Byte
    Private bLastEntry As Boolean
    Private szFileName As String
    Private szFileType As String

    Public Sub New(ByVal oParent As cD64Image)
        Dim lBase As Long
        Dim i As Long

        ' The entry is read where the parent's index points now, so the parent must position
        ' m_lImageIndex before each New.
        lBase = oParent.m_lImageIndex

        byTrackSectorNextDir(0) = oParent.m_byImage(lBase + 0)
        byTrackSectorNextDir(1) = oParent.m_byImage(lBase + 1)
        byFileType = oParent.m_byImage(lBase + 2)
        byFirstTrackSectorOfFile(0) = oParent.m_byImage(lBase + 3)
        byFirstTrackSectorOfFile(1) = oParent.m_byImage(lBase + 4)
        For i = 0 To 15
            byFileName(i) = oParent.m_byImage(lBase + 5 + i)
        Next
        byTrackSectorSSB(0) = oParent.m_byImage(lBase + 22)
        byTrackSectorSSB(1) = oParent.m_byImage(lBase + 23)
        byRelLength = oParent.m_byImage(lBase + 24)
        ' Bytes 30 and 31 hold the block count low byte first, as AddFile stores it.
        byFileSize(0) = oParent.m_byImage(lBase + 30)
        byFileSize(1) = oParent.m_byImage(lBase + 31)

        ' A zero first name byte ends the listing, and no name or type is decoded for it.
        bLastEntry = (byFileName(0) = 0)

        If Not bLastEntry Then
            szFileName = ""
            ' The &HA0 padding bytes are not zero, so they stay in the name as Chr(160).
            For i = 0 To 15
                'Skip the zero bytes of the filename
                If byFileName(i) <> 0 Then
                    szFileName = szFileName & Chr(byFileName(i))
                End If
            Next

            ' Any other type value leaves szFileType as Nothing, so such entries never match
            ' "PRG".
            Select Case byFileType
                Case 128
                    szFileType = "DEL"
                Case 129
                    szFileType = "SEQ"
                Case 130
                    szFileType = "PRG"
                Case 131
                    szFileType = "USR"
                Case 132
                    szFileType = "REL"
            End Select
        End If

    End Sub

    Public Function GetTrack() As Integer
        Return byFirstTrackSectorOfFile(0)
    End Function


    Public Function GetSector() As Integer
        Return byFirstTrackSectorOfFile(1)
    End Function

    Public Function LastEntry() As Boolean
        Return bLastEntry
    End Function

    Public Function GetFileName() As String
        Return szFileName
    End Function

    Public Function GetFileType() As String
        Return szFileType
    End Function
End Class


''' <summary>
''' Holds a whole disk image in memory. BAM_BASE equals GetBase(18, 0) and DIR_1ST_ENTRY equals
''' GetBase(18, 1).
''' </summary>
Public Class cD64Image
    Public Const BAM_BASE As Integer = &H16500
    Public Const START_TRACK As Integer = 17
    Public Const DIR_1ST_ENTRY As Integer = &H16600

    ''' <summary>
    ''' This holds 197376 bytes, a 40-track image (768 sectors of 256) with its error bytes; only
    ''' the first 174848 (683 sectors) are saved.
    ''' </summary>
    Public m_byImage(197375) As Byte
    Private m_szImageName As String
    Public m_szD64ImportFileName As String
    Private oDirEntries As New Collection
    Private oDirEntry As cD64DirEntry
    ''' <summary>
    ''' Set to DIR_1ST_ENTRY when an image is read, then advanced by 32 per entry read.
    ''' </summary>
    Public m_lImageIndex As Long = DIR_1ST_ENTRY
    ''' <summary>
    ''' Every sector AddFile assigns is added here, and the BAM update walks the whole collection.
    ''' </summary>
    Public m_cTSRecords As New Collection


    Public Function GetDiskImageName() As String
        Return m_szImageName
    End Function

    ''' <summary>
    ''' Sector counts per zone; tracks outside 1 to 35 give -1.
    ''' </summary>
    Public Function GetSectorsPerTrack(nTrack As Integer) As Integer
        Select Case nTrack
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17
                Return 21
            Case 18, 19, 20, 21, 22, 23, 24
                Return 19
            Case 25, 26, 27, 28, 29, 30
                Return 18
            Case 31, 32, 33, 34, 35
                Return 17
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' Writes the file as a sector chain from track START_TRACK sector 0 and fills the first
    ''' directory entry. Each sector starts with a link: the next track and sector, or track 0 and
    ''' the index of the last used byte.
    ''' </summary>
    Public Sub AddFile(szPrgName As String, byBuffer() As Byte)
        Dim m_lBase As Long
        Dim cTrack As Integer
        Dim nReported_Size, nTru_Size As Integer
        Dim cSector As Integer
        Dim cSectorSize
        Dim byPGMData As Integer

        Trace.WriteLine(byBuffer.Length)
        Dim rec As New tTSRecord

        m_lBase = 0
        cTrack = START_TRACK
        cSector = 0
        cSectorSize = GetSectorsPerTrack(cTrack)

        m_lBase = GetBase(cTrack, cSector)
        ' Files up to 254 bytes go into a single sector, after the two link bytes.
        If byBuffer.Length <= 254 Then
            'Place a TS link record to end the links for the current program
            m_byImage(m_lBase + 0) = 0
            m_byImage(m_lBase + 1) = byBuffer.Length + 1
            'save all the data, this will take one sector
            For byPGMData = 0 To byBuffer.Length - 1
                m_byImage(m_lBase + 2 + byPGMData) = byBuffer(byPGMData)
            Next
            'Now mark track 17 sector 0 used: one free sector fewer, and bit 0 of its map cleared
            m_byImage(91396 + (START_TRACK - 1) * 4) -= 1
            m_byImage(91397 + (START_TRACK - 1) * 4) = m_byImage(91397 + (START_TRACK - 1) * 4) And &HFE

        Else
            'First save the first sector to set the Track and Sector
            'values for the next link.
            rec.byTrack = cTrack
            rec.bySector = cSector

            m_cTSRecords.Add(rec)
            'Use the start track and sector for the current filename

            cSector += 1

            'now save the next position to the first TS Link in the image file
            m_byImage(m_lBase + 0) = cTrack
            m_byImage(m_lBase + 1) = cSector
            Dim nCount3S As Integer

            nCount3S = 0
            ' The first sector carries 254 data bytes, at offsets 2 to 255.
            For byPGMData = 0 To 253
                m_byImage(m_lBase + 2 + byPGMData) = byBuffer(byPGMData)
                nCount3S += 1
            Next
            m_lBase = GetBase(cTrack, cSector)
            nTru_Size = byBuffer.Length - nCount3S
            Dim nCount As Integer = 0
            Dim nSectorCount As Integer
            Dim nSectorLoop As Integer
            ' Full 254-byte sectors between the first and the last, which takes the 1 to 254 bytes
            ' left, e.g. 1000 bytes give (1000 - 255) \ 254 = 2 middle sectors and 238 in the last.
            nSectorCount = (byBuffer.Length - 255) \ 254
            For nSectorLoop = 1 To nSectorCount
                ' Fills at most 254 bytes of the current sector and stops early when the data runs
                ' out.
                Do While nCount <= 253 And nTru_Size > 0
                    m_byImage(m_lBase + 2 + nCount) = byBuffer(nCount3S)
                    nCount3S += 1
                    nTru_Size -= 1
                    nCount += 1
                Loop
                rec = New tTSRecord
                rec.byTrack = cTrack
                rec.bySector = cSector
                m_cTSRecords.Add(rec)
                nCount = 0
                cSector += 1
                ' Sectors run from 0 to cSectorSize - 1. Track 18 holds the BAM and directory, so the
                ' chain skips it.
                If cSector >= cSectorSize Then
                    cTrack += If(cTrack = 17, 2, 1)
                    cSector = 0
                    cSectorSize = GetSectorsPerTrack(cTrack)
                End If
                ' The link is written into the sector just filled and points at the one that comes
                ' next.
                m_byImage(m_lBase + 0) = cTrack
                m_byImage(m_lBase + 1) = cSector
                m_lBase = GetBase(cTrack, cSector)

            Next

            'setup the end of chain information
            rec = New tTSRecord
            rec.byTrack = cTrack
            rec.bySector = cSector
            m_cTSRecords.Add(rec)
            m_byImage(m_lBase + 0) = cTrack
            m_byImage(m_lBase + 1) = cSector
            m_lBase = GetBase(cTrack, cSector)
            m_byImage(m_lBase + 0) = 0
            ' Byte 1 is the index of the last used byte: r remaining bytes sit at 2 to r+1, so it
            ' holds r+1. GetProgram reads exactly bytes 2 to this index.
            m_byImage(m_lBase + 1) = byBuffer.Length - nCount3S + 1
            For byPGMData = 0 To byBuffer.Length - nCount3S - 1
                m_byImage(m_lBase + 2 + byPGMData) = byBuffer(nCount3S)
                nCount3S += 1
            Next

            'Now update the BAM
            Dim nBamPosition As Integer
            For Each rec2 As tTSRecord In m_cTSRecords
                'First calculate the offset address that corresponds to this track
                'and sector.
                'Track offset = (track-1) * 4
                'BAM entry address = $16504 + (track offset)
                nBamPosition = 91396 + ((rec2.byTrack - 1) * 4)
                m_byImage(nBamPosition) -= 1

            Next
            'Now setup the actual sector position within the BAM entry
            'In order to track the bit mapping we need to first use the 3rd
            'address for the most significant byte descending to the first address
            'for the least significant byte

            Dim nLower, nNewMap As Integer


            For Each rec2 As tTSRecord In m_cTSRecords
                nBamPosition = 91396 + ((rec2.byTrack - 1) * 4)
                ' Used sectors are the track's sector count minus its free count; the bitmap
                ' assumes they are the lowest-numbered ones.
                nLower = GetSectorsPerTrack(rec2.byTrack) - m_byImage(nBamPosition)

                nNewMap = &HFFFFFF

                For nCount = 0 To nLower - 1
                    ' Clears bits 0 to nLower-1, e.g. 3 used sectors give &HFFFFF8, stored as F8
                    ' FF FF.
                    nNewMap = nNewMap - (nNewMap And (Math.Pow(2, nCount)))
                Next
                'Treat the lower byte (ADDR0) as the least significant byte
                'Treat the upper byte ADDR2 as the most significant byte
                m_byImage(nBamPosition + 1) = (nNewMap And (&HFF))

                m_byImage(nBamPosition + 2) = (nNewMap And (&HFFFF)) >> 8

                m_byImage(nBamPosition + 3) = (nNewMap And (&HFFFFFF)) >> 16

            Next

        End If

        ' Fills the first slot at DIR_1ST_ENTRY (91648): type at +2, start track and sector at +3
        ' and +4, name at +5, size at +30.
        m_byImage(91650) = 130 'PRG
        m_byImage(91651) = START_TRACK 'Starting Track
        m_byImage(91652) = 0

        szPrgName = szPrgName.ToUpper
        Dim nCount2 As Integer
        ' Shorter names are padded to 16 with &HA0; longer ones keep only their first 16
        ' characters.
        If szPrgName.Length < 16 Then
            For nCount2 = 0 To szPrgName.Length - 1
                m_byImage(91653 + nCount2) = Asc(Mid(szPrgName, nCount2 + 1, 1))
            Next
            For nCount2 = szPrgName.Length To 15
                m_byImage(91653 + nCount2) = &HA0
            Next
        Else
            For nCount2 = 0 To 15
                m_byImage(91653 + nCount2) = Asc(Mid(szPrgName, nCount2 + 1, 1))
            Next
        End If


        ' Block count, stored low byte first: the sectors used, e.g. 600 bytes take 3.
        nReported_Size = (byBuffer.Length + 253) \ 254

        m_byImage(91678) = nReported_Size And &HFF
        m_byImage(91679) = (nReported_Size And &HFF00) >> 8
    End Sub

    Public Sub SaveImage(szFileName As String)
        Dim fs As System.IO.FileStream
        Dim bw As System.IO.BinaryWriter
        Dim nCount As Integer
        fs = New IO.FileStream(szFileName, IO.FileMode.Create, IO.FileAccess.Write)
        bw = New IO.BinaryWriter(fs)

        ' 174848 bytes = 683 sectors; the rest of m_byImage is not written.
        For nCount = 0 To 174847
            Call fs.WriteByte(m_byImage(nCount))
        Next
        bw.Close()
        fs.Close()
    End Sub

    ''' <summary>
    ''' szDiskName must have at most 16 characters, since each character fills one slot of
    ''' byDisk_name.
    ''' </summary>
    Public Sub CreateNewImage(szDiskName As String, byID As Byte)
        Dim nCount As Integer
        Dim nLen As Integer
        Dim szIDHex As String

        'Creates an empty D64 Image file

        Dim byHead1() As Byte = {&H12, &H1, &H41, &H0, &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F}
        Dim byHead2() As Byte = {&H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F}
        Dim byHead3() As Byte = {&H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F}
        Dim byHead4() As Byte = {&H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F}
        Dim byHead5() As Byte = {&H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, &H11, &HFC, &HFF, &H7, &H13, &HFF, &HFF, &H7}
        Dim byHead6() As Byte = {&H13, &HFF, &HFF, &H7, &H13, &HFF, &HFF, &H7, &H13, &HFF, &HFF, &H7, &H13, &HFF, &HFF, &H7}
        Dim byHead7() As Byte = {&H13, &HFF, &HFF, &H7, &H12, &HFF, &HFF, &H3, &H12, &HFF, &HFF, &H3, &H12, &HFF, &HFF, &H3}
        Dim byHead8() As Byte = {&H12, &HFF, &HFF, &H3, &H12, &HFF, &HFF, &H3, &H12, &HFF, &HFF, &H3, &H11, &HFF, &HFF, &H1}
        Dim byHead9() As Byte = {&H11, &HFF, &HFF, &H1, &H11, &HFF, &HFF, &H1, &H11, &HFF, &HFF, &H1, &H11, &HFF, &HFF, &H1}
        Dim byDisk_name() As Byte = {&HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0}
        Dim byDisk_ID() As Byte = {&HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &H0, &H0, &H0, &H0, &H0}
        Dim by0xa0x5020() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim by0xa0005() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim by0x3() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim by0x11() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim by0x12() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim by0x6() As Byte = {&H0, &HFF, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}

        'Initialise the global Image to zero
        For nCount = 0 To 91391
            ' Clears everything before track 18 (BAM_BASE = 91392); the blocks written below cover
            ' 91392 to 91663.
            m_byImage(nCount) = 0
        Next nCount

        'Now fill in the header and disk info
        For nCount = 0 To 15
            ' byHead1 starts with the link 18/1 to the first directory sector. From offset 4, each
            ' track has a 4-byte entry of free count and three bitmap bytes, e.g. &H15 FF FF 1F
            ' means 21 free sectors. Track 18's entry &H11 FC FF 07 marks its sectors 0 and 1 as
            ' used.
            m_byImage(nCount + cD64Image.BAM_BASE) = byHead1(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91408) = byHead2(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91424) = byHead3(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91440) = byHead4(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91456) = byHead5(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91472) = byHead6(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91488) = byHead7(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91504) = byHead8(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91520) = byHead9(nCount)
        Next nCount

        szDiskName = szDiskName.ToUpper
        For nCount = 1 To szDiskName.Length
            byDisk_name(nCount - 1) = Asc(Mid(szDiskName, nCount, 1))
        Next
        nLen = szDiskName.Length

        'Now the disk name and ID
        For nCount = nLen To 15
            byDisk_name(nCount) = 160
        Next

        For nCount = 0 To 15
            ' The disk name sits at 91536, which is BAM_BASE + 144.
            m_byImage(nCount + 91536) = byDisk_name(nCount)
        Next nCount

        szIDHex = byID.ToString(("X2"))
        szIDHex = szIDHex.ToUpper

        ' Two uppercase hex digits, e.g. byID 26 gives "1A" at 91554 and 91555.
        byDisk_ID(2) = Asc(Left(szIDHex, 1))
        byDisk_ID(3) = Asc(Right(szIDHex, 1))

        byDisk_ID(4) = 32
        byDisk_ID(5) = 50
        byDisk_ID(6) = 65

        For nCount = 0 To 15
            m_byImage(nCount + 91552) = byDisk_ID(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91568) = by0xa0x5020(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91584) = by0xa0005(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91600) = by0x3(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91616) = by0x11(nCount)
        Next nCount

        For nCount = 0 To 15
            m_byImage(nCount + 91632) = by0x12(nCount)
        Next nCount

        For nCount = 0 To 15
            ' A track byte of 0 marks this directory sector as the last one in its chain.
            m_byImage(nCount + 91648) = by0x6(nCount)
        Next nCount

        'Finally clear the remainder of the image
        For nCount = 91664 To 174847
            m_byImage(nCount) = 0
        Next nCount

    End Sub

    ''' <summary>
    ''' nPNo is a 1-based index into oDirEntries, in the order the list box shows them. Writes the
    ''' chained data to the configured temp file and always returns 1.
    ''' </summary>
    Public Function GetProgram(nPNo As Integer) As Integer
        Dim nTrack, nSector As Integer
        Dim lAddress As Long
        Dim nByte As Integer
        Dim bGotData As Boolean
        Dim fs As System.IO.FileStream
        Dim bw As System.IO.BinaryWriter
        Dim oVisited As New System.Collections.Generic.HashSet(Of Long)

        'This will get the program image for a single TrackSector
        nTrack = oDirEntries.Item(nPNo).GetTrack
        nSector = oDirEntries.Item(nPNo).GetSector
        lAddress = GetBase(nTrack, nSector)

        bGotData = True

        If My.Computer.FileSystem.FileExists(My.Settings.cfgD64TempFile) Then
            My.Computer.FileSystem.DeleteFile(My.Settings.cfgD64TempFile)
        End If
        fs = New System.IO.FileStream(My.Settings.cfgD64TempFile, System.IO.FileMode.Create, System.IO.FileAccess.Write)
        bw = New System.IO.BinaryWriter(fs)

        Do While bGotData
            'Stop if the sector lies outside the image or was already visited
            If lAddress < 0 OrElse lAddress + 255 > m_byImage.GetUpperBound(0) OrElse Not oVisited.Add(lAddress) Then
                Exit Do
            End If
            'Get the next track and sector
            nTrack = Me.GetNextTrack(lAddress)
            nSector = Me.GetNextSector(lAddress)
            ' Track 0 marks the final sector; its sector byte is the index of the last data byte.
            If nTrack = 0 Then
                'Now write the last bytes
                For nByte = 2 To nSector
                    Call bw.Write(m_byImage(lAddress + nByte))
                Next
                'Set the loop flag to false
                bGotData = False
            Else
                'Get the next 254 bytes and write the image file
                For nByte = 2 To 255
                    Call bw.Write(m_byImage(lAddress + nByte))
                Next
                ' An unknown track maps through GetBase's Else branch to the start of the image.
                lAddress = Me.GetBase(nTrack, nSector)
            End If
        Loop

        bw.Close()
        fs.Close()
        m_szD64ImportFileName = oDirEntries.Item(nPNo).GetFilename

        Return 1

    End Function

    Public Function GetNextTrack(lAddress As Long) As Integer
        Return m_byImage(lAddress)
    End Function

    Public Function GetNextSector(lAddress As Long) As Integer
        Return m_byImage(lAddress + 1)
    End Function

    ''' <summary>
    ''' Moves m_lImageIndex 32 bytes on to the next directory entry. After a sector's eighth entry
    ''' it moves to the sector that the sector's link names, and returns False when the link's
    ''' track is 0, the end of the chain.
    ''' </summary>
    Private Function NextDirEntry() As Boolean
        m_lImageIndex += 32
        If m_lImageIndex Mod 256 <> 0 Then Return True
        If GetNextTrack(m_lImageIndex - 256) = 0 Then Return False
        m_lImageIndex = GetBase(GetNextTrack(m_lImageIndex - 256), GetNextSector(m_lImageIndex - 256))
        Return True
    End Function

    Public Function GetPRGImage(szImageName As String) As Boolean
        Dim fsPRG As System.IO.FileStream
        Dim brPRG As System.IO.BinaryReader
        Dim bReadflag As Boolean

        ' A file longer than m_byImage (197376 bytes) would overrun the array; reading stops at
        ' the end of the stream.
        fsPRG = New System.IO.FileStream(szImageName, IO.FileMode.Open, IO.FileAccess.Read)
        brPRG = New System.IO.BinaryReader(fsPRG)
        Dim nIndex As Integer

        bReadflag = True
        Try
            Do While bReadflag
                m_byImage(nIndex) = brPRG.ReadByte
                nIndex += 1
            Loop
        Catch ex As System.IO.EndOfStreamException
            bReadflag = False
        End Try
        brPRG.Close()

        'Reads a complete image of the given file and gives the directory
        'of the file.
        Call GetDiskName()

        'So we can begin to look a the directory information.

        'Directory information begins at $16600 for the files
        bReadflag = True
        nIndex = 0
        m_lImageIndex = DIR_1ST_ENTRY
        oDirEntries.Clear()
        Do While bReadflag

            'Get a directory entry
            'Each File Entry takes up 32 bytes
            oDirEntry = New cD64DirEntry(Me)
            'Check if this is the last entry
            If Not oDirEntry.LastEntry Then
                'But is it a .PRG?
                If oDirEntry.GetFileType = "PRG" Then
                    'If yes, file the dirEntry
                    oDirEntries.Add(oDirEntry)
                End If
                If Not NextDirEntry() Then Exit Do
            End If
            bReadflag = Not oDirEntry.LastEntry
        Loop

    End Function

    Public Function GetFullImage(szImageName As String) As Boolean
        Dim fsPRG As System.IO.FileStream
        Dim brPRG As System.IO.BinaryReader
        Dim bReadflag As Boolean

        fsPRG = New System.IO.FileStream(szImageName, IO.FileMode.Open, IO.FileAccess.Read)
        brPRG = New System.IO.BinaryReader(fsPRG)
        Dim nIndex As Integer

        bReadflag = True
        Try
            Do While bReadflag
                m_byImage(nIndex) = brPRG.ReadByte
                nIndex += 1
            Loop
        Catch ex As System.IO.EndOfStreamException
            bReadflag = False
        End Try
        brPRG.Close()

        'Reads a complete image of the given file and gives the directory
        'of the file.
        Call GetDiskName()

        'So we can begin to look a the directory information.

        'Directory information begins at $16600 for the files
        bReadflag = True
        nIndex = 0
        m_lImageIndex = DIR_1ST_ENTRY
        oDirEntries.Clear()
        Do While bReadflag

            'Get a directory entry
            'Each File Entry takes up 32 bytes
            oDirEntry = New cD64DirEntry(Me)
            'Check if this is the last entry
            If Not oDirEntry.LastEntry Then
                ' All types are kept here, so GetProgram indices then count every entry.
                oDirEntries.Add(oDirEntry)
                If Not NextDirEntry() Then Exit Do
            End If
            bReadflag = Not oDirEntry.LastEntry
        Loop

    End Function

    Public Sub DisplayDirectory(lstD64 As ListBox)
        Dim sTemp As String
        Dim nCount As Integer = 1

        lstD64.Items.Clear()

        For Each oDirEntry In oDirEntries
            sTemp = oDirEntry.GetFileName
            lstD64.Items.Add(sTemp)
            nCount += 1
        Next

    End Sub

    Public Sub DisplayFullDirectory(lstD64 As ListBox)
        Dim sTemp As String
        Dim nCount As Integer = 1

        lstD64.Items.Clear()

        For Each oDirEntry In oDirEntries
            sTemp = oDirEntry.GetFileName
            lstD64.Items.Add(sTemp & oDirEntry.GetFileType)
            nCount += 1
        Next

    End Sub

    ''' <summary>
    ''' The offset is the sector count of all earlier tracks times 256, e.g. track 18 follows 17 *
    ''' 21 = 357 sectors, and 357 * 256 = &amp;H16500. Tracks 36 to 40 take 17 sectors each, and any
    ''' other track gives offset 0.
    ''' </summary>
    Public Function GetBase(nTrack As Integer, nSector As Integer) As Long
        Dim nOffset As Long
        Select Case nTrack
            Case 1
                nOffset = 0
            Case 2
                nOffset = &H1500
            Case 3
                nOffset = &H2A00
            Case 4
                nOffset = &H3F00
            Case 5
                nOffset = &H5400
            Case 6
                nOffset = &H6900
            Case 7
                nOffset = &H7E00
            Case 8
                nOffset = &H9300
            Case 9
                nOffset = &HA800
            Case 10
                nOffset = &HBD00
            Case 11
                nOffset = &HD200
            Case 12
                nOffset = &HE700
            Case 13
                nOffset = &HFC00
            Case 14
                nOffset = &H11100
            Case 15
                nOffset = &H12600
            Case 16
                nOffset = &H13B00
            Case 17
                nOffset = &H15000
            Case 18
                nOffset = &H16500
            Case 19
                nOffset = &H17800
            Case 20
                nOffset = &H18B00
            Case 21
                nOffset = &H19E00
            Case 22
                nOffset = &H1B100
            Case 23
                nOffset = &H1C400
            Case 24
                nOffset = &H1D700
            Case 25
                nOffset = &H1EA00
            Case 26
                nOffset = &H1FC00
            Case 27
                nOffset = &H20E00
            Case 28
                nOffset = &H22000
            Case 29
                nOffset = &H23200
            Case 30
                nOffset = &H24400
            Case 31
                nOffset = &H25600
            Case 32
                nOffset = &H26700
            Case 33
                nOffset = &H27800
            Case 34
                nOffset = &H28900
            Case 35
                nOffset = &H29A00
            Case 36
                nOffset = &H2AB00
            Case 37
                nOffset = &H2BC00
            Case 38
                nOffset = &H2CD00
            Case 39
                nOffset = &H2DE00
            Case 40
                nOffset = &H2EF00
            Case Else
                nOffset = 0
        End Select

        Return nOffset + (&H100 * nSector)
    End Function

    Private Sub GetDiskName()
        'Extracts the diskname if there is one:
        'Disk name can have up to 16 characters

        Dim lBase As Long
        m_szImageName = ""
        lBase = 91536
        Dim c As Integer = 0

        ' The only stop is an &HA0 byte, so the name ends at the first padding byte.
        Do While m_byImage(lBase + c) <> &HA0
            m_szImageName = m_szImageName & Chr(m_byImage(lBase + c))
            c += 1
        Loop

    End Sub

End Class
