Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend m_oCharSet As CCharSet = New CCharSet
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 65536 bytes, indices 0 to 65535, one per 16-bit
    ''' address.
    ''' </summary>
    Dim m_byByteBuffer(65535) As Byte
    Friend resizeborderThickness As Integer = 5
    ''' <summary>
    ''' NewProgram adds one to this count for each program window it opens. UpdateMainToolsMenu
    ''' treats 0 as having no program windows, and then returns the toolbars and the Save items to
    ''' their idle state.
    ''' </summary>
    Friend m_nChildWins As Integer = 0
    ''' <summary>
    ''' This becomes True the first time the memory window is shown. RefreshMemoryDisplay redraws
    ''' only while it is True, so Memory menu commands run before the display is opened never touch
    ''' m_frmMemoryChild.
    ''' </summary>
    Friend m_bDisplayingMemory As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first. The menu items, pnlOutput and txtTrace that the later
    ''' steps change only exist after it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()

        ' The relative path resolves against the current working directory. Deleting it at startup
        ' leaves the log with only this session's output.
        If System.IO.File.Exists("log.txt") Then
            Kill("log.txt")
        End If

        ' The memory object is created before Load runs. This way the Memory menu handlers and
        ' GetTextToPrint always find an instance.
        m_oMemory = New CMemory
        ' This is forced False just before the test, so only the Window menu is ever shown and the
        ' TAB window menu stays hidden.
        m_bTabbedMDI = False

        If m_bTabbedMDI = True Then
            TABWindowToolStripMenuItem.Visible = True
            WindowToolStripMenuItem.Visible = False
        Else
            TABWindowToolStripMenuItem.Visible = False
            WindowToolStripMenuItem.Visible = True
        End If
        ' The PBASIC items are only hidden here. When the setting is on they keep the visibility
        ' set in the designer.
        If Not My.Settings.cfgPBasicActive Then
            PBASICProgramToolStripMenuItem2.Visible = False
            PBASICProgramToolStripMenuItem1.Visible = False
            PBASICFileToolStripMenuItem1.Visible = False
            PBASICFileToolStripMenuItem2.Visible = False
            PBASICProgramToolStripMenuItem.Visible = False
            PBASICFileToolStripMenuItem.Visible = False

        End If
        ' GetTextToPrint fills this before each print or preview, and PrintDocument1_PrintPage
        ' uses it up page by page. The empty start means nothing is printed before a window has
        ' been chosen.
        stringToPrint = ""
        ' RestoreOutputToolStripMenuItem_Click repeats these two steps. If the 20-pixel gap
        ' changes, both places must change together.
        pnlOutput.Height = My.Settings.cfgOutputHeight
        ' This keeps the trace box 20 pixels shorter than its panel. For example, a saved height
        ' of 150 gives a box of 140.
        txtTrace.Height = pnlOutput.Height - 20

    End Sub
    ''' <summary>
    ''' Setting e.Cancel only stops the close. It does not leave the handler early.
    ''' </summary>
    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When m_bExiting is set, both the quit prompt and the saving of window bounds are
        ' skipped.
        If Not m_bExiting Then
            If My.Settings.cfgConfirmExit = True Then
                If MessageBox.Show("Are you sure you want to quit?", My.Settings.cfgAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                End If
            End If
            ' The bounds are saved whether or not the close was cancelled above.
            Dim saveBounds As Rectangle = If(WindowState = FormWindowState.Minimized, RestoreBounds, Bounds)
            ' RestoreBounds is used while the form is minimized, so the normal-sized rectangle is
            ' saved rather than the minimized one. FrmMain_Load reads these four values back.
            My.Settings.cfgMainFormX = saveBounds.X
            My.Settings.cfgMainFormY = saveBounds.Y
            My.Settings.cfgMainFormWidth = saveBounds.Width
            My.Settings.cfgMainFormHeight = saveBounds.Height
            ' Without Save the changed values would only live in memory and would be lost when the
            ' program ends.
            My.Settings.Save()
        End If

    End Sub
    ''' <summary>
    ''' The order matters here. The trace object and flags are set up first, then the toolbars, then
    ''' the saved settings and window bounds. A file named on the command line is opened last, into
    ''' a form that is already set up.
    ''' </summary>
    Private Sub FrmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim args() As String
        Dim argFilename As String

        ' ToolStripMenuItemClear_Click clears this trace object, so it must exist before the user
        ' can reach that menu item.
        oTrace = New CVIC20Trace
        m_bStatusWinOpen = True
        ' Starting False means FormClosing asks for confirmation (when cfgConfirmExit is on) and
        ' saves the bounds by default.
        m_bExiting = False

        ' Setup main toolbars
        ToolStripMain.Visible = True
        ' The program toolbar stays hidden until a program window is in use. UpdateMainToolsMenu
        ' hides it again whenever m_nChildWins is 0.
        ToolStripProgram.Visible = False
        ' Besides resetting the toolbars, this builds the Tools > User submenu from the settings
        ' and disables it when the submenu ends up empty.
        UpdateMainToolsMenu()

        ' Setup for no child windows
        UpdateMDIWindowMenu(False)

        ' Load settings
        My.Settings.Reload()
        ' These are applied after the designer layout so the saved size and position replace the
        ' defaults.
        Location = New Point(My.Settings.cfgMainFormX, My.Settings.cfgMainFormY)
        ' Width and height are set one after the other from the saved values. For example, a saved
        ' 1024 by 768 restores those sizes exactly.
        Width = My.Settings.cfgMainFormWidth
        Height = My.Settings.cfgMainFormHeight

        ' Load from command line
        argFilename = ""
        ' GetCommandLineArgs includes the program's own path as its first element, unlike the
        ' arguments passed to a Main routine.
        args = System.Environment.GetCommandLineArgs()
        ' Index 0 is the program's own path, so an upper bound above 0 means at least one
        ' argument. Only the first one is opened.
        If args.GetUpperBound(0) > 0 Then
            ' The file takes the same path as a dropped file: its extension chooses the program
            ' type, or the user is asked.
            OpenFileAfterDragDrop(args(1))
        End If
        ' Activate brings the main window to the front after any window opened from the command
        ' line.
        Activate()
 
    End Sub


    ''' <summary>
    ''' ShowHelp opens the table of contents at once. Each click also creates a HelpProvider that
    ''' points F1 help for this form at the same file and page.
    ''' </summary>
    Private Sub ContentsToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' A bare file name is looked up relative to the current working directory, not the program
        ' folder.
        Help.ShowHelp(Me, "VIC20PrgGen.chm", HelpNavigator.TableOfContents)
        Dim helpProvider1 As HelpProvider = New HelpProvider()
        ' GetFullPath also resolves against the current working directory.
        helpProvider1.HelpNamespace = System.IO.Path.GetFullPath("VIC20PrgGen.chm")
        helpProvider1.SetHelpNavigator(Me, HelpNavigator.TableOfContents)
    End Sub
    ''' <summary>
    ''' This uses the same pattern as Contents, but HelpNavigator.Find opens the help file's search
    ''' page instead.
    ''' </summary>
    Private Sub SearchToolStripMenuItem_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Help.ShowHelp(Me, "VIC20PrgGen.chm", HelpNavigator.Find)
        Dim helpProvider1 As HelpProvider = New HelpProvider()
        helpProvider1.HelpNamespace = System.IO.Path.GetFullPath("VIC20PrgGen.chm")
        helpProvider1.SetHelpNavigator(Me, HelpNavigator.Find)
    End Sub
    Private Sub MemoryMapToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoryMapToolStripMenuItem.Click
        ' KeywordIndex with a keyword opens the help index at the "Memory Map" entry.
        Help.ShowHelp(Me, "VIC20PrgGen.chm", HelpNavigator.KeywordIndex, "Memory Map")
    End Sub
    Private Sub HomepageToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageToolStripMenuItem.Click

        ' Process.Start passes the bare address to the shell, which opens it with the default
        ' handler for that kind of address.
        Try
            ' Any Win32Exception, such as no handler for the address, is swallowed, so a failed
            ' launch gives no message.
            Process.Start("www.retro-homepage.example")
        Catch win32ex As System.ComponentModel.Win32Exception
        End Try
    End Sub
    Private Sub AboutToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Show is modeless, so the main window stays usable while the box is open.
        dlgHelpAboutBox.Show()
    End Sub


    ''' <summary>
    ''' 1 BASIC, 2 assembler, 3 library, 4 PBASIC; set by the program window in use.
    ''' </summary>
    Public Property ProgramMode() As Integer
        Get
            ' The property only wraps m_nCurrentMode. Any integer is accepted without a check, so
            ' callers must keep to the four values listed above.
            Return m_nCurrentMode
        End Get
        Set(ByVal value As Integer)
            m_nCurrentMode = value
        End Set
    End Property

    ''' <summary>
    ''' The program window in use; Nothing while the memory display or the disassembler is, and
    ''' then the program toolbar and Save do nothing.
    ''' </summary>
    Private Function ActiveProgram() As frmProgram
        ' TryCast gives Nothing for a memory display, a disassembler or no child at all. For this
        ' reason the toolbar handlers use ?. or test for Nothing before calling into the window.
        Return TryCast(ActiveMdiChild, frmProgram)
    End Function

    ''' <summary>
    ''' This is called at load and after the options dialog closes with OK. BuildUserToolsMenu
    ''' returns how many user tools it added, and 0 disables the User item.
    ''' </summary>
    Public Sub UpdateMainToolsMenu()
        ' Tools > User is built from cfgTools/cfgExes/cfgParams as in the program windows
        UserToolStripMenuItem.Enabled = (frmProgram.BuildUserToolsMenu(UserToolStripMenuItem) <> 0)
        ' Back to the state with no program windows
        If m_nChildWins = 0 Then
            ToolStripMain.Visible = True
            ToolStripProgram.Visible = False
            ' Save and Save As are disabled because there is no program window to save.
            ' ToolStripButton1_Click and SaveAsToolStripMenuItem_Click also guard against that
            ' case.
            SaveToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
            UpdateMDIWindowMenu(False)
        End If
    End Sub

    ''' <summary>
    ''' The four layout commands are always enabled or disabled together. NewProgram passes True,
    ''' and the idle state passes False.
    ''' </summary>
    Public Sub UpdateMDIWindowMenu(ByVal bEnable As Boolean)
        TileHorizontallyToolStripMenuItem.Enabled = bEnable
        TileVerticallyToolStripMenuItem.Enabled = bEnable
        CascadeToolStripMenuItem.Enabled = bEnable
        ArrangeIconsToolStripMenuItem.Enabled = bEnable
    End Sub

    ''' <summary>
    ''' cfgExpansion is expected to be 0 to 4. For example, 2 gives "Current Configuration : VIC20
    ''' with 8K expansion". Any other value leaves szStatus empty, so only the prefix is shown.
    ''' </summary>
    Public Sub UpdateConfigLabel()
        Dim szStatus As String = ""
        Select Case My.Settings.cfgExpansion
            Case 0
                szStatus = "Unexpanded VIC20"
            Case 1
                szStatus = "VIC20 with 3K expansion"
            Case 2
                szStatus = "VIC20 with 8K expansion"
            Case 3
                szStatus = "VIC20 with 16K expansion"
            Case 4
                szStatus = "VIC20 with 24K expansion"
        End Select
        ToolStripStatusLabelConfig.Text = "Current Configuration : " & szStatus
    End Sub

    ''' <summary>
    ''' The handler also runs on Paint, so the Caps Lock indicator and the configuration label are
    ''' refreshed on every repaint, not only when the form is activated.
    ''' </summary>
    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Paint
        ToolStripStatusLabelCaps.Enabled = Control.IsKeyLocked(Keys.CapsLock)
        UpdateConfigLabel()
    End Sub

    ''' <summary>
    ''' MdiChildActivate is also raised when the last child closes. ActiveMdiChild is then Nothing,
    ''' and both print items are disabled.
    ''' </summary>
    Private Sub FrmMain_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        ' Any window (program, memory display, disassembler) can be printed
        PrintToolStripMenuItem.Enabled = ActiveMdiChild IsNot Nothing
        PrintPreviewToolStripMenuItem.Enabled = ActiveMdiChild IsNot Nothing
    End Sub

#Region "Program windows"
    ''' <summary>
    ''' Opens a new program window of the given type (gszPrgBASIC, gszPrgAssy, gszPrgLibrary,
    ''' gszPrgPBASIC). A library takes its name and addresses from dlgNewLibrary.
    ''' </summary>
    Private Function NewProgram(ByVal szType As String) As frmProgram
        ' The type and library fields are set before Show, so they are in place when the window
        ' first loads.
        Dim oChild As New frmProgram
        oChild.m_szProgType = szType
        If szType = gszPrgLibrary Then
            ' dlgNewLibrary is the default form instance. It still holds the values from the OK in
            ' LibraryToolStripMenuItem_Click, which is the only caller that passes gszPrgLibrary.
            oChild.m_szLibName = dlgNewLibrary.m_szName
            oChild.m_nStartAddress = dlgNewLibrary.m_nStartAddress
            oChild.m_nVarBlockAddress = dlgNewLibrary.m_nVarBlockAddress
        End If
        ' MdiParent must be set before Show so that the window opens inside the main form and not
        ' as a separate top-level window.
        oChild.MdiParent = Me
        m_nChildWins += 1
        oChild.Show()
        UpdateMDIWindowMenu(True)
        Return oChild
    End Function

    ''' <summary>
    ''' The file's whole text is read into a new window of the given type, and the window caption
    ''' becomes the full path.
    ''' </summary>
    Private Sub OpenProgram(ByVal szFile As String, ByVal szType As String)
        Dim oChild As frmProgram = NewProgram(szType)
        oChild.txtProgram.Text = File.ReadAllText(szFile)
        oChild.m_szFileName = szFile
        oChild.Text = szFile
        ' m_bEdited is cleared last, after the text is loaded, so a freshly read file counts as
        ' unedited.
        oChild.m_bEdited = False
    End Sub

    ''' <summary>
    ''' m_aszFileTypes holds one row per type, with the type name in column 0 and its extension,
    ''' without the dot, in column 1. A type with extension "xyz" gives "&lt;type&gt; files
    ''' (*.xyz)|*.xyz|All Files (*.*)|*.*". A type not in the table gives only the All Files filter.
    ''' </summary>
    Private Function FileFilter(ByVal szType As String) As String
        For nType As Integer = 0 To m_aszFileTypes.GetUpperBound(0)
            If m_aszFileTypes(nType, 0) = szType Then Return szType & " files (*." & m_aszFileTypes(nType, 1) & ")|*." & m_aszFileTypes(nType, 1) & "|All Files (*.*)|*.*"
        Next
        Return "All Files (*.*)|*.*"
    End Function

    ''' <summary>
    ''' Opens a source file (command line, drag and drop, Open menus) in a new program window; the
    ''' extension gives the type, otherwise the user is asked.
    ''' </summary>
    Public Sub OpenFileAfterDragDrop(ByVal szFile As String)
        ' Path.GetExtension keeps the leading dot, so one is added before the comparison. The
        ' comparison ignores case, and the first matching row wins.
        For nType As Integer = 0 To m_aszFileTypes.GetUpperBound(0)
            If String.Compare(Path.GetExtension(szFile), "." & m_aszFileTypes(nType, 1), True) = 0 Then
                OpenProgram(szFile, m_aszFileTypes(nType, 0))
                Exit Sub
            End If
        Next
        ' The dialog is asked only when no extension matches. Cancelling it opens nothing.
        If dlgConfirmFileType.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OpenProgram(szFile, dlgConfirmFileType.m_szFileType)
        End If
    End Sub

    Private Sub OpenProgramFile(ByVal szType As String)
        Dim oDlg As New OpenFileDialog
        oDlg.InitialDirectory = GetLastDirectory()
        oDlg.Filter = FileFilter(szType)
        If oDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The folder is remembered before the file is read, so the next dialog starts in it
            ' even if reading the file fails.
            SaveLastDirectory(oDlg.FileName)
            OpenProgram(oDlg.FileName, szType)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a file name and writes the program text to it. Without oChild it saves the
    ''' window in use.
    ''' </summary>
    Public Sub SaveProgramAs(ByVal szType As String, Optional ByVal oChild As frmProgram = Nothing)
        Dim oDlg As New SaveFileDialog
        If oChild Is Nothing Then oChild = ActiveProgram()
        oDlg.InitialDirectory = GetLastDirectory()
        oDlg.Filter = FileFilter(szType)
        ' On Cancel nothing changes. The window keeps its old file name, caption and edited flag.
        If oDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            File.WriteAllText(oDlg.FileName, oChild.txtProgram.Text)
            oChild.m_szFileName = oDlg.FileName
            oChild.Text = oDlg.FileName
            oChild.m_bEdited = False
            SaveLastDirectory(oDlg.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Writes "n DATA a,b,..." lines for nCount bytes of aby from nFrom, nPerLine values a line.
    ''' </summary>
    Private Function MakeDATALines(ByVal aby() As Byte, ByVal nFrom As Integer, ByVal nCount As Integer, ByVal nLine As Integer, ByVal nInc As Integer, ByVal nPerLine As Integer) As String
        ' For example, nFrom 0, nCount 10, nPerLine 4, nLine 100 and nInc 10 give "100 DATA" with
        ' bytes 0 to 3, "110 DATA" with bytes 4 to 7 and "120 DATA" with bytes 8 and 9. In the
        ' last line Math.Min(4, 10 - 8) = 2. A count of 0 gives an empty string.
        Dim sbLines As New System.Text.StringBuilder
        For nPos As Integer = nFrom To nFrom + nCount - 1 Step nPerLine
            sbLines.Append(nLine & " DATA " & String.Join(",", New ArraySegment(Of Byte)(aby, nPos, Math.Min(nPerLine, nFrom + nCount - nPos))) & vbCrLf)
            nLine += nInc
        Next
        Return sbLines.ToString
    End Function

    ''' <summary>
    ''' Asks for the DATA line settings (dlgImportBin) and puts the file's bytes as DATA lines
    ''' into a new BASIC window.
    ''' </summary>
    Friend Sub ImportBinary(ByVal szFile As String)
        ' The file size is handed to the dialog before it is shown, as a value cast to Integer.
        dlgImportBin.m_nFileSize = CInt(GetFileSize(szFile))
        If dlgImportBin.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Using oFS As New FileStream(szFile, FileMode.Open, FileAccess.Read)
                ' At most the 65536 bytes of m_byByteBuffer are read. m_nByteBufferLen keeps the
                ' count that Read returned, and only that many bytes are used below.
                m_nByteBufferLen = oFS.Read(m_byByteBuffer, 0, m_byByteBuffer.Length)
            End Using
            With dlgImportBin
                ' The skipped bytes are left out of both the start and the count. For example, a
                ' 100-byte file with 2 bytes skipped gives 98 values, starting at buffer index 2.
                NewProgram(gszPrgBASIC).txtProgram.Text = MakeDATALines(m_byByteBuffer, .m_nSkipBytes, m_nByteBufferLen - .m_nSkipBytes, .m_nStartLine, .m_nIncrement, .m_nDATAValsPerLine)
            End With
        End If
    End Sub
#End Region

#Region "File menu and toolbars"
    ''' <summary>
    ''' Each of these handlers serves a menu item, a toolbar button and a second menu item, so all
    ''' three controls behave the same.
    ''' </summary>
    Private Sub BASICFileToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BASICFileToolStripMenuItem2.Click, ToolStripMenuItem1.Click, BASICProgramToolStripMenuItem.Click
        NewProgram(gszPrgBASIC)
    End Sub

    Private Sub AssemblerFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AssemblerFileToolStripMenuItem.Click, ToolStripMenuItem2.Click, AssemblerProgramToolStripMenuItem.Click
        NewProgram(gszPrgAssy)
    End Sub

    Private Sub PBASICProgramToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PBASICProgramToolStripMenuItem.Click, PBASICProgramToolStripMenuItem1.Click, PBASICProgramToolStripMenuItem2.Click
        NewProgram(gszPrgPBASIC)
    End Sub

    Private Sub LibraryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LibraryToolStripMenuItem.Click
        ' The window is opened only on OK, because NewProgram reads the library name and addresses
        ' from this dialog.
        If dlgNewLibrary.ShowDialog() = Windows.Forms.DialogResult.OK Then NewProgram(gszPrgLibrary)
    End Sub

    Private Sub OpenBasicToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenBasicToolStripMenuItem.Click, ToolStripMenuItem4.Click, BASICFileToolStripMenuItem.Click
        OpenProgramFile(gszPrgBASIC)
    End Sub

    Private Sub OpenAssyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenAssyToolStripMenuItem.Click, ToolStripMenuItem5.Click, AssemblyFileToolStripMenuItem.Click
        OpenProgramFile(gszPrgAssy)
    End Sub

    Private Sub PBASICFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PBASICFileToolStripMenuItem.Click, PBASICFileToolStripMenuItem1.Click, PBASICFileToolStripMenuItem2.Click
        OpenProgramFile(gszPrgPBASIC)
    End Sub

    Private Sub LibraryFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LibraryFileToolStripMenuItem.Click
        Dim oDlg As New dlgBrowseLib
        oDlg.IsFileOpen = True
        ' Both the OK result and a non-Nothing FileName are required before a library window is
        ' opened.
        If oDlg.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso oDlg.FileName IsNot Nothing Then OpenProgram(oDlg.FileName, gszPrgLibrary)
    End Sub

    Private Sub ToolStripButtonImportBasic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonImportBasic.Click, ToolStripButton3.Click, BASICFileToolStripMenuItem1.Click
        ' ImportPrg returns the marker "##NOFILE##" when there is no program text. Only real text
        ' opens a new BASIC window.
        Dim szPrg As String = New CVIC20Prg("").ImportPrg("")
        If szPrg <> "##NOFILE##" Then NewProgram(gszPrgBASIC).txtProgram.Text = szPrg
    End Sub

    Private Sub ToolStripButtonImportBin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonImportBin.Click, ToolStripButton2.Click, BinaryFileToolStripMenuItem.Click
        Dim oDlg As New OpenFileDialog
        oDlg.InitialDirectory = GetLastDirectory()
        oDlg.Filter = "Binary files (*.bin)|*.bin|All Files (*.*)|*.*"
        ' The binary import only starts when a file was chosen. ImportBinary then shows its own
        ' settings dialog.
        If oDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then ImportBinary(oDlg.FileName)
    End Sub

    ''' <summary>
    ''' With no program window in use this does nothing. A window that has never been saved goes
    ''' through SaveProgramAs, which asks for a name.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, SaveToolStripMenuItem.Click
        Dim oChild As frmProgram = ActiveProgram()
        If oChild Is Nothing Then Exit Sub
        If oChild.m_szFileName = "" Then
            SaveProgramAs(oChild.m_szProgType)
        Else
            ' A window that already has a file name overwrites that file without asking.
            File.WriteAllText(oChild.m_szFileName, oChild.txtProgram.Text)
            oChild.m_bEdited = False
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        ' ActiveProgram is called twice. The test makes sure the second call finds a program
        ' window.
        If ActiveProgram() IsNot Nothing Then SaveProgramAs(ActiveProgram().m_szProgType)
    End Sub

    ''' <summary>
    ''' Sets the text and font to print from the window in use. The memory display and the
    ''' disassembler ask for the address range first; False when that is cancelled.
    ''' </summary>
    Private Function GetTextToPrint() As Boolean
        If TypeOf ActiveMdiChild Is frmProgram Then
            stringToPrint = ActiveProgram().txtProgram.Text
            m_prtFont = ActiveProgram().txtProgram.Font
        ElseIf TypeOf ActiveMdiChild Is frmDisassembler Then
            ' If keeps the range from the last print, and only uses the defaults the first time.
            ' The dialog values are hex strings, and "1000" is parsed as 4096.
            dlgPrintDisass.m_szStartAddress = If(dlgPrintDisass.m_szStartAddress, "1000")
            dlgPrintDisass.m_szEndAddress = If(dlgPrintDisass.m_szEndAddress, "10FF")
            If dlgPrintDisass.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return False
            With CType(ActiveMdiChild, frmDisassembler)
                ' The disassembly is rebuilt for the chosen range first, so the text that is
                ' printed matches what the user asked for.
                .ShowDisassembly(Convert.ToInt32(dlgPrintDisass.m_szStartAddress, 16), Convert.ToInt32(dlgPrintDisass.m_szEndAddress, 16))
                stringToPrint = .txtDisassembly.Text
                m_prtFont = .txtDisassembly.Font
            End With
        Else
            dlgPrintMemory.m_szStartAddress = If(dlgPrintMemory.m_szStartAddress, "1000")
            dlgPrintMemory.m_szEndAddress = If(dlgPrintMemory.m_szEndAddress, "1100")
            If dlgPrintMemory.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return False
            Dim sbText As New System.Text.StringBuilder
            ' One line of 8 bytes per address, as the range dialog asks for 8 byte boundaries
            For nAddr As Integer = Convert.ToInt32(dlgPrintMemory.m_szStartAddress, 16) To Convert.ToInt32(dlgPrintMemory.m_szEndAddress, 16) Step 8
                ' BitConverter.ToString joins the bytes with "-", and Replace turns that into
                ' spaces. The result is, for example, "1000 : 00 01 02 03 04 05 06 07".
                sbText.Append(nAddr.ToString("X4") & " : " & BitConverter.ToString(m_oMemory.m_byRAM, nAddr, 8).Replace("-", " ") & vbCrLf)
            Next
            stringToPrint = sbText.ToString
            m_prtFont = My.Settings.cfgMemFontName
        End If
        Return True
    End Function

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Dim oDlg As New PrintDialog
        oDlg.Document = PrintDocument1
        ' AndAlso skips the print dialog when the range was cancelled. The text is prepared before
        ' the printer is chosen.
        If GetTextToPrint() AndAlso oDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then PrintDocument1.Print()
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        If GetTextToPrint() Then
            ' The preview renders through the same PrintPage handler, so it uses up stringToPrint
            ' just as printing does.
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    Private Sub PrintSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintSetupToolStripMenuItem.Click
        Dim oDlg As New PageSetupDialog
        oDlg.Document = PrintDocument1
        oDlg.ShowDialog()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim nChars As Integer
        Dim nLines As Integer
        ' Print what fits on the page and keep the rest for the next one
        e.Graphics.MeasureString(stringToPrint, m_prtFont, e.MarginBounds.Size, StringFormat.GenericTypographic, nChars, nLines)
        e.Graphics.DrawString(stringToPrint, m_prtFont, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        ' The printed part is cut off here, and HasMorePages asks for another page until the
        ' string is empty.
        stringToPrint = stringToPrint.Substring(nChars)
        e.HasMorePages = (stringToPrint.Length > 0)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises FormClosing, so the quit prompt and the bounds saving still apply.
        Close()
    End Sub

    Private Sub FrmMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Only file drops get the Copy effect. For any other data the effect stays None, and the
        ' drop is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub FrmMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Only the first dropped file is opened. Any others in the drop are ignored.
        OpenFileAfterDragDrop(CType(e.Data.GetData(DataFormats.FileDrop), String())(0))
    End Sub
#End Region

#Region "Program toolbar"
    Private Sub ToolStripButtonUndoBasic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonUndoBasic.Click, ToolStripButtonUndoAssy.Click
        ' The ?. operator makes the button do nothing when no program window is in use.
        ActiveProgram()?.ToolStripMenuItem8_Click(sender, e)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If ActiveProgram() Is Nothing Then Exit Sub
        ' Assembler windows use a different handler from the other program types.
        If ActiveProgram().m_szProgType = gszPrgAssy Then
            ActiveProgram().ToFileToolStripMenuItem1_Click(sender, e)
        Else
            ActiveProgram().ToFileToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ActiveProgram()?.ToolStripMenuItemGenp00_Click(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If ActiveProgram() Is Nothing Then Exit Sub
        If ActiveProgram().m_szProgType = gszPrgAssy Then
            ActiveProgram().ToolStripMenuItem1_Click(sender, e)
        Else
            ActiveProgram().ToolStripMenuItemGenerateAndLaunch_Click(sender, e)
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ActiveProgram()?.ToolStripMenuItemGenerateBASICLoader_Click(sender, e)
    End Sub

    Private Sub ToolStripButtonGenAndLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonGenAndLoad.Click
        ActiveProgram()?.GenerateSYSToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reformat Code; also called from a library window's Tools menu.
    ''' </summary>
    Public Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If ActiveProgram() Is Nothing Then Exit Sub
        ' BASIC and PBASIC each have their own reformatter. Assembler and library windows share
        ' the Case Else one.
        Select Case ActiveProgram().m_szProgType
            Case gszPrgBASIC
                ActiveProgram().ToolStripMenuItemReformatBASCode_Click(sender, e)
            Case gszPrgPBASIC
                ActiveProgram().ToolStripMenuItem10_Click(sender, e)
            Case Else
                ActiveProgram().ToolStripMenuItemReformatCode_Click(sender, e)
        End Select
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ActiveProgram()?.ToolStripMenuItemRenumber_Click(sender, e)
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ActiveProgram()?.ToolStripMenuItemCharEd_Click(sender, e)
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ActiveProgram()?.ToolStripMenuItemScreenCodeBuilder_Click(sender, e)
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        ActiveProgram()?.GenerateToolStripMenuItem_Click(sender, e)
    End Sub
#End Region

#Region "Tools menu"
    Private Sub CharToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CharToolStripMenuItem.Click, ToolStripButton17.Click
        Dim oDlgCharEdit As New dlgCharEdit(Nothing)
        oDlgCharEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Create D64 Image; also called from the program windows' Tools menu.
    ''' </summary>
    Public Sub D64ImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles D64ImageToolStripMenuItem.Click
        dlgNewD64Image.ShowDialog()
    End Sub

    Private Sub LibraryBrowserToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LibraryBrowserToolStripMenuItem.Click
        Dim oDlg As New dlgBrowseLib
        oDlg.IsFileOpen = False
        ' Show is modeless, and IsFileOpen False opens the library browser for browsing rather
        ' than for choosing a file.
        oDlg.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click, ToolStripButtonOptions.Click, ToolStripButton16.Click
        ' After OK, the label, the Tools menu and the active program window are refreshed so they
        ' reflect the new settings.
        If dlgConfig.ShowDialog() = Windows.Forms.DialogResult.OK Then
            UpdateConfigLabel()
            UpdateMainToolsMenu()
            ActiveProgram()?.FormActivate()
        End If
    End Sub
#End Region

#Region "Memory menu"
    Private Sub RefreshMemoryDisplay()
        ' The memory window is redrawn only while it is open and m_oMemory reports a change.
        If m_bDisplayingMemory AndAlso m_oMemory.Updated Then m_frmMemoryChild.DisplayMemory()
    End Sub

    Private Sub LoadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem.Click
        ' A load address of 0 takes the address from the file
        If dlgGetLoadAddress.ShowDialog() = Windows.Forms.DialogResult.OK Then m_oMemory.Load(dlgGetLoadAddress.m_nLoadAddress)
        ' This runs even when the load dialog was cancelled. The Updated check then decides
        ' whether a redraw happens.
        RefreshMemoryDisplay()
    End Sub

    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        With dlgSaveMemBlock
            ' Saving does not change memory, so no refresh follows.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then m_oMemory.Save(.m_nStartAddress, .m_nEndAddress, .m_bIncludeAddress)
        End With
    End Sub

    Private Sub SetToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetToolStripMenuItem.Click
        With dlgSetMemory
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then m_oMemory.SetOrClear(.m_nStartAddr, .m_nEndAddr, .m_nValue)
        End With
        RefreshMemoryDisplay()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        With dlgCopyMemory
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then m_oMemory.Copy(.m_nStartAddr, .m_nEndAddr, .m_nDestAddr)
        End With
        RefreshMemoryDisplay()
    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        m_oMemory.Clear()
        RefreshMemoryDisplay()
    End Sub

    Private Sub DisplayToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayToolStripMenuItem.Click, ToolStripDispRam.Click, ToolStripDisplayRam.Click
        ' One memory window is created on first use and then shown again on later clicks.
        If m_frmMemoryChild Is Nothing Then
            m_frmMemoryChild = New frmMemory
            m_frmMemoryChild.MdiParent = Me
        End If
        m_frmMemoryChild.Show()
        m_bDisplayingMemory = True
        ' DisplayMemory runs on every click, so the window always shows the current contents.
        m_frmMemoryChild.DisplayMemory()
    End Sub

    Private Sub CreateDATAToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateDATAToolStripMenuItem.Click
        With dlgCreateDATAFromMemory
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The end address is inclusive. For example, 4096 to 4111 gives 4111 - 4096 + 1 =
                ' 16 bytes.
                NewProgram(gszPrgBASIC).txtProgram.Text = MakeDATALines(m_oMemory.m_byRAM, .m_nStartAddress, .m_nEndAddress - .m_nStartAddress + 1, .m_nStartLine, .m_nIncrement, .m_nDATAValsPerLine)
            End If
        End With
    End Sub

    Private Sub DisassembleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisassembleToolStripMenuItem.Click
        ' A new disassembler window opens on each click, so several can be open at the same time.
        Dim oDisassembler As New frmDisassembler
        oDisassembler.MdiParent = Me
        oDisassembler.Show()
    End Sub
#End Region

#Region "Extras and Window menus"
    Private Sub PuzzleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PuzzleToolStripMenuItem.Click
        frmPzle.Show()
    End Sub

    Private Sub TileHorizontallyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileHorizontallyToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub TileVerticallyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileVerticallyToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub RestoreOutputToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreOutputToolStripMenuItem.Click
        pnlOutput.Visible = True
        pnlOutput.Height = My.Settings.cfgOutputHeight
        ' These steps repeat the constructor's sizing: the saved height, and the trace box 20
        ' pixels shorter than its panel.
        txtTrace.Height = pnlOutput.Height - 20
        m_bStatusWinOpen = True
    End Sub

    Private Sub ToolStripMenuItemClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemClear.Click
        oTrace.Clear()
    End Sub
#End Region

End Class
