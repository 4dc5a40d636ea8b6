''' <summary>
''' Shows a read-only summary of an address range. The caller sets the two public start and end
''' fields before the form loads, and the Load handler writes each one in decimal with its hex form
''' after a dollar sign, along with their difference as a length.
''' </summary>
Public Class dlgProgStats
    Public m_nStartAddress As Int32
    Public m_nEndAddress As Int32

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgProgStats_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtStartAddress.Text = [String].Format("{0} (${1})", m_nStartAddress.ToString(), m_nStartAddress.ToString("X2"))
        Me.txtEndAddress.Text = [String].Format("{0} (${1})", m_nEndAddress.ToString(), m_nEndAddress.ToString("X2"))
        ' Length is end minus start with no +1, so start 2049 and end 2100 give "51 ($33) bytes";
        ' the X2 format pads hex to at least two digits.
        Me.txtLength.Text = [String].Format("{0} (${1}) bytes", (m_nEndAddress - m_nStartAddress).ToString(), (m_nEndAddress - m_nStartAddress).ToString("X2"))
    End Sub
End Class
