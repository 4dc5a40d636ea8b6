Public Class dlgCfgScreenCodes
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bOK As Boolean = True
        ' Validation runs before anything is written; on the first invalid row it shows one error
        ' and returns False, so the dialog stays open with the user's edits.
        bOK = ValidScreenCodes()
        ' The left/right format choice is copied into the in-memory settings even when validation
        ' fails, but it is only written to disk on the valid path.
        My.Settings.cfgCodeFormatRight = optMultRight.Checked
        If bOK = True Then
            SaveScreenCodes()
            My.Settings.Save()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgCfgScreenCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reload drops any unsaved in-memory setting changes, such as a format flag set by an
        ' earlier failed OK, before the grid is filled.
        My.Settings.Reload()
        Dim i As Integer
        Dim RowStyle1 As New DataGridViewCellStyle
        With RowStyle1
            .BackColor = Color.Bisque
            .Font = New Font("Courier New", 8)
        End With
        Dim RowStyle2 As New DataGridViewCellStyle
        With RowStyle2
            .BackColor = Color.Beige
            .Font = New Font("Courier New", 8)
        End With

        GridCodes.RowsDefaultCellStyle = RowStyle1
        GridCodes.AlternatingRowsDefaultCellStyle = RowStyle2

        GridCodes.ColumnHeadersDefaultCellStyle.Font = New Font(GridCodes.DefaultCellStyle.Font.FontFamily, 8, FontStyle.Bold)
        GridCodes.Rows.Clear()
        ' Each row pairs cfgScreenCodes(i) with cfgScreenCodeStrings(i) by index, so the strings
        ' collection must hold at least as many entries as the codes collection.
        For i = 0 To My.Settings.cfgScreenCodes.Count - 1
            Dim row() As String = {My.Settings.cfgScreenCodes(i), My.Settings.cfgScreenCodeStrings(i)}
            GridCodes.Rows.Add(row)
        Next
        If My.Settings.cfgCodeFormatRight = True Then
            optMultRight.Checked = True
        Else
            optMultLeft.Checked = True
        End If
    End Sub

    Private Function ValidScreenCodes() As Boolean
        Dim i, bleft, bright As Integer
        Dim scode, sstring, serr As String

        For i = 0 To GridCodes.Rows.Count - 1
            scode = GridCodes.Rows(i).Cells(0).Value
            sstring = GridCodes.Rows(i).Cells(1).Value
            bleft = 0
            bright = 0
            ' Accepts lengths 1 to 10; an empty or Nothing cell gives Len 0 and is rejected.
            If Len(sstring) > 10 Or Len(sstring) = 0 Then
                serr = """" & scode & """" & " code string is wrong length (1-8)"
                MessageBox.Show(serr, My.Settings.cfgAppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            'Makes sure we have matching braces
            For j = 0 To Len(sstring) - 1
                ' Only the count of each brace is checked, not their order: "x{0}" gives one of
                ' each and passes, "{{0}}" gives two of each and fails.
                If sstring(j) = "{" Then bleft += 1
                If sstring(j) = "}" Then bright += 1
            Next
            If (bleft <> 1) Or (bright <> 1) Then
                serr = """" & scode & """" & " code string has invalid braces."
                MessageBox.Show(serr, My.Settings.cfgAppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub SaveScreenCodes()
        Dim i As Integer
        For i = 0 To GridCodes.Rows.Count - 1
            ' Only the string column is written back, by row index; the code column is left
            ' unchanged in settings.
            My.Settings.cfgScreenCodeStrings(i) = GridCodes.Rows(i).Cells(1).Value
        Next
        My.Settings.Save()
    End Sub
End Class
