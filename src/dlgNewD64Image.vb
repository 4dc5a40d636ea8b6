''' <summary>
''' Collects a file path, a disk name and a one- or two-digit hex ID, checks them, and writes a new
''' fixed-size disk image file. The file is a zero-filled body plus one 272-byte block built from
''' constant tables and the entered name and ID. The Browse handler fills the path box from a save
''' dialog. Validation runs fully before any file is opened, and a failed check returns without
''' touching the disk. After a successful write the dialog closes with OK; Cancel closes with Cancel
''' and writes nothing.
''' </summary>
Public Class dlgNewD64Image

    ''' <summary>
    ''' Path of the image; set by Browse, then overwritten from txtImageName when OK is pressed, so
    ''' the text box value is the one written.
    ''' </summary>
    Public m_szFileName As String
    ''' <summary>
    ''' Lowercased disk name of at most 15 characters; assigned only after the file name and disk
    ''' name checks pass.
    ''' </summary>
    Public m_szDiskName As String
    ''' <summary>
    ''' ID parsed from one or two hex digits, so it lies in 0 to 255; it is written into the image
    ''' as two lowercase hex characters.
    ''' </summary>
    Public m_byID As Byte


    ''' <summary>
    ''' Validates the file name, then the disk name, then the ID, and stops at the first failure
    ''' with a message box. On success it writes exactly 174848 bytes to the chosen path and closes
    ''' with DialogResult.OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        'Test the input


        Dim bOK As Boolean = True

        m_szFileName = txtImageName.Text

        ' Whitespace-only paths are rejected, but the untrimmed text is kept and used as the file
        ' path.
        If Trim(m_szFileName) = "" Then
            MessageBox.Show("Disk Filename is invalid", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bOK = False
        ElseIf Trim(txtDiskName.Text) = "" Then
            MessageBox.Show("Disk Image name is invalid", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bOK = False
        Else

            'GC first 15 chars

            If txtDiskName.Text.Length() > 15 Then
                ' Names longer than 15 characters are cut to 15 and lowercased, like shorter names.
                m_szDiskName = Strings.Left(txtDiskName.Text, 15).ToLower
            Else
                m_szDiskName = txtDiskName.Text.ToLower
            End If

            'GC the ID

            If Trim(txtID.Text) = "" Or txtID.TextLength > 2 Then
                ' TextLength counts untrimmed characters, so for example " 1f" (three characters)
                ' is rejected here before any parsing.
                MessageBox.Show("Disk ID is invalid", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                bOK = False
            Else
                Try
                    ' Base-16 parse: "1f" gives 31 and "a" gives 10. Non-hex text throws and is
                    ' caught below, so bad input never reaches the file-writing code.
                    m_byID = Convert.ToByte(txtID.Text.ToLower, 16)
                Catch ex As Exception
                    MessageBox.Show("Disk ID is invalid", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    bOK = False
                End Try
            End If
        End If

        ' Each failed check only sets bOK, so at most one message is shown and no file is created
        ' or truncated.
        If bOK = False Then
            Exit Sub
        End If

        'Create the image


        'Create the Header
        Dim byDirHeader(15) As Byte

        ' The sixteen-byte tables from here on are written back to back, in the order they are
        ' declared, right after the zero fill. Only byDiskName1 and byDiskName receive values that
        ' depend on the input.
        byDirHeader(0) = 18
        byDirHeader(1) = 1
        byDirHeader(2) = 65
        byDirHeader(3) = 0
        byDirHeader(4) = 21
        byDirHeader(5) = 255
        byDirHeader(6) = 255
        byDirHeader(7) = 31
        byDirHeader(8) = 21
        byDirHeader(9) = 255
        byDirHeader(10) = 255
        byDirHeader(11) = 31
        byDirHeader(12) = 21
        byDirHeader(13) = 255
        byDirHeader(14) = 255
        byDirHeader(15) = 31

        Dim byBAMSector4(15) As Byte

        byBAMSector4(0) = 21
        byBAMSector4(1) = 255
        byBAMSector4(2) = 255
        byBAMSector4(3) = 31
        byBAMSector4(4) = 21
        byBAMSector4(5) = 255
        byBAMSector4(6) = 255
        byBAMSector4(7) = 31
        byBAMSector4(8) = 21
        byBAMSector4(9) = 255
        byBAMSector4(10) = 255
        byBAMSector4(11) = 31
        byBAMSector4(12) = 21
        byBAMSector4(13) = 255
        byBAMSector4(14) = 255
        byBAMSector4(15) = 31


        Dim byBAMSector3(15) As Byte

        byBAMSector3(0) = 21
        byBAMSector3(1) = 255
        byBAMSector3(2) = 255
        byBAMSector3(3) = 31
        byBAMSector3(4) = 21
        byBAMSector3(5) = 255
        byBAMSector3(6) = 255
        byBAMSector3(7) = 31
        byBAMSector3(8) = 21
        byBAMSector3(9) = 255
        byBAMSector3(10) = 255
        byBAMSector3(11) = 31
        byBAMSector3(12) = 21
        byBAMSector3(13) = 255
        byBAMSector3(14) = 255
        byBAMSector3(15) = 31


        Dim byBAMSector2(15) As Byte

        byBAMSector2(0) = 21
        byBAMSector2(1) = 255
        byBAMSector2(2) = 255
        byBAMSector2(3) = 31
        byBAMSector2(4) = 21
        byBAMSector2(5) = 255
        byBAMSector2(6) = 255
        byBAMSector2(7) = 31
        byBAMSector2(8) = 21
        byBAMSector2(9) = 255
        byBAMSector2(10) = 255
        byBAMSector2(11) = 31
        byBAMSector2(12) = 21
        byBAMSector2(13) = 255
        byBAMSector2(14) = 255
        byBAMSector2(15) = 31

        Dim byBAMSector1(15) As Byte

        byBAMSector1(0) = 21
        byBAMSector1(1) = 255
        byBAMSector1(2) = 255
        byBAMSector1(3) = 31
        byBAMSector1(4) = 21
        byBAMSector1(5) = 255
        byBAMSector1(6) = 255
        byBAMSector1(7) = 31
        byBAMSector1(8) = 17
        byBAMSector1(9) = 252
        byBAMSector1(10) = 255
        byBAMSector1(11) = 7
        byBAMSector1(12) = 19
        byBAMSector1(13) = 255
        byBAMSector1(14) = 255
        byBAMSector1(15) = 7

        Dim byBAMSector0_1(15) As Byte

        byBAMSector0_1(0) = 19
        byBAMSector0_1(1) = 255
        byBAMSector0_1(2) = 255
        byBAMSector0_1(3) = 7
        byBAMSector0_1(4) = 19
        byBAMSector0_1(5) = 255
        byBAMSector0_1(6) = 255
        byBAMSector0_1(7) = 7
        byBAMSector0_1(8) = 19
        byBAMSector0_1(9) = 255
        byBAMSector0_1(10) = 255
        byBAMSector0_1(11) = 7
        byBAMSector0_1(12) = 19
        byBAMSector0_1(13) = 255
        byBAMSector0_1(14) = 255
        byBAMSector0_1(15) = 7

        Dim byBAMSector0_2(15) As Byte

        byBAMSector0_2(0) = 19
        byBAMSector0_2(1) = 255
        byBAMSector0_2(2) = 255
        byBAMSector0_2(3) = 7
        byBAMSector0_2(4) = 18
        byBAMSector0_2(5) = 255
        byBAMSector0_2(6) = 255
        byBAMSector0_2(7) = 3
        byBAMSector0_2(8) = 18
        byBAMSector0_2(9) = 255
        byBAMSector0_2(10) = 255
        byBAMSector0_2(11) = 3
        byBAMSector0_2(12) = 18
        byBAMSector0_2(13) = 255
        byBAMSector0_2(14) = 255
        byBAMSector0_2(15) = 3

        Dim byBAMSector0_3(15) As Byte

        byBAMSector0_3(0) = 18
        byBAMSector0_3(1) = 255
        byBAMSector0_3(2) = 255
        byBAMSector0_3(3) = 3
        byBAMSector0_3(4) = 18
        byBAMSector0_3(5) = 255
        byBAMSector0_3(6) = 255
        byBAMSector0_3(7) = 3
        byBAMSector0_3(8) = 18
        byBAMSector0_3(9) = 255
        byBAMSector0_3(10) = 255
        byBAMSector0_3(11) = 3
        byBAMSector0_3(12) = 17
        byBAMSector0_3(13) = 255
        byBAMSector0_3(14) = 255
        byBAMSector0_3(15) = 1

        Dim byBAMSector0_4(15) As Byte
        byBAMSector0_4(0) = 17
        byBAMSector0_4(1) = 255
        byBAMSector0_4(2) = 255
        byBAMSector0_4(3) = 1
        byBAMSector0_4(4) = 17
        byBAMSector0_4(5) = 255
        byBAMSector0_4(6) = 255
        byBAMSector0_4(7) = 1
        byBAMSector0_4(8) = 17
        byBAMSector0_4(9) = 255
        byBAMSector0_4(10) = 255
        byBAMSector0_4(11) = 1
        byBAMSector0_4(12) = 17
        byBAMSector0_4(13) = 255
        byBAMSector0_4(14) = 255
        byBAMSector0_4(15) = 1

        ' Prefilled with &HA0 so that positions past the name keep that value. Since the name has
        ' at most 15 characters, the last byte always stays &HA0.
        Dim byDiskName1(15) As Byte
        byDiskName1(0) = &HA0
        byDiskName1(1) = &HA0
        byDiskName1(2) = &HA0
        byDiskName1(3) = &HA0

        byDiskName1(4) = &HA0
        byDiskName1(5) = &HA0
        byDiskName1(6) = &HA0
        byDiskName1(7) = &HA0

        byDiskName1(8) = &HA0
        byDiskName1(9) = &HA0
        byDiskName1(10) = &HA0
        byDiskName1(11) = &HA0

        byDiskName1(12) = &HA0
        byDiskName1(13) = &HA0
        byDiskName1(14) = &HA0
        byDiskName1(15) = &HA0

        ' Indices 2 and 3 later receive the ID characters, and 5 and 6 receive fixed values. The
        ' rest keep &HA0 up to index 10 and are zero from index 11 on.
        Dim byDiskName(15) As Byte
        byDiskName(0) = &HA0
        byDiskName(1) = &HA0
        byDiskName(2) = &HA0
        byDiskName(3) = &HA0

        byDiskName(4) = &HA0
        byDiskName(5) = &HA0
        byDiskName(6) = &HA0
        byDiskName(7) = &HA0

        byDiskName(8) = &HA0
        byDiskName(9) = &HA0
        byDiskName(10) = &HA0
        byDiskName(11) = &H0

        byDiskName(12) = &H0
        byDiskName(13) = &H0
        byDiskName(14) = &H0
        byDiskName(15) = &H0

        ' This table and the ones after it are all zero, except index 1 of byIDLineUnused2, which
        ' is &HFF.
        Dim byIDLine(15) As Byte
        byIDLine(0) = &H0
        byIDLine(1) = &H0
        byIDLine(2) = &H0
        byIDLine(3) = &H0

        byIDLine(4) = &H0
        byIDLine(5) = &H0
        byIDLine(6) = &H0
        byIDLine(7) = &H0

        byIDLine(8) = &H0
        byIDLine(9) = &H0
        byIDLine(10) = &H0
        byIDLine(11) = &H0

        byIDLine(12) = &H0
        byIDLine(13) = &H0
        byIDLine(14) = &H0
        byIDLine(15) = &H0

        Dim byIDLineBytes(15) As Byte
        byIDLineBytes(0) = &H0
        byIDLineBytes(1) = &H0
        byIDLineBytes(2) = &H0
        byIDLineBytes(3) = &H0

        byIDLineBytes(4) = &H0
        byIDLineBytes(5) = &H0
        byIDLineBytes(6) = &H0
        byIDLineBytes(7) = &H0

        byIDLineBytes(8) = &H0
        byIDLineBytes(9) = &H0
        byIDLineBytes(10) = &H0
        byIDLineBytes(11) = &H0

        byIDLineBytes(12) = &H0
        byIDLineBytes(13) = &H0
        byIDLineBytes(14) = &H0
        byIDLineBytes(15) = &H0

        Dim byIDLineUnused(15) As Byte
        byIDLineUnused(0) = &H0
        byIDLineUnused(1) = &H0
        byIDLineUnused(2) = &H0
        byIDLineUnused(3) = &H0

        byIDLineUnused(4) = &H0
        byIDLineUnused(5) = &H0
        byIDLineUnused(6) = &H0
        byIDLineUnused(7) = &H0

        byIDLineUnused(8) = &H0
        byIDLineUnused(9) = &H0
        byIDLineUnused(10) = &H0
        byIDLineUnused(11) = &H0

        byIDLineUnused(12) = &H0
        byIDLineUnused(13) = &H0
        byIDLineUnused(14) = &H0
        byIDLineUnused(15) = &H0

        Dim byIDLineUnused3(15) As Byte
        byIDLineUnused3(0) = &H0
        byIDLineUnused3(1) = &H0
        byIDLineUnused3(2) = &H0
        byIDLineUnused3(3) = &H0

        byIDLineUnused3(4) = &H0
        byIDLineUnused3(5) = &H0
        byIDLineUnused3(6) = &H0
        byIDLineUnused3(7) = &H0

        byIDLineUnused3(8) = &H0
        byIDLineUnused3(9) = &H0
        byIDLineUnused3(10) = &H0
        byIDLineUnused3(11) = &H0

        byIDLineUnused3(12) = &H0
        byIDLineUnused3(13) = &H0
        byIDLineUnused3(14) = &H0
        byIDLineUnused3(15) = &H0

        Dim byIDLineUnused4(15) As Byte
        byIDLineUnused4(0) = &H0
        byIDLineUnused4(1) = &H0
        byIDLineUnused4(2) = &H0
        byIDLineUnused4(3) = &H0

        byIDLineUnused4(4) = &H0
        byIDLineUnused4(5) = &H0
        byIDLineUnused4(6) = &H0
        byIDLineUnused4(7) = &H0

        byIDLineUnused4(8) = &H0
        byIDLineUnused4(9) = &H0
        byIDLineUnused4(10) = &H0
        byIDLineUnused4(11) = &H0

        byIDLineUnused4(12) = &H0
        byIDLineUnused4(13) = &H0
        byIDLineUnused4(14) = &H0
        byIDLineUnused4(15) = &H0

        Dim byIDLineUnused2(15) As Byte
        byIDLineUnused2(0) = &H0
        byIDLineUnused2(1) = &HFF
        byIDLineUnused2(2) = &H0
        byIDLineUnused2(3) = &H0

        byIDLineUnused2(4) = &H0
        byIDLineUnused2(5) = &H0
        byIDLineUnused2(6) = &H0
        byIDLineUnused2(7) = &H0

        byIDLineUnused2(8) = &H0
        byIDLineUnused2(9) = &H0
        byIDLineUnused2(10) = &H0
        byIDLineUnused2(11) = &H0

        byIDLineUnused2(12) = &H0
        byIDLineUnused2(13) = &H0
        byIDLineUnused2(14) = &H0
        byIDLineUnused2(15) = &H0

        'Create the image

        Dim fs As IO.FileStream
        Dim bw As IO.BinaryWriter

        ' FileMode.Create replaces and truncates any existing file at this path. It is reached
        ' only after every check above has passed.
        fs = New System.IO.FileStream(m_szFileName, IO.FileMode.Create, IO.FileAccess.Write)
        bw = New System.IO.BinaryWriter(fs)

        ' Writes the zeros one byte at a time, so the stream position after this loop is 91392,
        ' where the first table must begin.
        For i As Integer = 0 To 91392 - 1
            fs.WriteByte(0)
        Next

        'Add the header

        'Offset 0x16500
        For i As Integer = 0 To 15
            ' Seventeen 16-byte blocks follow, 272 bytes in all, so the last one ends at offset
            ' 91664.
            fs.WriteByte(byDirHeader(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byBAMSector4(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byBAMSector3(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byBAMSector2(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byBAMSector1(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byBAMSector0_1(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byBAMSector0_2(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byBAMSector0_3(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byBAMSector0_4(i))
        Next
        For i As Integer = 1 To m_szDiskName.Length()
            ' Copies each name character's code into the buffer from index 0. For example, "games"
            ' fills indices 0 to 4 and leaves 5 to 15 as &HA0.
            byDiskName1(i - 1) = Asc(Mid(m_szDiskName, i, 1))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byDiskName1(i))
        Next

        ' X2 pads to two digits, so an ID of 10 becomes "0A" and then "0a". Both characters
        ' therefore always exist for the Left and Right calls below.
        Dim sID As String = m_byID.ToString("X2")
        sID = sID.ToLower

        ' With the ID text "1f", index 2 gets Asc("1") = 49 and index 3 gets Asc("f") = 102.
        byDiskName(2) = Asc(Strings.Left(sID, 1))
        byDiskName(3) = Asc(Strings.Right(sID, 1))
        ' Fixed bytes, written the same way whatever the input.
        byDiskName(5) = &H32
        byDiskName(6) = &H41


        For i As Integer = 0 To 15
            fs.WriteByte(byDiskName(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byIDLine(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byIDLineBytes(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byIDLineUnused(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byIDLineUnused3(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byIDLineUnused4(i))
        Next
        For i As Integer = 0 To 15
            fs.WriteByte(byIDLineUnused2(i))
        Next

        'Finish off the file

        For i As Integer = 91664 To 174847
            ' The loop continues from the current position 91664 through 174847, writing 83184
            ' zeros so the file ends at exactly 174848 bytes. Changing the fill length or any
            ' table size shifts this start value, and the two must be kept in step.
            fs.WriteByte(0)
        Next

        bw.Close()
        fs.Close()

        MessageBox.Show("Created Image", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' DialogResult is set before Close, so a caller of ShowDialog sees OK and can then read
        ' the public fields.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves the public fields as they are. If OK failed validation earlier, m_szFileName and
    ''' possibly m_szDiskName already hold the rejected attempt's values.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the target path with a save dialog owned by the main form, starting in the user's
    ''' Documents folder and showing only .d64 files.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dlgSave As New SaveFileDialog

        dlgSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        dlgSave.Filter = "Disk Images (*.d64)|*.d64"

        Dim dlgResult As System.Windows.Forms.DialogResult = dlgSave.ShowDialog(My.Forms.FrmMain)

        ' Cancelling the save dialog leaves both the text box and m_szFileName unchanged.
        If (dlgResult = Windows.Forms.DialogResult.OK) Then
            Dim szFilename As String = dlgSave.FileName
            txtImageName.Text = szFilename
            m_szFileName = szFilename
        End If

    End Sub
End Class
