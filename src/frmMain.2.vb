Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend m_oCharSet As CCharSet = New CCharSet
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 65536 bytes, indices 0 to 65535, one per 16-bit
    ''' address.
    ''' </summary>
    Dim m_byByteBuffer(65535) As Byte
    Friend resizeborderThickness As Integer = 5
    Friend m_nChildWins As Integer = 0
    Friend m_bDisplayingMemory As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()

        ' The relative path resolves against the current working directory. Deleting it at startup
        ' leaves the log with only this session's output.
        If System.IO.File.Exists("log.txt") Then
            Kill("log.txt")
        End If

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
        stringToPrint = ""
        pnlOutput.Height = My.Settings.cfgOutputHeight
        ' This keeps the trace box 20 pixels shorter than its panel. For example, a saved height
        ' of 150 gives a box of 140.
        txtTrace.Height = pnlOutput.Height - 20

    End Sub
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
            My.Settings.cfgMainFormX = Location.X
            My.Settings.cfgMainFormY = Location.Y
            My.Settings.cfgMainFormWidth = Width
            My.Settings.cfgMainFormHeight = Height
            My.Settings.Save()
        End If

    End Sub
    Private Sub FrmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim args() As String
        Dim argFilename As String

        oTrace = New CVIC20Trace
        m_bStatusWinOpen = True
        m_bExiting = False

        ' Setup main toolbars
        ToolStripMain.Visible = True
        ToolStripProgram.Visible = False
        UpdateMainToolsMenu()

        ' Setup for no child windows
        UpdateMDIWindowMenu(False)

        ' Load settings
        My.Settings.Reload()
        ' These are applied after the designer layout so the saved size and position replace the
        ' defaults.
        Location = New Point(My.Settings.cfgMainFormX, My.Settings.cfgMainFormY)
        Width = My.Settings.cfgMainFormWidth
        Height = My.Settings.cfgMainFormHeight

        ' Load from command line
        argFilename = ""
        args = System.Environment.GetCommandLineArgs()
        ' Index 0 is the program's own path, so an upper bound above 0 means at least one
        ' argument. Only the first one is opened.
        If args.GetUpperBound(0) > 0 Then
            OpenFileAfterDragDrop(args(1))
        End If
        Activate()
 
    End Sub


    Private Sub ContentsToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        Dim navigatorOption As HelpNavigator = HelpNavigator.TableOfContents
        navigatorOption = HelpNavigator.TableOfContents
        ' A bare file name is looked up relative to the current working directory, not the program
        ' folder.
        Help.ShowHelp(Me, "VIC20PrgGen.chm", navigatorOption)
        Dim helpProvider1 As HelpProvider = New HelpProvider()
        ' GetFullPath also resolves against the current working directory.
        helpProvider1.HelpNamespace = System.IO.Path.GetFullPath(("VIC20PrgGen.chm"))
        helpProvider1.SetHelpNavigator(Me, HelpNavigator.TableOfContents)
    End Sub
    Private Sub SearchToolStripMenuItem_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Dim navigatorOption As HelpNavigator = HelpNavigator.TableOfContents
        navigatorOption = HelpNavigator.TableOfContents
        Help.ShowHelp(Me, "VIC20PrgGen.chm", navigatorOption)
        Dim helpProvider1 As HelpProvider = New HelpProvider()
        helpProvider1.HelpNamespace = System.IO.Path.GetFullPath(("VIC20PrgGen.chm"))
        helpProvider1.SetHelpNavigator(Me, HelpNavigator.Find)
    End Sub
    Private Sub MemoryMapToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoryMapToolStripMenuItem.Click
        Dim navigatorOption As HelpNavigator = HelpNavigator.TableOfContents
        navigatorOption = HelpNavigator.KeywordIndex
        ' KeywordIndex with a keyword opens the help index at the "Memory Map" entry.
        Help.ShowHelp(Me, "VIC20PrgGen.chm", navigatorOption, "Memory Map")
    End Sub
    Private Sub HomepageToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageToolStripMenuItem.Click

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


End Class
