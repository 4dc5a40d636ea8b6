''' <summary>
''' Appends prefixed, CRLF-terminated lines to the main form's trace text box, scrolls to the newest
''' line and repaints at once so messages show up during long-running work. Trace, TraceWarning and
''' TraceError differ only in prefix, and Clear empties the box.
''' </summary>
Public Class CVIC20Trace

    Sub Clear()
        FrmMain.txtTrace.Clear()
    End Sub

    Sub Trace(ByVal strString As String)

        Dim strMessage As String = ""

        strMessage += ">> "
        strMessage += strString

        strMessage += vbCrLf

        FrmMain.txtTrace.Text += strMessage
        ' Moving the caret to the end before ScrollToCaret keeps the latest line in view, and
        ' Update repaints without waiting for the message loop.
        FrmMain.txtTrace.SelectionStart = FrmMain.txtTrace.Text.Length
        FrmMain.txtTrace.ScrollToCaret()
        FrmMain.Update()

    End Sub

    Sub TraceWarning(ByVal strString As String)

        Dim strMessage As String = ""

        strMessage += ">> Warning : "
        strMessage += strString

        strMessage += vbCrLf

        FrmMain.txtTrace.Text += strMessage
        FrmMain.txtTrace.SelectionStart = FrmMain.txtTrace.Text.Length
        FrmMain.txtTrace.ScrollToCaret()
        FrmMain.Update()

    End Sub

    Sub TraceError(ByVal strString As String)

        Dim strMessage As String = ""

        strMessage += ">> ERROR : "
        strMessage += strString

        strMessage += vbCrLf

        FrmMain.txtTrace.Text += strMessage
        FrmMain.txtTrace.SelectionStart = FrmMain.txtTrace.Text.Length
        FrmMain.txtTrace.ScrollToCaret()
        FrmMain.Update()

    End Sub

End Class
