''' <summary>
''' The program's main window as the tests share it, program windows opened through its File >
''' New menu, and answers to the modal dialogs the program shows.
''' </summary>
Friend Module TestHost

    ' The test host's first argument (this dll) has no known extension, so Load asks for the type;
    ' Cancel opens nothing.
    Friend Function Main() As FrmMain
        If Not My.Forms.FrmMain.Visible Then
            Answer(My.Forms.dlgConfirmFileType, Nothing)
            My.Forms.FrmMain.Show()
            Assert.Equal(0, My.Forms.FrmMain.m_nChildWins)
        End If
        Return My.Forms.FrmMain
    End Function

    ' When oDlg shows (each time, so not on Shown, which comes once a form): fill it and press
    ' OK, or press Cancel when fill is Nothing.
    Friend Sub Answer(ByVal oDlg As Form, ByVal fill As Action)
        Dim onShow As EventHandler = Nothing
        onShow = Sub()
                     If Not oDlg.Visible Then Exit Sub
                     RemoveHandler oDlg.VisibleChanged, onShow
                     oDlg.BeginInvoke(Sub()
                                          If fill Is Nothing Then
                                              CType(oDlg.CancelButton, Button).PerformClick()
                                          Else
                                              fill()
                                              CType(oDlg.AcceptButton, Button).PerformClick()
                                          End If
                                      End Sub)
                 End Sub
        AddHandler oDlg.VisibleChanged, onShow
    End Sub

    ''' <summary>
    ''' A new program window from File > New. Every Activated reloads the saved settings
    ''' (BuildUserToolsMenu), so oSettings is applied again after each.
    ''' </summary>
    Friend Function OpenEditor(ByVal szType As String, Optional ByVal oSettings As Action = Nothing) As frmProgram
        Dim oMain As FrmMain = Main()
        Select Case szType
            Case "BASIC" : oMain.BASICProgramToolStripMenuItem.PerformClick()
            Case "ASSY" : oMain.AssemblerProgramToolStripMenuItem.PerformClick()
            Case "LIB"
                Answer(My.Forms.dlgNewLibrary, Sub() My.Forms.dlgNewLibrary.txtLibName.Text = "testlib")
                oMain.LibraryToolStripMenuItem.PerformClick()
        End Select
        Dim f As frmProgram = CType(oMain.ActiveMdiChild, frmProgram)
        If oSettings IsNot Nothing Then AddHandler f.Activated, Sub() oSettings()
        oSettings?.Invoke()
        Return f
    End Function

    Private Function Descendants(ByVal oControl As Control) As IEnumerable(Of Control)
        Return oControl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    ' Runs the action while a timer hands each open form to onForm, which answers the dialogs.
    Friend Sub WhileOpen(ByVal oAction As Action, ByVal onForm As Action(Of Form))
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub() Application.OpenForms.Cast(Of Form).ToList().ForEach(onForm)
        oTimer.Start()
        Try
            oAction()
        Finally
            oTimer.Dispose()
        End Try
    End Sub

    ' Types szFile into a Save As (or Open) file dialog and presses its Save (or Open) button.
    Friend Sub AnswerSaveAs(ByVal f As Form, ByVal szFile As String, Optional ByVal szButton As String = "Save")
        Descendants(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = szFile
        Descendants(f).OfType(Of Button).First(Function(c) c.Text = szButton).PerformClick()
    End Sub

    ' The file that Generate and Launch and AUTOPRGFILE write: cfgTempDir\cfgAutoPrg.
    Friend ReadOnly Property AutoPrg As String
        Get
            Return FormTempAutoDirectoryName(My.Settings.cfgTempDir, My.Settings.cfgAutoPrg)
        End Get
    End Property

    ''' <summary>
    ''' Closes the window without the save question; returns its text.
    ''' </summary>
    Friend Function CloseEditor(ByVal f As frmProgram) As String
        f.m_bEdited = False
        f.Close()
        Return f.txtProgram.Text
    End Function

End Module
