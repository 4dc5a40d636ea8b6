' Provides a dialog for working with disk image files: opening an existing .d64 image into a
' shared cD64Image object and listing it, and building a new image file byte by byte from the
' values collected by dlgNewD64Image. Opening passes the chosen path to the image object before
' asking it to fill the list box, so the list reflects the last image loaded. Creating writes a
' fixed layout: a zero-filled run, then sixteen-byte rows with the disk name and ID patched in,
' then zero fill to the end.
Option Explicit On 

Imports System.IO

Public Class dlgD64Tool

    ''' <summary>
    ''' One image object is shared by the handlers, and each Open reuses this same instance by
    ''' calling GetFullImage on it again.
    ''' </summary>
    Dim m_o64Image As cD64Image = New cD64Image

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult before Close lets the code that showed this dialog with ShowDialog
        ' receive OK as the result.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lstD64_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstD64.MouseDown
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            ' The context menu is attached on the first right-click and never detached here, so
            ' later clicks of either button find it already set.
            Me.lstD64.ContextMenuStrip = Me.CMSImage
        End If
    End Sub


    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim dlgOpen As OpenFileDialog : dlgOpen = New OpenFileDialog

        dlgOpen.InitialDirectory = _
            My.Computer.FileSystem.SpecialDirectories.MyDocuments

        dlgOpen.Filter = "Disk Images (*.d64)|*.d64"

        ' The picker is owned by FrmMain, not by this dialog, and nothing happens if the user
        ' cancels.
        If dlgOpen.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK Then
            Dim szFile As String : szFile = dlgOpen.FileName
            If My.Computer.FileSystem.FileExists(szFile) Then

                ' Loading must come before DisplayFullDirectory and GetDiskImageName, which both
                ' use the same instance. The list and Add File button are enabled only on this
                ' path, after a file that exists has been opened.
                m_o64Image.GetFullImage(szFile)
                m_o64Image.DisplayFullDirectory(lstD64)

                Me.txtD64Image.Text = m_o64Image.GetDiskImageName().ToUpper()

                Me.lstD64.Enabled = True
                Me.btnAddFile.Enabled = True

            Else
                MessageBox.Show("Can't find requested Disk Image.", My.Settings.cfgAppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        Dim dlgNewD64 As New dlgNewD64Image

        If dlgNewD64.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim abDir1() As Byte = {&H12, &H1, &H41, &H0, &H15, &HFF, &HFF, &H1F, _
                                    &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F}
            Dim abDir2() As Byte = {&H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, _
                                    &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F}
            Dim abDir3() As Byte = {&H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, _
                                    &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F}
            Dim abDir4() As Byte = {&H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, _
                                    &H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F}
            Dim abDir5() As Byte = {&H15, &HFF, &HFF, &H1F, &H15, &HFF, &HFF, &H1F, _
                                    &H11, &HFC, &HFF, &H7, &H13, &HFF, &HFF, &H7}
            Dim abDir6() As Byte = {&H13, &HFF, &HFF, &H7, &H13, &HFF, &HFF, &H7, _
                                    &H13, &HFF, &HFF, &H7, &H13, &HFF, &HFF, &H7}
            Dim abDir7() As Byte = {&H13, &HFF, &HFF, &H7, &H12, &HFF, &HFF, &H3, _
                                    &H12, &HFF, &HFF, &H3, &H12, &HFF, &HFF, &H3}
            Dim abDir8() As Byte = {&H12, &HFF, &HFF, &H3, &H12, &HFF, &HFF, &H3, _
                                    &H12, &HFF, &HFF, &H3, &H11, &HFF, &HFF, &H1}
            Dim abDir9() As Byte = {&H11, &HFF, &HFF, &H1, &H11, &HFF, &HFF, &H1, _
                                    &H11, &HFF, &HFF, &H1, &H11, &HFF, &HFF, &H1}
            Dim abDir10() As Byte = {&HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, _
                                     &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0}
            Dim abDir11() As Byte = {&HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, &HA0, _
                                     &HA0, &HA0, &HA0, &H0, &H0, &H0, &H0, &H0}
            Dim abDir12() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
                                     &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
            Dim abDir13() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
                                     &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
            Dim abDir14() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
                                     &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
            Dim abDir15() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
                                     &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
            Dim abDir16() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
                                     &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
            Dim abDir17() As Byte = {&H0, &HFF, &H0, &H0, &H0, &H0, &H0, &H0, _
                                     &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
            Dim strID As String
            Dim i As Integer

            ' Create our new disk image.
            Dim fs As New FileStream(dlgNewD64.m_szFileName, FileMode.Create, FileAccess.Write)
            Dim bw As New BinaryWriter(fs)
            ' The Try covers every write, so the Finally below runs even when one fails partway.
            Try

            ' Zero fill of 91392 bytes at offsets 0 to 91391, so the first table row lands at
            ' offset 91392.
            For i = 0 To 91391
                fs.WriteByte(0)
            Next

            ' Nine rows of 16 bytes are copied unchanged, filling offsets 91392 to 91535.
            For i = 0 To 15
                fs.WriteByte(abDir1(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir2(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir3(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir4(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir5(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir6(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir7(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir8(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir9(i))
            Next

            ' Volume name & disk ID.
            For i = 1 To dlgNewD64.m_szDiskName.Length()
                ' Each character's code overwrites abDir10 from index 0. Positions past the name
                ' keep their initial values, so a 5-character name leaves indexes 5 to 15 as
                ' declared.
                abDir10(i - 1) = Asc(Mid(dlgNewD64.m_szDiskName, i, 1))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir10(i))
            Next

            ' Make sure the hex value for the ID is in lowercase.
            strID = dlgNewD64.m_byID.ToString("X2")
            strID = strID.ToLower
            ' X2 always yields two hex digits. For example, an ID of 63 gives "3F", lowered to
            ' "3f", so index 2 gets the code for '3' and index 3 the code for 'f'.
            abDir11(2) = Asc(Strings.Left(strID, 1))
            abDir11(3) = Asc(Strings.Right(strID, 1))
            ' Indexes 5 and 6 are set to the codes for "2" and "A" whatever the dialog returned.
            abDir11(5) = asc("2")
            abDir11(6) = asc("A")

            For i = 0 To 15
                fs.WriteByte(abDir11(i))
            Next

            ' Five all-zero rows follow, then abDir17. After these the write position is 91392 +
            ' 17 × 16 = 91664.
            For i = 0 To 15
                fs.WriteByte(abDir12(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir13(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir14(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir15(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir16(i))
            Next
            For i = 0 To 15
                fs.WriteByte(abDir17(i))
            Next

            ' Write the remainder of the disk image.
            For i = 91664 To 174847
                ' Offsets 91664 to 174847 are zero, 83184 bytes, so a completed file is 174848
                ' bytes long.
                fs.WriteByte(0)
            Next


            Finally
                ' Closing here releases the file even if a write threw. bw is only opened and
                ' closed, because every write goes through fs directly.
                bw.Close()
                fs.Close()
            End Try
        End If

    End Sub

    Private Sub btnAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFile.Click
        Dim dlgOpen As OpenFileDialog : dlgOpen = New OpenFileDialog

        dlgOpen.InitialDirectory = _
            My.Computer.FileSystem.SpecialDirectories.MyDocuments

        ' Any file type can be picked here, unlike Open, which filters to .d64.
        dlgOpen.Filter = "All Files (*.*)|*.*"

        If dlgOpen.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK Then
            Dim szFile As String : szFile = dlgOpen.FileName
            If My.Computer.FileSystem.FileExists(szFile) Then

            Else
                MessageBox.Show("Can't find requested Disk Image.", My.Settings.cfgAppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

    End Sub
End Class
