' Declares the main window's controls and the state that the rest of the partial class shares: the
' menus, toolbar, status bar, trace panel and print components, plus mode flags, search and
' selection memory, printing data and dialog instances. The controls are Friend WithEvents fields,
' so handlers elsewhere in the class can bind to them with Handles clauses. Dispose releases the
' designer's component container before the base form tears itself down. The read-only file-type
' table is a 4-by-2 array of program type and extension, so row 1 pairs gszPrgAssy with "asm" and
' index (1,1) yields "asm".
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs, and the form's own handles are freed,
        ' even if disposing the component container throws.
        Try
            ' disposing is False when the call comes from the finalizer, and other managed objects
            ' must not be touched then. components stays Nothing if the designer never created a
            ' container, so the check also avoids a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on so the base Form follows the same
            ' managed-or-finalizer rule.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This context menu holds the Clear item declared next. WithEvents is what lets a Handles
    ''' clause attach its Click handler.
    ''' </summary>
    Friend WithEvents ContextStatusMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The progress bar sits in StatusStrip1 next to ToolStripStatusLabel1. The line, column, caps
    ''' and config labels declared further down belong to the same strip.
    ''' </summary>
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BASICProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssemblerProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MemoryMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HomepageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PuzzleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlOutput As System.Windows.Forms.Panel
    ''' <summary>
    ''' txtTrace is the text box inside pnlOutput, and Label1 is in the same panel.
    ''' </summary>
    Friend WithEvents txtTrace As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BASICFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssemblyFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BASICFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BinaryFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownNew As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CreateDATAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDispRam As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDisplayRam As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LibraryBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents D64ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PBASICProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PBASICProgramToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PBASICProgramToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PBASICFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PBASICFileToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PBASICFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabelLine As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusColumn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TABWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabelCaps As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DisassembleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' PrintDocument1 raises its page events and PrintPreviewDialog1 shows them on screen. The
    ''' Print, Print Preview and Print Setup menu items declared below are their entry points.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButtonGenAndLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonUndoBasic As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonUndoAssy As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabelConfig As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RestoreOutputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' m_nCurrentMode is private, so only this class reads or changes it.
    ''' </summary>
    Private m_nCurrentMode As Integer
    Private cAss As cAssembler
    ''' <summary>
    ''' oTrace and the three Boolean flags are Public, so other classes can read and set them
    ''' directly. Changing one outside this form affects any code here that tests it.
    ''' </summary>
    Public oTrace As CVIC20Trace
    Public m_bExiting As Boolean
    Public m_bPrgError As Boolean
    Public m_bHalt As Boolean

    ''' <summary>
    ''' Start and length are kept as a pair. A saved text selection needs both to be restored.
    ''' </summary>
    Private m_nSelStart As Integer
    Private m_nSelLength As Integer

    ''' <summary>
    ''' The last search text and its position are fields, not locals, so they outlive one find call
    ''' and a later search can compare against them.
    ''' </summary>
    Private m_szLastFind As String
    Private m_nLastFindPos As Integer

    ''' <summary>
    ''' m_nByteBufferLen is an Integer, so it defaults to zero until code assigns it.
    ''' </summary>
    Private m_nByteBufferLen As Integer
    ''' <summary>
    ''' m_bStatusWinOpen is public so other classes can see whether that window is open without
    ''' holding a reference to it.
    ''' </summary>
    Public m_bStatusWinOpen As Boolean
    ''' <summary>
    ''' Holds a Process object at form level so it stays reachable after the method that set it
    ''' returns.
    ''' </summary>
    Private m_ProcessReturnValue As System.Diagnostics.Process

    ''' <summary>
    ''' The memory object and its child window are both public fields. Other classes can reach them
    ''' through the form, and either may be Nothing until assigned.
    ''' </summary>
    Public m_oMemory As VIC20PrgGen.CMemory
    Public m_frmMemoryChild As VIC20PrgGen.frmMemory

    ''' <summary>
    ''' m_bTabbedMDI is a Boolean field, so it starts as False.
    ''' </summary>
    Public m_bTabbedMDI As Boolean

    ''' <summary>
    ''' The text and font kept for printing are fields because PrintDocument raises one PrintPage
    ''' event per page, and locals would not survive between those events.
    ''' </summary>
    Private stringToPrint As String
    Private m_prtFont As Font

    ''' <summary>
    ''' startPoint and isInResizing are fields so their values carry across separate mouse event
    ''' calls.
    ''' </summary>
    Private startPoint As Point
    Private isInResizing As Boolean

    ''' <summary>
    ''' dlgCharEdit shows these and reads their results back.
    ''' </summary>
    Public dlgPalette As New dlgPalette
    ''' <summary>
    ''' Each New initializer runs once per FrmMain instance. The same three dialog objects, and
    ''' whatever state they hold, are reused every time they are shown.
    ''' </summary>
    Public dlgGetCharData As New dlgGetCharData
    Public dlgGetCharDataFromAssy As New dlgGetCharDataFromAssy

    ''' <summary>
    ''' Program type and file extension pairs, used to open and save the program windows.
    ''' </summary>
    Private ReadOnly m_aszFileTypes(,) As String = {{gszPrgBASIC, "bas"}, {gszPrgAssy, "asm"}, {gszPrgPBASIC, "prb"}, {gszPrgLibrary, "lib"}}

End Class
