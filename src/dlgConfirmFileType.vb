''' <summary>
''' A modal prompt that records which of four file types the user chose, as "BASIC", "PBASIC",
''' "ASSY" or "LIB", in the public field m_szFileType. Load sets the field to "BASIC", and each
''' option's CheckedChanged handler overwrites it with that option's code. OK and Cancel set
''' DialogResult and close the form, so the caller checks the result and then reads the field.
''' </summary>
Public Class dlgConfirmFileType
    Public m_szFileType As String

    ' OK Button clicked.
    '
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ' Cancel...
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub dlgConfirmFileType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the default here means pressing OK without touching any option still yields
        ' "BASIC" rather than Nothing.
        m_szFileType = "BASIC"
    End Sub

    Private Sub optBASIC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBASIC.CheckedChanged
        m_szFileType = "BASIC"
    End Sub

    Private Sub optPBasic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPBasic.CheckedChanged
        m_szFileType = "PBASIC"
    End Sub

    Private Sub optAssembly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAssembly.CheckedChanged
        m_szFileType = "ASSY"
    End Sub
        
    Private Sub optLib_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLib.CheckedChanged
        m_szFileType = "LIB"
    End Sub

    Private Sub dlgConfirmFileType_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The system exclamation icon is rebuilt at 40 by 40 pixels and drawn at (20, 20) on every
        ' repaint, so the icon and its bitmap are disposed each time.
        Dim sicon = New Icon(SystemIcons.Exclamation(), 40, 40)
        Dim imgExclamation = sicon.ToBitmap()
        e.Graphics.DrawImage(imgExclamation, New Point(20, 20))
        imgExclamation.Dispose()
        sicon.Dispose()
    End Sub
End Class
