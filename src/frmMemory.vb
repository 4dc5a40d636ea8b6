Public Class frmMemory

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The font and colour from settings replace those set in the designer.
        lstMemory.Font = My.Settings.cfgMemFontName
        lstMemory.ForeColor = My.Settings.cfgMemFontColour
    End Sub

    ''' <summary>
    ''' Shows all 64K of FrmMain.m_oMemory, 16 bytes a row: the address, the bytes in hex and the
    ''' bytes as characters, e.g. "1000  00 0B 10 ...  ......".
    ''' </summary>
    Public Sub DisplayMemory()
        Dim byRAM() As Byte = FrmMain.m_oMemory.m_byRAM
        Dim szRows(byRAM.Length \ 16 - 1) As String
        Dim sbRow As New System.Text.StringBuilder(80)
        Dim nRow, nCount As Integer
        ' A list box rather than a text box: Mono takes seconds to lay out 4096 lines of text.
        Dim nTopRow As Integer = lstMemory.TopIndex

        For nRow = 0 To szRows.Length - 1
            sbRow.Length = 0
            sbRow.Append((nRow * 16).ToString("X4")).Append(" ")
            For nCount = 0 To 15
                sbRow.Append(" ").Append(byRAM(nRow * 16 + nCount).ToString("X2"))
            Next
            sbRow.Append("  ")
            ' Only printable ASCII is shown as itself; every other byte shows as a dot.
            For nCount = 0 To 15
                If byRAM(nRow * 16 + nCount) >= 32 And byRAM(nRow * 16 + nCount) < 127 Then
                    sbRow.Append(ChrW(byRAM(nRow * 16 + nCount)))
                Else
                    sbRow.Append(".")
                End If
            Next
            szRows(nRow) = sbRow.ToString()
        Next

        ' The view stays on the same rows when the display is refreshed.
        lstMemory.BeginUpdate()
        lstMemory.Items.Clear()
        lstMemory.Items.AddRange(szRows)
        lstMemory.TopIndex = nTopRow
        lstMemory.EndUpdate()
        FrmMain.m_oMemory.Updated = False
    End Sub

    Private Sub frmMemory_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FrmMain.m_frmMemoryChild = Nothing
        FrmMain.m_bDisplayingMemory = False
    End Sub

End Class
