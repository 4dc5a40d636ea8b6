''' <summary>
''' Disk and tape images and the linker's output file, through the classes the program writes and
''' reads them with.
''' </summary>
Public Class ImageTests

    <Fact>
    Public Sub D64ImageKeepsAProgramThatComesBackFromItsDirectory()
        For Each nLength As Integer In {600, 10, 253, 1000, 6000}
            D64ImageKeeps(Enumerable.Range(0, nLength).Select(Function(i) CByte(i Mod 251)).ToArray())
        Next
    End Sub

    ' A program of over 254 bytes takes a chain of sectors, a shorter one a single sector; 6000
    ' bytes run past track 17. The image, with error bytes after it, is read by Import BASIC's
    ' dialog, then written over in the same run.
    Private Shared Sub D64ImageKeeps(ByVal byPrg As Byte())
        Dim szImage As String = Path.Combine(Path.GetTempPath(), "imgtest" & byPrg.Length & ".d64")
        Dim oNew As New cD64Image
        oNew.CreateNewImage("TESTDISK", 26)
        oNew.AddFile("HELLO", byPrg)
        oNew.SaveImage(szImage)
        File.WriteAllBytes(szImage, File.ReadAllBytes(szImage).Concat(New Byte(682) {}).ToArray())
        ' Free counts of tracks 1, 17 and 18 (BAM and directory), and the block count
        Dim nSectors As Integer = (byPrg.Length + 253) \ 254
        Assert.Equal({21, Math.Max(0, 21 - nSectors), &H11, nSectors}, {oNew.m_byImage(91396), oNew.m_byImage(91460), oNew.m_byImage(91464), oNew.m_byImage(91678)})

        Dim dlg As New dlgD64Image(szImage)
        Answer(dlg, Sub() dlg.lstD64.SelectedIndex = 0)
        Assert.Equal(DialogResult.OK, dlg.ShowDialog())
        Assert.Equal(1, dlg.lstD64.Items.Count)
        Assert.StartsWith("HELLO", CStr(dlg.lstD64.Items(0)))
        Assert.Equal(byPrg, File.ReadAllBytes(My.Settings.cfgD64TempFile))
        oNew.SaveImage(szImage)
        Assert.Equal(174848, New FileInfo(szImage).Length)
    End Sub

    ' Nine entries, the ninth in sector 18/4 that 18/1 links to, then a second image in the D64
    ' tool, which is written over after it is read.
    <Fact>
    Public Sub D64DirectoryListsEveryEntryOfTheImageOpened()
        Dim szImage As String = Path.Combine(Path.GetTempPath(), "imgnine.d64")
        Dim oImage As New cD64Image
        oImage.CreateNewImage("NINE", 26)
        oImage.AddFile("PRG0", {1, 2})
        For i As Integer = 1 To 8
            Dim nEntry As Long = If(i < 8, cD64Image.DIR_1ST_ENTRY + 32 * i, oImage.GetBase(18, 4))
            Array.Copy(oImage.m_byImage, cD64Image.DIR_1ST_ENTRY, oImage.m_byImage, nEntry, 32)
            oImage.m_byImage(nEntry + 8) = Asc(CStr(i))
        Next
        oImage.m_byImage(cD64Image.DIR_1ST_ENTRY) = 18 : oImage.m_byImage(cD64Image.DIR_1ST_ENTRY + 1) = 4
        oImage.SaveImage(szImage)
        Dim dlg As New dlgD64Image(szImage)
        Answer(dlg, Sub() dlg.lstD64.SelectedIndex = dlg.lstD64.Items.Count - 1)
        Assert.Equal(DialogResult.OK, dlg.ShowDialog())
        Assert.Equal(9, dlg.lstD64.Items.Count)
        Assert.StartsWith("PRG8", dlg.m_szD64ImportFileName)

        Dim szOther As String = Path.Combine(Path.GetTempPath(), "imgother.d64")
        oImage.CreateNewImage("OTHER", 26)
        oImage.AddFile("OTHER", {1, 2})
        oImage.SaveImage(szOther)
        Dim dlgTool As New dlgD64Tool
        dlgTool.Show()
        Try
            For Each szFile As String In {szImage, szOther}
                WhileOpen(Sub() dlgTool.btnOpen.PerformClick(), Sub(f) If f.Text = "Open" Then AnswerSaveAs(f, szFile, "Open"))
            Next
            Assert.Equal(1, dlgTool.lstD64.Items.Count)
            Assert.StartsWith("OTHER", CStr(dlgTool.lstD64.Items(0)))
            oImage.SaveImage(szOther)
        Finally
            dlgTool.Close()
        End Try
    End Sub

    <Fact>
    Public Sub T64HeaderAcceptsOnlyAVic20TapeWithEntries()
        Dim byHeader(63) As Byte
        Dim byRecord(31) As Byte
        Text.Encoding.ASCII.GetBytes("VIC20 tape image").CopyTo(byHeader, 0)
        byHeader(34) = 1 : byHeader(36) = 1
        byRecord(0) = 1 : byRecord(1) = 1 : byRecord(2) = &H1 : byRecord(3) = &H10
        Dim oHeader As New CT64Header
        Assert.True(oHeader.ReadHeader(New BinaryReader(New MemoryStream(byHeader))))
        ' An archive with more slots than files
        byHeader(34) = 30
        Assert.True(New CT64Header().ReadHeader(New BinaryReader(New MemoryStream(byHeader))))
        Dim oRecord As New CT64Record
        oRecord.ReadRecord(New BinaryReader(New MemoryStream(byRecord)))
        Assert.Equal(New Byte() {&H1, &H10}, oRecord.byStartAddress.Take(2).ToArray())

        byHeader(36) = 0
        Assert.False(New CT64Header().ReadHeader(New BinaryReader(New MemoryStream(byHeader))))
        Text.Encoding.ASCII.GetBytes("C64S tape image  ").CopyTo(byHeader, 0)
        byHeader(36) = 1
        Assert.False(New CT64Header().ReadHeader(New BinaryReader(New MemoryStream(byHeader))))
    End Sub

    <Fact>
    Public Sub LinkerFillsGapsWithNopsAndSavesTheLoadAddress()
        Dim cPrgs As New Collection
        Dim oFirst As New cPrg(&H1000)
        oFirst.AddByte(&HA9) : oFirst.AddByte(&H1)
        Dim oSecond As New cPrg(&H1004)
        oSecond.AddByte(&H60)
        cPrgs.Add(oFirst) : cPrgs.Add(oSecond)
        Dim oLinker As New cLinker
        oLinker.Link(cPrgs)
        oLinker.Save("AUTOPRGFILE")
        Assert.Equal(New Byte() {&H0, &H10, &HA9, &H1, &HEA, &HEA, &H60}, File.ReadAllBytes(AutoPrg))
    End Sub

End Class
