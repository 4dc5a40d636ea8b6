''' <summary>
''' Screen Code Builder: the user picks screen codes from the grid with a count for each, and OK
''' leaves the built text, e.g. "{clear}{down*2}", on the clipboard for the caller to paste.
''' </summary>
Public Class frmTools

    Private Sub frmTools_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid lists the screen codes the BASIC tokeniser knows that are marked for it.
        Dim oBasic As New CVIC20Basic
        gridCodes.Rows.Clear()
        For Each oCode As cScreenCode In oBasic.m_cScreenCodes
            If oCode.m_bShowInGrid = True Then
                gridCodes.Rows.Add(oCode.m_bmImage, oCode.m_szScreenCode)
            End If
        Next
        nudCount.Value = 1
        txtCodes.Clear()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If gridCodes.CurrentRow Is Nothing Then Exit Sub

        Dim szCode As String = CStr(gridCodes.CurrentRow.Cells(colName.Index).Value)
        Dim szName As String = szCode.Trim("{"c, "}"c)

        ' A count above 1 goes inside the braces, after the name ({down*2}) or before it
        ' ({2*down}) as set in the configuration.
        If nudCount.Value = 1 Then
            txtCodes.AppendText(szCode)
        ElseIf My.Settings.cfgCodeFormatRight = True Then
            txtCodes.AppendText("{" & szName & "*" & nudCount.Value & "}")
        Else
            txtCodes.AppendText("{" & nudCount.Value & "*" & szName & "}")
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Copy takes only the selected text, so SelectAll must come first.
        txtCodes.SelectAll()
        Clipboard.Clear()
        txtCodes.Copy()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
