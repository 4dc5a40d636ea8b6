Public Class frmMemory

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The font and colour from settings replace those set in the designer.
        txtMemory.Font = My.Settings.cfgMemFontName
        txtMemory.ForeColor = My.Settings.cfgMemFontColour
    End Sub

    ''' <summary>
    ''' Shows all 64K of FrmMain.m_oMemory, 16 bytes a row: the address, the bytes in hex and the
    ''' bytes as characters, e.g. "1000  00 0B 10 ...  ......".
    ''' </summary>
    Public Sub DisplayMemory()
        Dim byRAM() As Byte = FrmMain.m_oMemory.m_byRAM
        Dim sbDump As New System.Text.StringBuilder(4096 * 74)
        Dim nAddress, nCount As Integer
        Dim nCaret As Integer = txtMemory.SelectionStart

        For nAddress = 0 To byRAM.Length - 1 Step 16
            sbDump.Append(nAddress.ToString("X4")).Append(" ")
            For nCount = 0 To 15
                sbDump.Append(" ").Append(byRAM(nAddress + nCount).ToString("X2"))
            Next
            sbDump.Append("  ")
            ' Only printable ASCII is shown as itself; every other byte shows as a dot.
            For nCount = 0 To 15
                If byRAM(nAddress + nCount) >= 32 And byRAM(nAddress + nCount) < 127 Then
                    sbDump.Append(ChrW(byRAM(nAddress + nCount)))
                Else
                    sbDump.Append(".")
                End If
            Next
            sbDump.Append(vbCrLf)
        Next

        ' Setting the text scrolls to the top, so the caret is put back to keep the view on the
        ' same rows.
        txtMemory.Text = sbDump.ToString()
        txtMemory.SelectionStart = nCaret
        txtMemory.ScrollToCaret()
        FrmMain.m_oMemory.Updated = False
    End Sub

    Private Sub frmMemory_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FrmMain.m_frmMemoryChild = Nothing
        FrmMain.m_bDisplayingMemory = False
    End Sub

End Class
