''' <summary>
''' Builds a comment block from the lines typed into txtComment and places it on the clipboard, then
''' closes with DialogResult OK. On load it seeds the box with two dash lines around a blank line.
''' It asks the active MDI child, cast to frmProgram, for a starting line number and increment,
''' falling back to 1000 and 10. The REM option produces numbered, uppercased REM lines, and the
''' other option produces lines prefixed "!- ". Selecting REM enables GroupBox1 and selecting the
''' other option disables it.
''' </summary>
Public Class dlgCommentBlock

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' do some validation of the line number start, inc, and comment. Then return to the main form and insert the appropriate text 


        Dim bStatus As Boolean = True

        ' Val reads only leading digits, so "12x" counts as 12; the start must lie in 0 to 65535.
        If txtLineStart.Text = "" Or Val(txtLineStart.Text) < 0 Or Val(txtLineStart.Text) > 65535 Then
            bStatus = False
        End If

        If txtInc.Text = "" Or Val(txtInc.Text) < 1 Or Val(txtInc.Text) > 100 Then
            bStatus = False
        End If

        ' A comment of only spaces fails, and on any failed check the dialog stays open without a
        ' message.
        If Trim$(txtComment.Text) = "" Then
            bStatus = False
        End If

        If bStatus Then
            ' everything is ok, so return only the lines required on the clipboard
            Dim LineNumber As Integer
            Dim IncLineNumber As Integer
            Dim Idx As Integer
            Dim NumLines As Integer
            LineNumber = Val(txtLineStart.Text)
            IncLineNumber = Val(txtInc.Text)

            Dim strLines() As String = txtComment.Lines
            NumLines = txtComment.Lines.GetUpperBound(0) + 1

            Dim strLine As String = ""
            txtBuffer.Text = ""
            If optUseREM.Checked Then
                For Idx = 0 To NumLines - 1
                    ' Each line's number is start plus index times increment: start 1000 and
                    ' increment 10 give 1020 for the third line (Idx 2).
                    strLine = CStr(LineNumber + (Idx * IncLineNumber)) & " REM " & strLines(Idx) & vbCrLf
                    ' ToUpper applies to the whole line, so the comment text is uppercased too.
                    strLine = strLine.ToUpper
                    txtBuffer.Text = txtBuffer.Text & strLine
                Next
            Else
                For Idx = 0 To NumLines - 1
                    ' These lines carry no line number, though start and increment were still
                    ' validated above.
                    strLine = "!- " & strLines(Idx) & vbCrLf
                    txtBuffer.Text = txtBuffer.Text & strLine
                Next

            End If


            txtBuffer.SelectAll()
            Clipboard.Clear()
            txtBuffer.Copy()

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgCommentBlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' on load populate the comment block with a simple line
        txtComment.Text = "---------------" & vbCrLf
        txtComment.Text = txtComment.Text & vbCrLf
        txtComment.Text = txtComment.Text & "---------------"

        Dim LineNumber As Integer
        Dim LineInc As Integer

        ' A False result keeps the fixed defaults below.
        If CType(FrmMain.ActiveMdiChild, frmProgram).GetNextLineNumberAndIncrement(LineNumber, LineInc) Then
            ' line number returned ok
            txtLineStart.Text = CStr(LineNumber)
            txtInc.Text = CStr(LineInc)
        Else
            txtLineStart.Text = "1000"
            txtInc.Text = "10"
        End If
    End Sub

    Private Sub optUseREM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseREM.CheckedChanged
        GroupBox1.Enabled = True
    End Sub

    Private Sub optCodeBlock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCodeBlock.CheckedChanged
        GroupBox1.Enabled = False
    End Sub
End Class
