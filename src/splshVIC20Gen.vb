Partial Public NotInheritable Class splshVIC20Gen

#Region "Form Code"

    Private Sub splshVIC20Gen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Application title.
        ApplicationTitle.Text = "VIC 20 Program Generator"

        ' Format version information.
        Version.Text = "Release " & My.Settings.cfgVersion
        ' For example, version 2.1 with the beta flag set shows "Release 2.1 BETA".
        If My.Settings.cfgIsBeta Then
            Version.Text = Version.Text & " BETA"
        End If

        ' Copyright info.
        Copyright.Text = My.Application.Info.Copyright & " A. Evvovik"

    End Sub

    Private Sub MainLayoutPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MainLayoutPanel.Paint


    End Sub

#End Region

End Class
