' Shows an About dialog that fills in its title, release line and legal text when it loads, then
' fades out before closing when its button is pressed. On load, the title comes from the assembly
' info and the release string comes from settings, with a BETA suffix when the beta flag is set.
' Opacity is set just under 1 at load, so the form is already translucent-capable before the fade
' begins. The button handler then lowers the opacity in steps on the UI thread, repainting and
' sleeping between steps.
Option Strict On

Imports System.Windows.Forms.Application
Imports System.IO
Imports System.Reflection.Assembly
Imports System.Threading


Partial Public NotInheritable Class dlgHelpAboutBox

    Private Sub dlgHelpAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' When the assembly's Title attribute is empty, the title falls back to the assembly name
        ' without its extension.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.

        Dim str As String = ""
        ' This release line becomes the first paragraph of the legal text, e.g. "Release 2.1 BETA"
        ' when the beta flag is set.
        str = "Release " & My.Settings.cfgVersion

        If My.Settings.cfgIsBeta = True Then
            str = str + " BETA"
        End If

        Me.lblCopyright.Text = My.Application.Info.Copyright & " John Doe"
        Me.txtLegal.Text = str & vbCrLf & vbCrLf & _
             "This application is provided FREE OF CHARGE and you are hereby granted to distribute it freely provided you DO NOT:" & vbCrLf & vbCrLf & _
             "- modify it in any way," & vbCrLf & "- distribute it as your own work," & vbCrLf & "- use it for commercial purposes," & vbCrLf & _
             "- charge for it." & vbCrLf & vbCrLf & _
             "BECAUSE THE PROGRAM IS LICENSED FREE OF CHARGE, THERE IS NO WARRANTY FOR " & _
             "THE PROGRAM, TO THE EXTENT PERMITTED BY APPLICABLE LAW. EXCEPT WHEN " & _
             "OTHERWISE STATED IN WRITING THE COPYRIGHT HOLDERS AND/OR OTHER PARTIES " & _
             "PROVIDE THE PROGRAM ""AS IS"" WITHOUT WARRANTY OF ANY KIND, EITHER " & _
             "EXPRESSED OR IMPLIED, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED " & _
             "WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE " & _
             "ENTIRE RISK AS TO THE QUALITY AND PERFORMANCE OF THE PROGRAM IS WITH YOU." & _
             " SHOULD THE PROGRAM PROVE DEFECTIVE, YOU ASSUME THE COST OF ALL " & _
             "NECESSARY SERVICING, REPAIR OR CORRECTION. " & vbCrLf & vbCrLf

        Me.Opacity = 0.99

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Press OK pressed

        ' Fade out
        Dim nibble As Integer = 90


        ' Opacity goes through 0.9, 0.7, 0.5, 0.3 and 0.1; after the 0.1 step nibble becomes -10
        ' and the loop ends, so the fade takes about half a second.
        Do
            ' Dividing with / gives a Double, so 90 yields 0.9 rather than being truncated to 0.
            Opacity = nibble / 100
            ' Sleep blocks the UI thread and no messages are pumped during the loop, so Refresh
            ' forces each opacity step to paint before the next pause.
            Me.Refresh()
            Thread.Sleep(100)
            nibble = nibble + (-20)
        Loop Until nibble < 10

        ' Closing happens only after the last step, with the form at 0.1 opacity.
        Me.Close()
    End Sub
End Class
