' Provides the edit window for one program text, whose kind (BASIC, PBASIC, LIB or ASSY) in
' m_szProgType decides how the main window's menus, toolbars and ProgramMode are set whenever the
' form loads or is activated. Typing into txtProgram refreshes the control status for that kind
' and sets m_bEdited, which closing checks before offering a save. Edit-menu handlers cover undo,
' clipboard, comment toggling, find, assembling and reformatting. Commenting and assembling run
' between SaveSelection and RestoreSelection. Option Compare Text makes the string comparisons
' here, including each Select Case on m_szProgType, ignore case.
Option Compare Text

Partial Public Class frmProgram
    Inherits System.Windows.Forms.Form


    ''/////////////////////////////////////////////////////////////////////

    Dim m_byByteBuffer(65535) As Byte

    ''/////////////////////////////////////////////////////////////////////

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_szFileName = ""
        ' Font and colour come from the saved user settings so every editor window looks the same.
        txtProgram.Font = My.Settings.cfgFontName
        txtProgram.ForeColor = My.Settings.cfgFontColour

        ' cfgBuffSize is taken as kilobytes and turned into a character limit, so a setting of 64
        ' allows 65536 characters.
        txtProgram.MaxLength = (My.Settings.cfgBuffSize * 1024)
    End Sub

    ''' <summary>
    ''' Repeats the kind-specific GUI setup of the Activated handler, without the tab stops or the
    ''' Caps Lock label; a kind not listed leaves ProgramMode as it was.
    ''' </summary>
    Public Sub FormActivate()
        'Called when an existing form window has been selected
        Select Case m_szProgType
            Case "BASIC"
                UpdateGUIForBASIC()
                ChangeBASICMDIControlStatus()
                FrmMain.ProgramMode = 1
            Case "PBASIC"
                UpdateGUIForPBASIC()
                ChangePBASICMDIControlStatus()
                FrmMain.ProgramMode = 4
            Case "LIB"
                UpdateGUIForLibrary()
                ChangeLibraryMDIControlStatus()
                FrmMain.ProgramMode = 3
            Case "ASSY"
                UpdateGUIForAssy()
                ChangeAssemblerMDIControlStatus()
                FrmMain.ProgramMode = 2
        End Select
        ' A return of zero from BuildUserToolsMenu greys out the user tools menu rather than
        ' showing it empty.
        If (BuildUserToolsMenu(ToolStripMenuItemUserTools) = 0) Then
            ToolStripMenuItemUserTools.Enabled = False
        Else
            ToolStripMenuItemUserTools.Enabled = True
        End If
    End Sub
    Public Sub frmProgram_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        'Called when an existing form window has been selected
        Dim nTabMode As Long
        Dim nTabWidth As Long
        Select Case m_szProgType
            Case "BASIC"
                UpdateGUIForBASIC()
                ChangeBASICMDIControlStatus()
                FrmMain.ProgramMode = 1
            Case "PBASIC"
                UpdateGUIForPBASIC()
                ChangePBASICMDIControlStatus()
                FrmMain.ProgramMode = 4
            Case "LIB"
                UpdateGUIForLibrary()
                ChangeLibraryMDIControlStatus()
                nTabMode = 1
                ' EM_SETTABSTOPS measures in dialog units, four per average character, so a
                ' cfgTabStop of 8 gives 32; with a count of one, that width sets the spacing of
                ' every tab stop.
                nTabWidth = My.Settings.cfgTabStop * 4
                SendTabMessage(txtProgram.Handle, EM_SETTABSTOPS, nTabMode, nTabWidth)
                FrmMain.ProgramMode = 3
            Case "ASSY"
                UpdateGUIForAssy()
                ChangeAssemblerMDIControlStatus()
                nTabMode = 1
                nTabWidth = My.Settings.cfgTabStop * 4
                SendTabMessage(txtProgram.Handle, EM_SETTABSTOPS, nTabMode, nTabWidth)
                FrmMain.ProgramMode = 2
        End Select
        If (BuildUserToolsMenu(ToolStripMenuItemUserTools) = 0) Then
            ToolStripMenuItemUserTools.Enabled = False
        Else
            ToolStripMenuItemUserTools.Enabled = True
        End If
        ' The Caps indicator is resynced here because the lock may have changed while another
        ' window had focus.
        FrmMain.ToolStripStatusLabelCaps.Enabled = Control.IsKeyLocked(Keys.CapsLock)
    End Sub
    Private Sub frmProgram_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Called when the window is first opened. sets up the mdi content to get ready for editing
        Select Case m_szProgType
            Case "BASIC"
                UpdateGUIForBASIC()
                ChangeBASICMDIControlStatus()
                ' BASIC needs no label scan, so any scanner run is cancelled; the assembler kinds
                ' get a fresh cVars collection before the scanner starts so it fills an empty one.
                BackgroundLabelScanner.CancelAsync()
                Me.Text = "New BASIC File"
                Me.Icon = My.Resources.OpenBas
                m_bEdited = False
            Case "ASSY"
                UpdateGUIForAssy()
                ChangeAssemblerMDIControlStatus()
                cVars = New Collection
                BackgroundLabelScanner.RunWorkerAsync()
                Me.Text = "New Assembly File"
                Me.Icon = My.Resources.OpenASM
                m_bEdited = False
            Case "LIB"
                UpdateGUIForLibrary()
                ChangeLibraryMDIControlStatus()
                cVars = New Collection
                BackgroundLabelScanner.RunWorkerAsync()
                Me.Text = "New Library File"
                Me.Icon = My.Resources.OpenLib
                ' A new library starts from a template whose addresses are written in hex with at
                ' least two digits, so 4096 becomes "$1000" and 10 becomes "$0A".
                txtProgram.Text = "CreateLibrary " & m_szLibName & vbCrLf & vbCrLf & "*=$" & _
                m_nStartAddress.ToString("X2") & vbCrLf & vbCrLf & _
                "varblock = $" & m_nVarBlockAddress.ToString("X2") & vbCrLf & vbCrLf
                ' A start beyond the text length is clamped to the end, which puts the caret after
                ' the template.
                txtProgram.SelectionStart = 99999
                txtProgram.SelectionLength = 0
                ' The template is unsaved content, so marking it edited makes closing offer a
                ' save.
                m_bEdited = True
        End Select
        FrmMain.ToolStripMain.Visible = False
        FrmMain.ToolStripProgram.Visible = True

        ' These helpers hold the text box, so they work on this window's text.
        oTestProgs = New CTestProgs(txtProgram)
        oTools = New CVIC20Tools(txtProgram)

        If (BuildUserToolsMenu(ToolStripMenuItemUserTools) = 0) Then
            ToolStripMenuItemUserTools.Enabled = False
        Else
            ToolStripMenuItemUserTools.Enabled = True
        End If

        ' Shows the output panel with an empty trace so messages from this window start clean.
        FrmMain.pnlOutput.Visible = True
        FrmMain.oTrace.Clear()
    End Sub


    Private Sub txtProgram_GotFocus(sender As Object, e As EventArgs) Handles txtProgram.GotFocus
        System.Diagnostics.Trace.WriteLine("Got Focus")
        ' Refreshes the caret details each time the editor regains focus.
        GetCaretInfo(txtProgram)
    End Sub
    Private Sub txtProgram_LostFocus(sender As Object, e As EventArgs) Handles txtProgram.LostFocus
        System.Diagnostics.Trace.WriteLine("Lost Focus")
        ' Logs the selection being left behind, which helps when tracing what SaveSelection and
        ' RestoreSelection see.
        System.Diagnostics.Trace.WriteLine("start " & txtProgram.SelectionStart.ToString & " length " & txtProgram.SelectionLength.ToString)
    End Sub
    ''' <summary>
    ''' This also fires when code sets the text, such as the library template in Load, so any change
    ''' counts as an edit.
    ''' </summary>
    Private Sub txtProgram_TextChanged(sender As Object, e As EventArgs) Handles txtProgram.TextChanged
        Select Case m_szProgType
            Case "BASIC"
                ChangeBASICMDIControlStatus()
            Case "PBASIC"
                ChangePBASICMDIControlStatus()
            Case "ASSY"
                ChangeAssemblerMDIControlStatus()
            Case "LIB"
                ChangeLibraryMDIControlStatus()
        End Select

        m_bEdited = True
    End Sub

    Private Sub frmProgram_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        'Called immediately before closing the MDI form
        'Offers to save the file before closing
        Dim nRes As Integer
        ' The prompt appears only if the text changed; Yes saves and lets the close go on, since
        ' e.Cancel is left unset.
        If (m_bEdited) Then
            nRes = MessageBox.Show("Save Current File?", My.Settings.cfgAppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case nRes
                ' MessageBox.Show returns a DialogResult, and its Yes, No and Cancel share numeric
                ' values with MsgBoxResult, so these cases match.
                Case MsgBoxResult.Yes
                    FrmMain.SaveProgramAs(m_szProgType, Me)
                Case MsgBoxResult.No
                    e.Cancel = False
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub ToolStripMenuItemUndo_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemUndo.Click
        If txtProgram.CanUndo Then
            txtProgram.Undo()
            ' A text box Undo toggles between the last two states, so clearing the undo buffer
            ' stops a second Undo from restoring the text just undone.
            txtProgram.ClearUndo()
        End If
    End Sub
    Public Sub ToolStripMenuItemCut_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemCut.Click
        If (txtProgram.SelectedText <> "") Then txtProgram.Cut()
    End Sub
    Private Sub ToolStripMenuItemCopy_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemCopy.Click
        If (txtProgram.SelectionLength <= 0) Then Exit Sub
        txtProgram.Copy()
    End Sub
    Private Sub ToolStripMenuItemPaste_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemPaste.Click
        If (Clipboard.GetDataObject().GetDataPresent(DataFormats.Text)) Then txtProgram.Paste()
    End Sub

    ''' <summary>
    ''' BASIC uses its own comment form; every other kind falls to the assembler form, and the saved
    ''' selection is put back afterwards.
    ''' </summary>
    Private Sub ToolStripMenuItemCommentSel_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemCommentSel.Click
        Call SaveSelection()
        Select Case m_szProgType
            Case "BASIC"
                CreateComments()
            Case Else
                CreateAssemblerComments()
        End Select
        Call RestoreSelection(False)
    End Sub

    Private Sub ToolStripMenuItemUnCommentSel_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemUnCommentSel.Click
        Call SaveSelection()
        Select Case m_szProgType
            Case "BASIC"
                RemoveComments()
            Case Else
                RemoveAssemblerComments()
        End Select
        Call RestoreSelection(False)
    End Sub
    Private Sub ToolStripMenuItemFind_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemFind.Click
        If dlgFind.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim szFind As String = dlgFind.m_szFind
        ' InStr is 1-based and returns 0 when nothing matches, so subtracting one gives a 0-based
        ' index or -1; a match at the first character gives 0.
        Dim nPos As Integer = InStr(1, txtProgram.Text, szFind, CompareMethod.Text) - 1
        Dim nLen As Integer = Len(szFind)

        If (nPos >= 0) Then
            With txtProgram
                .SelectionStart = nPos
                .SelectionLength = nLen
            End With
            ' Position and text are stored so Find Next can continue from this match.
            m_nLastFindPos = nPos
            m_szLastFind = szFind
            txtProgram.ScrollToCaret()
        Else
            FrmMain.oTrace.Trace("""" & szFind & """ not found")
        End If
    End Sub
    Private Sub ToolStripMenuItemFindNext_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemFindNext.Click
        If (m_szLastFind = "") Then Exit Sub
        ' Adding two turns the 0-based last position into a 1-based start one character further
        ' on, so a match at index 5 resumes at index 6; after the -1 reset the start is 1, the top
        ' of the text.
        Dim nPos As Integer = InStr(m_nLastFindPos + 2, txtProgram.Text, m_szLastFind, CompareMethod.Text) - 1
        Dim nLen As Integer = Len(m_szLastFind)
        If (nPos >= 0) Then
            With txtProgram
                .SelectionStart = nPos
                .SelectionLength = nLen
            End With
            m_nLastFindPos = nPos
            txtProgram.ScrollToCaret()
        Else
            ' -1 makes the next Find Next start again from the top.
            m_nLastFindPos = -1
            FrmMain.oTrace.Trace("No more """ & m_szLastFind & """ found")
        End If
    End Sub

    Public Sub ToolStripMenuItemgenPrg_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemgenPrg.Click

    End Sub
    Public Sub ToolStripMenuItemGenerateBASprg_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemGenerateBASprg.Click

    End Sub
    Public Sub ToolStripMenuItemGenp00_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemGenp00.Click
        Call SaveSelection()
        ' Assembles the current text to the p00 output type, with the user's selection saved and
        ' restored around it.
        Dim oAssembler As New cAssembler
        oAssembler.Assemble("p00FILE", "")
        Call RestoreSelection(False)
    End Sub

    Public Sub ToolStripMenuItemGenerateBASICLoader_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemGenerateBASICLoader.Click
        Call SaveSelection()
        Dim oAssembler As New cAssembler
        ' The BASIC loader is generated only when Assemble returns zero.
        If oAssembler.Assemble("prg", "") = 0 Then
            oAssembler.GenerateBASIC()
        End If
        Call RestoreSelection(False)
    End Sub

    Public Sub ToolStripMenuItemReformatCode_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemReformatCode.Click
        If (dlgTidyAssyCode.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim szT() As String
            ' This local CVIC20Tools hides the form's oTools field but is bound to the same text
            ' box.
            Dim oTools As New CVIC20Tools(txtProgram)

            szT = txtProgram.Lines
            ' make sure we make the column width as requested by the user
            oTools.TidyCodeAdjustColumnWidth(szT, dlgTidyAssyCode.ColumnWidth)

            ' Each tidy step writes its result back and the next rereads txtProgram.Lines, so they
            ' apply in order: column widths, then blank lines, then case.
            txtProgram.Lines = szT
            txtProgram.Update()

            ' remove any blank lines
            szT = txtProgram.Lines
            If (dlgTidyAssyCode.RemoveBlankLines = True) Then
                txtProgram.Text = oTools.TidyAssyCodeRemoveBlankLines(szT)
            End If

            ' deal with case requests
            If (dlgTidyAssyCode.CaseOpts <> 0) Then
                szT = txtProgram.Lines
                oTools.TidyCodeWithOpts(szT, dlgTidyAssyCode.CaseOpts)
                txtProgram.Lines = szT
            End If

            txtProgram.Update()
        End If
        ' The caret returns to the top whether or not the dialog was confirmed.
        txtProgram.SelectionStart = 0
        txtProgram.SelectionLength = 0
        txtProgram.Refresh()
    End Sub
End Class
