' Edits 8-by-8 character bitmaps kept in the shared FrmMain.m_oCharSet, one byte per pixel row,
' and moves character data between that set, program text, XML files and memory. The grid selects
' a character, and its row plus case and reverse offsets becomes m_nCurrentCharCode. The pbChar
' mouse handlers set or clear bits in that character's rows, and the Paint handler redraws the
' cells from the same bytes. Single-colour cells are one bit each, while multicolour cells are
' double-width bit pairs. Listing imports parse BASIC DATA or assembler byte lines into a scratch
' set that is merged only on success, and export writes such lines to txtBuffer and the clipboard.
Option Compare Text
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

''' <summary>
''' Every edit goes straight into FrmMain.m_oCharSet as it is made, so OK and Cancel differ only in
''' the DialogResult the caller sees. Nothing in this class restores a character after Cancel.
''' </summary>
Public Class dlgCharEdit
    'Window to display and allow editing of the character codes
    Private m_nPageNo As Integer
    ''' <summary>
    ''' Set True before each pbChar.Refresh and cleared again at the end of the Paint handler.
    ''' </summary>
    Private m_bDrawChar As Boolean
    ''' <summary>
    ''' Index of the edited character in the set: the grid row, plus 256 when the lower-case set is
    ''' chosen and plus 128 when reverse is on. For example, row 5 in lower case and reversed gives
    ''' 389. Every edit, shift, flip, clear, copy and paste acts on this index.
    ''' </summary>
    Private m_nCurrentCharCode As Integer
    ''' <summary>
    ''' Mirrors chkUpperCase and decides whether the 256 offset is added when a character is picked
    ''' from the grid.
    ''' </summary>
    Private m_bUpperCase As Boolean
    ''' <summary>
    ''' Mirrors chkReverse and decides whether the 128 offset is added when a character is picked
    ''' from the grid.
    ''' </summary>
    Private m_bReverse As Boolean
    ''' <summary>
    ''' Set True once listing text has been generated and copied to the clipboard; callers read it
    ''' through GenData.
    ''' </summary>
    Private m_bGenData As Boolean
    ''' <summary>
    ''' Cell column and row of the last pbChar hit. In multicolour mode the column is rewritten into
    ''' the bit number of the low bit of the cell's pair.
    ''' </summary>
    Private m_XPos As Integer
    Private m_YPos As Integer
    ''' <summary>
    ''' Drawing colour chosen by the option buttons: 1 background, 2 optBK1, 3 optBK2, 4 optCL3.
    ''' Single-colour editing acts only on 1 (clear) and 2 (set). Multicolour editing maps 1 to 4
    ''' onto the bit pairs 00, 01, 10 and 11.
    ''' </summary>
    Private m_nCurrentColour As Integer
    ''' <summary>
    ''' Mirrors chkMulticolour and selects the Paint branch. MouseDown reads the checkbox itself, so
    ''' the two are kept in step only by chkMulticolour_CheckedChanged.
    ''' </summary>
    Private m_bMulticolour As Boolean
    ''' <summary>
    ''' Brushes for the three non-background pair states, which the palette pickers replace. m_brBK1
    ''' also fills set pixels in single-colour mode.
    ''' </summary>
    Private m_brBK1 As System.Drawing.Brush = Brushes.Black
    Private m_brBK2 As System.Drawing.Brush = Brushes.Yellow
    Private m_brCol3 As System.Drawing.Brush = Brushes.Blue
    ''' <summary>
    ''' Scratch set that listing imports write into. Only characters it reports as modified are
    ''' copied into the main set, and only after the parse returns True, so a failed or cancelled
    ''' import leaves FrmMain.m_oCharSet unchanged.
    ''' </summary>
    Private m_oTempCharSet As New CCharSet
    ''' <summary>
    ''' Program text box whose Lines the import functions parse. It is Nothing when the dialog opens
    ''' without a program, and then the listing menu entries are disabled.
    ''' </summary>
    Private m_txtProgram As TextBox
    ''' <summary>
    ''' Receives the program text box, or Nothing, and sets the menu state and defaults before Load
    ''' runs. Checking chkUpperCase and optBK1 here can raise their CheckedChanged handlers, which
    ''' shift m_nCurrentCharCode and set m_nCurrentColour. Load later puts the code back to 0.
    ''' </summary>
    Public Sub New(ByVal txtProgram As TextBox)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If txtProgram Is Nothing Then
            Me.FromFileToolStripMenuItem.Enabled = True
            Me.FromListingToolStripMenuItem1.Enabled = False
            Me.ToFileToolStripMenuItem1.Enabled = True
            Me.ToListingToolStripMenuItem1.Enabled = False
        Else
            Me.FromFileToolStripMenuItem.Enabled = True
            Me.FromListingToolStripMenuItem1.Enabled = True
            Me.ToFileToolStripMenuItem1.Enabled = True
            Me.ToListingToolStripMenuItem1.Enabled = True
        End If
        ' m_bUpperCase is set directly as well as through the checkbox, so it is True even when
        ' checking chkUpperCase raises no event.
        m_bUpperCase = True
        m_bReverse = False
        m_txtProgram = txtProgram
        m_nCurrentColour = 2
        chkUpperCase.Checked = True
        m_bMulticolour = False
        optBK1.Checked = True
    End Sub
    ''' <summary>
    ''' Tells the caller whether ToListing generated and copied output while the dialog was open;
    ''' the setter lets the caller reset it before the next showing.
    ''' </summary>
    Public Property GenData() As Boolean
        Get
            Return m_bGenData
        End Get
        Set(ByVal value As Boolean)
            m_bGenData = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub ShowCodePage()


    End Sub

    ''' <summary>
    ''' Maps a click on a list of 18.5-pixel rows to a code on the current page. With m_nPageNo 1
    ''' and Y 40, the row is Int(2.16) = 2 and the code is 2. The lower-case choice adds 256 here,
    ''' but the reverse flag is not applied.
    ''' </summary>
    Private Sub PictureBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim byCharCode As Byte
        Dim nRow As Integer = Int(e.Location.Y / 18.5)
        byCharCode = (m_nPageNo - 1) * 16 + nRow
        Trace.WriteLine(byCharCode)
        If m_bUpperCase Then
            m_nCurrentCharCode = byCharCode
        Else
            m_nCurrentCharCode = byCharCode + 256
        End If
        m_bDrawChar = True
        pbChar.Refresh()
    End Sub
    ''' <summary>
    ''' Prepares the editor each time it is shown. It sets the menu state from the program text,
    ''' empties the buffer and the clipboard, and makes pbChar 128 pixels square for eight 16-pixel
    ''' cells. Last, it resets the selection to code 0 and builds the grid.
    ''' </summary>
    Private Sub dlgCharEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not m_txtProgram Is Nothing Then
            Me.ToListingToolStripMenuItem.Enabled = True
            ' Import from the listing is offered only when the text holds something besides
            ' whitespace at load time; Option Compare Text does not change an empty-string test.
            If Trim(m_txtProgram.Text) = "" Then
                Me.FromListingToolStripMenuItem.Enabled = False
            Else
                Me.FromListingToolStripMenuItem.Enabled = True
            End If
        End If
        ' Export to a file is enabled on every load, whether or not a program text box was given.
        Me.ToFileToolStripMenuItem.Enabled = True

        txtBuffer.Text = ""
        ' Whatever was on the clipboard before the dialog opened is cleared here; listing export
        ' fills it again later.
        Clipboard.Clear()
        pbChar.BackColor = System.Drawing.Color.White
        ' The 128 by 128 size matches the 16-pixel cells that MouseDown and Paint both assume; any
        ' other size would put hits and drawing out of line with the cells.
        pbChar.Width = 128
        pbChar.Height = 128
        chkUpperCase.Checked = True
        chkReverse.Checked = False

        ' These resets must follow the checkbox lines, because any CheckedChanged raised there
        ' adds or subtracts 256 or 128 from m_nCurrentCharCode. Setting the code to 0 afterwards
        ' throws that shift away.
        m_nPageNo = 1
        m_nCurrentCharCode = 0
        ShowCodePage()
        m_bDrawChar = True
        pbChar.Refresh()
        InitCharCodeGrid()
    End Sub

    ''' <summary>
    ''' Turns a click or drag at pbChar coordinates into a bit change in one row byte of the current
    ''' character, then repaints. The row is Y / 16 in both modes, and Int floors the floating
    ''' division, so Y 47 gives row 2.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbChar.MouseDown
        m_XPos = Int(e.X / 16)
        m_YPos = Int(e.Y / 16)
        ' Negative coordinates arrive from MouseMove when a drag leaves the box, and X or Y of 128
        ' or more gives a cell past 7. Both cases return before any data is read or written.
        If m_XPos < 0 Or m_YPos < 0 Then Exit Sub
        If m_XPos > 7 Or m_YPos > 7 Then Exit Sub
        If Not chkMulticolour.Checked Then
            Dim byData As Byte
            ' This is a read-modify-write of one row byte, so the other seven bits of the row keep
            ' their values.
            byData = FrmMain.m_oCharSet.GetCharData(m_nCurrentCharCode, m_YPos)
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The right button always clears, whatever colour is selected. Column 0 is the
                ' leftmost cell and maps to bit 7. A click at X 40 is column 2, so the mask is
                ' 2^(7-2) = 32 and the row is ANDed with 223.
                byData = byData And (255 - 2 ^ (7 - m_XPos))
            Else
                ' Only colours 1 and 2 have a case here. If optBK2 or optCL3 is still checked
                ' after multicolour is turned off, m_nCurrentColour stays 3 or 4, and a left click
                ' writes the byte back unchanged.
                Select Case m_nCurrentColour
                    Case 1
                        byData = byData And (255 - 2 ^ (7 - m_XPos))
                    Case 2
                        ' Setting ORs in the same mask, so X 40 on a row holding 0 gives 32.
                        byData = byData Or (2 ^ (7 - m_XPos))
                End Select
            End If
            FrmMain.m_oCharSet.SetCharData(m_nCurrentCharCode, m_YPos, byData)
        Else
            ' Multicolour cells are 32 pixels wide, so X / 32 gives columns 0 to 3; the earlier
            ' bounds check already keeps X below 128.
            m_XPos = Int(e.X / 32)
            m_YPos = Int(e.Y / 16)
            Dim byData As Byte
            byData = FrmMain.m_oCharSet.GetCharData(m_nCurrentCharCode, m_YPos)

            ' Column 0, the left cell, owns the top pair (bits 7 and 6), so each column becomes
            ' its pair's low bit: 0 to 6, 1 to 4, 2 to 2 and 3 to 0.
            Select Case m_XPos
                Case 3
                    m_XPos = 0
                Case 2
                    m_XPos = 2
                Case 1
                    m_XPos = 4
                Case 0
                    m_XPos = 6
            End Select

            ' The right button writes 00 into the pair by clearing both of its bits.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                byData = byData And (255 - 2 ^ m_XPos)
                byData = byData And (255 - 2 ^ (m_XPos + 1))

            Else
                ' Colours 1 to 4 write the pair values 00, 01, 10 and 11, with the low bit first.
                ' For example, X 70 is column 2 with low bit 2; colour 3 clears 4 and sets 8, so a
                ' row holding 0 becomes 8.
                Select Case m_nCurrentColour
                    Case 1
                        byData = byData And (255 - 2 ^ m_XPos)
                        byData = byData And (255 - 2 ^ (m_XPos + 1))
                    Case 2
                        byData = byData Or (2 ^ m_XPos)
                        byData = byData And (255 - 2 ^ (m_XPos + 1))
                    Case 3
                        byData = byData And (255 - 2 ^ m_XPos)
                        byData = byData Or (2 ^ (m_XPos + 1))
                    Case 4
                        byData = byData Or (2 ^ m_XPos)
                        byData = byData Or (2 ^ (m_XPos + 1))
                End Select
            End If
            FrmMain.m_oCharSet.SetCharData(m_nCurrentCharCode, m_YPos, byData)
        End If
        pbChar.Refresh()
    End Sub

    ''' <summary>
    ''' Draws the current character from its row bytes each time pbChar repaints, so a change to the
    ''' set shows only after a Refresh. Bit 7 is drawn at x 0 and each lower bit 16 pixels further
    ''' right, which gives x = 112 - bit * 16.
    ''' </summary>
    Private Sub PictureBox2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbChar.Paint
        Dim g8BitImage As Graphics = e.Graphics
        Dim m_X As Integer
        Dim m_Y As Integer
        Dim byData As Byte
        If m_bMulticolour Then
            ' In multicolour mode m_X steps through 7, 5, 3 and 1 as the high bit of each pair,
            ' and m_X - 1 is the pair's low bit. The pair in bits 7 and 6 is drawn at x 0 and the
            ' pair in bits 1 and 0 at x 96, each 32 pixels wide.
            For m_Y = 0 To 8
                byData = FrmMain.m_oCharSet.GetCharData(m_nCurrentCharCode, m_Y)
                For m_X = 7 To 0 Step -2
                    ' Exactly one of the four tests is true for each pair. Pair 00 gets only an
                    ' outline on the white background, 01 is filled with m_brBK1, 10 with m_brBK2
                    ' and 11 with m_brCol3. This matches the order in which MouseDown colours 1 to
                    ' 4 write them. A row of 27 (binary 00011011) therefore shows 00, 01, 10 and
                    ' 11 from left to right.
                    If (byData And (2 ^ m_X)) <> 2 ^ m_X And (byData And 2 ^ (m_X - 1)) <> 2 ^ (m_X - 1) Then
                        g8BitImage.DrawRectangle(Pens.Black, 112 - (m_X * 16), m_Y * 16, 32, 16)
                    End If
                    If (byData And (2 ^ m_X)) <> 2 ^ m_X And (byData And 2 ^ (m_X - 1)) = 2 ^ (m_X - 1) Then
                        g8BitImage.FillRectangle(m_brBK1, 112 - (m_X * 16), m_Y * 16, 32, 16)
                    End If
                    If (byData And (2 ^ m_X)) = 2 ^ m_X And (byData And 2 ^ (m_X - 1)) <> 2 ^ (m_X - 1) Then
                        g8BitImage.FillRectangle(m_brBK2, 112 - (m_X * 16), m_Y * 16, 32, 16)
                    End If
                    If (byData And (2 ^ m_X)) = 2 ^ m_X And (byData And 2 ^ (m_X - 1)) = 2 ^ (m_X - 1) Then
                        g8BitImage.FillRectangle(m_brCol3, 112 - (m_X * 16), m_Y * 16, 32, 16)
                    End If

                Next
            Next
        Else
            ' In single-colour mode each set bit fills its 16-pixel cell with m_brBK1, and each
            ' clear bit gets a black outline. A row of 129 (bits 7 and 0) fills the cells at x 0
            ' and x 112.
            For m_Y = 0 To 8
                byData = FrmMain.m_oCharSet.GetCharData(m_nCurrentCharCode, m_Y)
                For m_X = 0 To 8
                    If (byData And 2 ^ m_X) Then
                        g8BitImage.FillRectangle(m_brBK1, 112 - (m_X * 16), (m_Y * 16), 16, 16)
                    Else
                        g8BitImage.DrawRectangle(Pens.Black, 112 - (m_X * 16), (m_Y * 16), 16, 16)
                    End If
                Next
            Next
        End If
        ' Cleared after every paint; the handlers set it again before each Refresh.
        m_bDrawChar = False
    End Sub
    Private Function GenCharData(ByVal nStartLine As Integer, ByVal nCharCode As Integer, ByVal bFormatOutput As Boolean, ByVal bAddREM As Boolean) As String
        Dim szData As String
        If FrmMain.ProgramMode = 1 Then
            szData = CStr(nStartLine) & " DATA "
            szData = szData & FrmMain.m_oCharSet.GetCharDataAsString(nCharCode, bFormatOutput, bAddREM)
        Else
            szData = " BYTE "
            szData = szData & FrmMain.m_oCharSet.GetCharDataAsString(nCharCode, bFormatOutput, bAddREM)
        End If
        Return szData
    End Function

    ''' <summary>
    ''' Asks first, because clearing writes straight into the shared set and this dialog offers no
    ''' way to undo it.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If MessageBox.Show("Clear this Character?", My.Settings.cfgAppName, MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            FrmMain.m_oCharSet.ClearCharData(m_nCurrentCharCode)
            m_bDrawChar = True
            pbChar.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Toggling moves the current index between the two halves of the set. Unchecking adds 256 and
    ''' checking subtracts 256, so code 65 becomes 321 and back again. Any reverse offset already
    ''' applied is kept.
    ''' </summary>
    Private Sub chkUpperCase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpperCase.CheckedChanged
        m_bUpperCase = chkUpperCase.Checked
        If m_bUpperCase Then
            m_nCurrentCharCode = m_nCurrentCharCode - 256
        Else
            m_nCurrentCharCode = m_nCurrentCharCode + 256
        End If
        m_bDrawChar = True
        pbChar.Refresh()
    End Sub

    ''' <summary>
    ''' Adds or removes the 128 offset the same way, so code 65 becomes 193 with reverse on and
    ''' returns to 65 when it is turned off.
    ''' </summary>
    Private Sub chkReverse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReverse.CheckedChanged
        m_bReverse = chkReverse.Checked
        If m_bReverse Then
            m_nCurrentCharCode = m_nCurrentCharCode + 128
        Else
            m_nCurrentCharCode = m_nCurrentCharCode - 128
        End If
        m_bDrawChar = True
        pbChar.Refresh()
    End Sub

    ''' <summary>
    ''' Sets the colour for pair 11 (colour 4) from the shared palette dialog. The swatch and the
    ''' brush get the same named colour, so the swatch matches the painted cells. A SpriteColour
    ''' with no case here leaves the brush unchanged, but pbChar is still repainted.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If FrmMain.dlgPalette.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Select Case FrmMain.dlgPalette.SpriteColour
                Case SPColours.SPColourBlack
                    PictureBox4.BackColor = System.Drawing.Color.Black
                    m_brCol3 = Brushes.Black
                Case SPColours.SPColourBlue
                    PictureBox4.BackColor = System.Drawing.Color.Blue
                    m_brCol3 = Brushes.Blue
                Case SPColours.SPColourBrown
                    PictureBox4.BackColor = System.Drawing.Color.Brown
                    m_brCol3 = Brushes.Brown
                Case SPColours.SPColourCyan
                    PictureBox4.BackColor = System.Drawing.Color.Cyan
                    m_brCol3 = Brushes.Cyan
                Case SPColours.SPColourDarkGray
                    PictureBox4.BackColor = System.Drawing.Color.DarkGray
                    m_brCol3 = Brushes.DarkGray
                Case SPColours.SPColourGray
                    PictureBox4.BackColor = System.Drawing.Color.Gray
                    m_brCol3 = Brushes.Gray
                Case SPColours.SPColourGreen
                    PictureBox4.BackColor = System.Drawing.Color.Green
                    m_brCol3 = Brushes.Green
                Case SPColours.SPColourLightBlue
                    PictureBox4.BackColor = System.Drawing.Color.LightBlue
                    m_brCol3 = Brushes.LightBlue
                Case SPColours.SPColourLightGray
                    PictureBox4.BackColor = System.Drawing.Color.LightGray
                    m_brCol3 = Brushes.LightGray
                Case SPColours.SPColourLightGreen
                    PictureBox4.BackColor = System.Drawing.Color.LightGreen
                    m_brCol3 = Brushes.LightGreen
                Case SPColours.SPColourOrange
                    PictureBox4.BackColor = System.Drawing.Color.Orange
                    m_brCol3 = Brushes.Orange
                Case SPColours.SPColourOrangeRed
                    PictureBox4.BackColor = System.Drawing.Color.OrangeRed
                    m_brCol3 = Brushes.OrangeRed
                Case SPColours.SPColourPurple
                    PictureBox4.BackColor = System.Drawing.Color.Purple
                    m_brCol3 = Brushes.Purple
                Case SPColours.SPColourRed
                    PictureBox4.BackColor = System.Drawing.Color.Red
                    m_brCol3 = Brushes.Red
                Case SPColours.SPColourWhite
                    PictureBox4.BackColor = System.Drawing.Color.White
                    m_brCol3 = Brushes.White
                Case SPColours.SPColourYellow
                    PictureBox4.BackColor = System.Drawing.Color.Yellow
                    m_brCol3 = Brushes.Yellow
            End Select
            pbChar.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Colour 4 writes pair 11, which is drawn with m_brCol3; single-colour editing ignores it.
    ''' </summary>
    Private Sub optCL3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCL3.CheckedChanged
        m_nCurrentColour = 4
    End Sub

    ''' <summary>
    ''' Enables the controls for colours 3 and 4 only in multicolour mode. It also records the mode
    ''' on the current character through SetMultiColour, so only that character's setting changes.
    ''' </summary>
    Private Sub chkMulticolour_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMulticolour.CheckedChanged
        m_bMulticolour = chkMulticolour.Checked
        optBK2.Enabled = m_bMulticolour
        PictureBox3.Enabled = m_bMulticolour
        optCL3.Enabled = m_bMulticolour
        PictureBox4.Enabled = m_bMulticolour
        FrmMain.m_oCharSet.SetMultiColour(m_nCurrentCharCode, m_bMulticolour)
        pbChar.Refresh()
    End Sub

    ''' <summary>
    ''' Shifts and flips change the whole current character inside CCharSet; the dialog only
    ''' repaints afterwards.
    ''' </summary>
    Private Sub btnShftUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShftUp.Click
        FrmMain.m_oCharSet.ShiftUp(m_nCurrentCharCode)
        pbChar.Refresh()
    End Sub
    Private Sub btnShftDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShftDown.Click
        FrmMain.m_oCharSet.ShiftDown(m_nCurrentCharCode)
        pbChar.Refresh()
    End Sub

    Private Sub btnShftLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShftLeft.Click
        FrmMain.m_oCharSet.ShiftLeft(m_nCurrentCharCode)
        pbChar.Refresh()
    End Sub

    ''' <summary>
    ''' Colour 1 clears a pixel in single-colour mode and writes pair 00 in multicolour mode.
    ''' </summary>
    Private Sub optBackgrnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBackgrnd.CheckedChanged
        m_nCurrentColour = 1
    End Sub

    ''' <summary>
    ''' Colour 2 is the default. It sets a pixel in single-colour mode and writes pair 01 in
    ''' multicolour mode, and both are drawn with m_brBK1.
    ''' </summary>
    Private Sub optBK1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBK1.CheckedChanged
        m_nCurrentColour = 2
    End Sub

    ''' <summary>
    ''' Colour 3 writes pair 10, which is drawn with m_brBK2; in single-colour mode it has no
    ''' effect.
    ''' </summary>
    Private Sub optBK2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBK2.CheckedChanged
        m_nCurrentColour = 3
    End Sub


    Private Sub btnShftRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShftRight.Click
        FrmMain.m_oCharSet.ShiftRight(m_nCurrentCharCode)
        pbChar.Refresh()
    End Sub

    Private Sub btnFlipUD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipUD.Click
        FrmMain.m_oCharSet.FlipUD(m_nCurrentCharCode)
        pbChar.Refresh()
    End Sub

    Private Sub btnFlipLR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipLR.Click
        FrmMain.m_oCharSet.FlipLR(m_nCurrentCharCode)
        pbChar.Refresh()
    End Sub

    ''' <summary>
    ''' Picks the m_brBK1 colour, which paints set pixels in single-colour mode and pair 01 in
    ''' multicolour mode. The swatch and brush are set to the same named colour.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If FrmMain.dlgPalette.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Select Case FrmMain.dlgPalette.SpriteColour
                Case SPColours.SPColourBlack
                    PictureBox5.BackColor = System.Drawing.Color.Black
                    m_brBK1 = Brushes.Black
                Case SPColours.SPColourBlue
                    PictureBox5.BackColor = System.Drawing.Color.Blue
                    m_brBK1 = Brushes.Blue
                Case SPColours.SPColourBrown
                    PictureBox5.BackColor = System.Drawing.Color.Brown
                    m_brBK1 = Brushes.Brown
                Case SPColours.SPColourCyan
                    PictureBox5.BackColor = System.Drawing.Color.Cyan
                    m_brBK1 = Brushes.Cyan
                Case SPColours.SPColourDarkGray
                    PictureBox5.BackColor = System.Drawing.Color.DarkGray
                    m_brBK1 = Brushes.DarkGray
                Case SPColours.SPColourGray
                    PictureBox5.BackColor = System.Drawing.Color.Gray
                    m_brBK1 = Brushes.Gray
                Case SPColours.SPColourGreen
                    PictureBox5.BackColor = System.Drawing.Color.Green
                    m_brBK1 = Brushes.Green
                Case SPColours.SPColourLightBlue
                    PictureBox5.BackColor = System.Drawing.Color.LightBlue
                    m_brBK1 = Brushes.LightBlue
                Case SPColours.SPColourLightGray
                    PictureBox5.BackColor = System.Drawing.Color.LightGray
                    m_brBK1 = Brushes.LightGray
                Case SPColours.SPColourLightGreen
                    PictureBox5.BackColor = System.Drawing.Color.LightGreen
                    m_brBK1 = Brushes.LightGreen
                Case SPColours.SPColourOrange
                    PictureBox5.BackColor = System.Drawing.Color.Orange
                    m_brBK1 = Brushes.Orange
                Case SPColours.SPColourOrangeRed
                    PictureBox5.BackColor = System.Drawing.Color.OrangeRed
                    m_brBK1 = Brushes.OrangeRed
                Case SPColours.SPColourPurple
                    PictureBox5.BackColor = System.Drawing.Color.Purple
                    m_brBK1 = Brushes.Purple
                Case SPColours.SPColourRed
                    PictureBox5.BackColor = System.Drawing.Color.Red
                    m_brBK1 = Brushes.Red
                Case SPColours.SPColourWhite
                    PictureBox5.BackColor = System.Drawing.Color.White
                    m_brBK1 = Brushes.White
                Case SPColours.SPColourYellow
                    PictureBox5.BackColor = System.Drawing.Color.Yellow
                    m_brBK1 = Brushes.Yellow
            End Select
            pbChar.Refresh()
        End If

    End Sub


    ''' <summary>
    ''' Picks the m_brBK2 colour used for pair 10. As with the other pickers, an unmatched colour
    ''' leaves the brush as it was.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If FrmMain.dlgPalette.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Select Case FrmMain.dlgPalette.SpriteColour
                Case SPColours.SPColourBlack
                    PictureBox3.BackColor = System.Drawing.Color.Black
                    m_brBK2 = Brushes.Black
                Case SPColours.SPColourBlue
                    PictureBox3.BackColor = System.Drawing.Color.Blue
                    m_brBK2 = Brushes.Blue
                Case SPColours.SPColourBrown
                    PictureBox3.BackColor = System.Drawing.Color.Brown
                    m_brBK2 = Brushes.Brown
                Case SPColours.SPColourCyan
                    PictureBox3.BackColor = System.Drawing.Color.Cyan
                    m_brBK2 = Brushes.Cyan
                Case SPColours.SPColourDarkGray
                    PictureBox3.BackColor = System.Drawing.Color.DarkGray
                    m_brBK2 = Brushes.DarkGray
                Case SPColours.SPColourGray
                    PictureBox3.BackColor = System.Drawing.Color.Gray
                    m_brBK2 = Brushes.Gray
                Case SPColours.SPColourGreen
                    PictureBox3.BackColor = System.Drawing.Color.Green
                    m_brBK2 = Brushes.Green
                Case SPColours.SPColourLightBlue
                    PictureBox3.BackColor = System.Drawing.Color.LightBlue
                    m_brBK2 = Brushes.LightBlue
                Case SPColours.SPColourLightGray
                    PictureBox3.BackColor = System.Drawing.Color.LightGray
                    m_brBK2 = Brushes.LightGray
                Case SPColours.SPColourLightGreen
                    PictureBox3.BackColor = System.Drawing.Color.LightGreen
                    m_brBK2 = Brushes.LightGreen
                Case SPColours.SPColourOrange
                    PictureBox3.BackColor = System.Drawing.Color.Orange
                    m_brBK2 = Brushes.Orange
                Case SPColours.SPColourOrangeRed
                    PictureBox3.BackColor = System.Drawing.Color.OrangeRed
                    m_brBK2 = Brushes.OrangeRed
                Case SPColours.SPColourPurple
                    PictureBox3.BackColor = System.Drawing.Color.Purple
                    m_brBK2 = Brushes.Purple
                Case SPColours.SPColourRed
                    PictureBox3.BackColor = System.Drawing.Color.Red
                    m_brBK2 = Brushes.Red
                Case SPColours.SPColourWhite
                    PictureBox3.BackColor = System.Drawing.Color.White
                    m_brBK2 = Brushes.White
                Case SPColours.SPColourYellow
                    PictureBox3.BackColor = System.Drawing.Color.Yellow
                    m_brBK2 = Brushes.Yellow
            End Select
            pbChar.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' CCharSet keeps the copied character. Paste is enabled here, so within this dialog it follows
    ''' a Copy.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        btnPaste.Enabled = True
        FrmMain.m_oCharSet.Copy(m_nCurrentCharCode)
    End Sub

    ''' <summary>
    ''' Paste writes into whichever character is current when it is clicked, so picking another grid
    ''' row first moves the copy to that code.
    ''' </summary>
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        FrmMain.m_oCharSet.Paste(m_nCurrentCharCode)
        pbChar.Refresh()
    End Sub

    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Returns the index of the first line that contains "data" and has no "rem" in its first ten
    ''' characters, or -1. Both are plain case-insensitive substring tests. "10 REM DATA" is skipped
    ''' because rem starts at position 4, while "100 DATA 1,2:REM X" is accepted because rem starts
    ''' at 14. Empty text has an upper bound of -1, so the loop does not run and -1 is returned.
    ''' </summary>
    Private Function FindFirstData() As Integer
        Dim nNextData As Integer
        Dim nIndex As Integer
        Dim nStr As Integer
        Dim arrLines As String()
        arrLines = m_txtProgram.Lines
        For nIndex = 0 To arrLines.GetUpperBound(0)
            nStr = InStr(arrLines(nIndex), "rem", CompareMethod.Text)
            If nStr = 0 Or nStr > 10 Then
                nNextData = nIndex
                If InStr(arrLines(nIndex), "data", CompareMethod.Text) > 0 Then
                    nNextData = nIndex
                    Return nNextData
                End If
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' The assembler form of FindFirstData: a ";" within the first ten characters marks the line as
    ''' a comment, and the line must contain "byte". "; byte table" is therefore skipped, while
    ''' "chars .byte 1" is accepted.
    ''' </summary>
    Private Function FindFirstAssyData() As Integer
        Dim nNextData As Integer
        Dim nIndex As Integer
        Dim nStr As Integer
        Dim arrLines As String()
        arrLines = m_txtProgram.Lines
        For nIndex = 0 To arrLines.GetUpperBound(0)
            nStr = InStr(arrLines(nIndex), ";", CompareMethod.Text)
            If nStr = 0 Or nStr > 10 Then
                nNextData = nIndex
                If InStr(arrLines(nIndex), "byte", CompareMethod.Text) > 0 Then
                    nNextData = nIndex
                    Return nNextData
                End If
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Applies the same test as FindFirstAssyData from nStartIndex onward. A start past the last
    ''' line returns -1 without reading any line.
    ''' </summary>
    Private Function FindNextAssyData(ByVal nStartIndex As Integer) As Integer
        Dim nNextData As Integer
        Dim nIndex As Integer
        Dim nStr As Integer
        Dim arrLines As String()
        arrLines = m_txtProgram.Lines
        For nIndex = nStartIndex To arrLines.GetUpperBound(0)
            nStr = InStr(arrLines(nIndex), ";", CompareMethod.Text)
            If nStr = 0 Or nStr > 10 Then
                If InStr(arrLines(nIndex), "byte", CompareMethod.Text) > 0 Then
                    nNextData = nIndex
                    Return nNextData
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Applies the same test as FindFirstData from nStartIndex onward. Callers pass the line after
    ''' the one just parsed, so each DATA line is read once.
    ''' </summary>
    Private Function FindNextData(ByVal nStartIndex As Integer) As Integer
        Dim nNextData As Integer
        Dim nIndex As Integer
        Dim nStr As Integer
        Dim arrLines As String()
        arrLines = m_txtProgram.Lines
        For nIndex = nStartIndex To arrLines.GetUpperBound(0)
            nStr = InStr(arrLines(nIndex), "rem", CompareMethod.Text)
            If nStr = 0 Or nStr > 10 Then
                If InStr(arrLines(nIndex), "data", CompareMethod.Text) > 0 Then
                    nNextData = nIndex
                    Return nNextData
                End If
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Parses the numbers after DATA on one BASIC line into a chardata: byData holds the values in
    ''' order and nCount says how many. bValid is False if a value is above 255 or a character other
    ''' than a digit, comma, space or colon appears. "10 DATA 60,66" gives 60 and 66 with nCount 2.
    ''' </summary>
    Private Function GetCharData(ByVal nLine As Integer) As chardata
        Dim strNext As String
        Dim arrLines As String()
        Dim nPos As Integer
        Dim bContinueOnLine As Boolean
        Dim bDataOK As Boolean
        Dim nCount As Integer
        Dim chCurrentChar As Char
        Dim cdTemp As New chardata
        nCount = 0
        cdTemp.nCount = 0
        arrLines = m_txtProgram.Lines
        strNext = arrLines(nLine)
        ' InStr is 1-based while strNext(n) is 0-based, so InStr + 2 lands on the last A of DATA.
        ' In "10 DATA 60", InStr gives 4 and index 6 is that A. Index 7 is the space, so nPos
        ' moves to 8, the first digit. With no space after DATA, nPos moves by one instead.
        nPos = InStr(strNext, "data", CompareMethod.Text) + 2
        If strNext(nPos + 1) = " " Then
            nPos = nPos + 2
        Else
            nPos = nPos + 1
        End If
        bDataOK = True
        Dim szCurrent As String
        szCurrent = ""
        bContinueOnLine = True
        ' Characters collect in szCurrent, and a comma, a colon or the end of the line turns them
        ' into a value. A colon ends this line's data, so text after it, such as ":REM X", is not
        ' parsed.
        While bContinueOnLine = True
            chCurrentChar = strNext(nPos)
            Select Case chCurrentChar
                Case ","
                    Dim nData
                    ' Val reads the digits collected so far; an empty szCurrent, as between two
                    ' adjacent commas, gives 0. A value such as 300 marks the line invalid and
                    ' stops parsing.
                    nData = Val(szCurrent)
                    If nData < 0 Or nData > 255 Then
                        bDataOK = False
                        Exit While
                    Else
                        cdTemp.byData(nCount) = nData
                        nCount = nCount + 1
                        cdTemp.nCount = nCount
                        szCurrent = ""
                    End If
                Case " "
                    'Do nothing
                Case ":"
                    Dim nData
                    nData = Val(szCurrent)
                    If nData < 0 Or nData > 255 Then
                        bDataOK = False
                        Exit While
                    Else
                        cdTemp.byData(nCount) = nData
                        nCount = nCount + 1
                        cdTemp.nCount = nCount
                        bContinueOnLine = False
                    End If
                Case Else
                    ' IsNumeric is tested one character at a time, so a letter such as the X in
                    ' "DATA 1X" ends parsing with the line marked invalid.
                    If Not IsNumeric(strNext(nPos)) Then
                        bDataOK = False
                        Exit While
                    End If
                    szCurrent = szCurrent & strNext(nPos)
            End Select
            nPos = nPos + 1
            ' The end of the line commits the pending text. Val of an empty string is 0, so a
            ' trailing comma, as in "DATA 1,", adds a second value of 0.
            If nPos >= Len(strNext) Then
                Dim nData
                nData = Val(szCurrent)
                If nData < 0 Or nData > 255 Then
                    bDataOK = False
                    Exit While
                Else
                    cdTemp.byData(nCount) = nData
                    nCount = nCount + 1
                    cdTemp.nCount = nCount
                End If
                szCurrent = ""
                Exit While
            End If
        End While
        cdTemp.bValid = bDataOK
        Return cdTemp
    End Function


    ''' <summary>
    ''' Parses the values on one assembler byte line. Decimal values go through Val. A value
    ''' containing "$" is read as hex from the digits after it, so "$3C" gives 60 and "$F" 15. A
    ''' ";" comment after the values is dropped. Unlike GetCharData, any other character is
    ''' accepted into the pending value.
    ''' </summary>
    Private Function GetAssyCharData(ByVal nLine As Integer) As chardata
        Dim strNext As String
        Dim arrLines As String()
        Dim nPos As Integer
        Dim bContinueOnLine As Boolean
        Dim bDataOK As Boolean
        Dim nCount As Integer
        Dim chCurrentChar As Char
        Dim cdTemp As New chardata
        nCount = 0
        cdTemp.nCount = 0
        arrLines = m_txtProgram.Lines
        strNext = arrLines(nLine)
        ' Spaces are removed before anything else, so "chars .byte $3C, 66" becomes
        ' "chars.byte$3C,66". The space test after "byte" below therefore always takes the
        ' one-step branch.
        strNext = Replace(strNext, " ", "")
        If InStr(strNext, ";") > 0 Then strNext = Strings.Left(strNext, InStr(strNext, ";") - 1)
        ' As in GetCharData, InStr + 2 is the 0-based index of the last letter of "byte". In
        ' ".byte$3C", InStr is 2, and nPos becomes 4 and then 5, which is the $.
        nPos = InStr(strNext, "byte", CompareMethod.Text) + 2
        If strNext(nPos + 1) = " " Then
            nPos = nPos + 2
        Else
            nPos = nPos + 1
        End If
        bDataOK = True
        Dim szCurrent As String
        szCurrent = ""
        bContinueOnLine = True
        While bContinueOnLine = True
            chCurrentChar = strNext(nPos)
            Select Case chCurrentChar
                Case ","
                    Dim nData As Int32
                    ' Everything up to and including the $ is dropped before the base-16
                    ' conversion. Convert.ToInt32 raises an exception for text that is not hex,
                    ' and this method does not catch it.
                    If InStr(szCurrent, "$", CompareMethod.Text) > 0 Then
                        szCurrent = Mid(szCurrent, InStr(szCurrent, "$") + 1)
                        nData = Convert.ToInt32(szCurrent, 16)
                    Else
                        nData = Val(szCurrent)
                    End If
                    If nData < 0 Or nData > 255 Then
                        bDataOK = False
                        Exit While
                    Else
                        cdTemp.byData(nCount) = nData
                        nCount = nCount + 1
                        cdTemp.nCount = nCount
                        szCurrent = ""
                    End If
                Case " "
                    'Do nothing
                Case ":"
                    Dim nData
                    ' A colon ends the line here too, but its pending text goes through Val only,
                    ' with no $ handling.
                    nData = Val(szCurrent)
                    If nData < 0 Or nData > 255 Then
                        bDataOK = False
                        Exit While
                    Else
                        cdTemp.byData(nCount) = nData
                        nCount = nCount + 1
                        cdTemp.nCount = nCount
                        bContinueOnLine = False
                    End If
                Case Else
                    szCurrent = szCurrent & strNext(nPos)
            End Select
            nPos = nPos + 1
            If nPos >= Len(strNext) Then
                Dim nData As Int32
                If InStr(szCurrent, "$", CompareMethod.Text) > 0 Then
                    szCurrent = Mid(szCurrent, InStr(szCurrent, "$") + 1)
                    nData = Convert.ToInt32(szCurrent, 16)
                Else
                    nData = Val(szCurrent)
                End If
                If nData < 0 Or nData > 255 Then
                    bDataOK = False
                    Exit While
                Else
                    cdTemp.byData(nCount) = nData
                    nCount = nCount + 1
                    cdTemp.nCount = nCount
                End If
                szCurrent = ""
                Exit While
            End If
        End While
        cdTemp.bValid = bDataOK
        Return cdTemp
    End Function

    ''' <summary>
    ''' Reads DATA values from the program text into m_oTempCharSet, eight bytes per character,
    ''' starting at code nStartChar. It returns True when the caller should merge them. An
    ''' nLineNumber of -1 starts at the first DATA line. Every error is reported to the user here
    ''' and returns False.
    ''' </summary>
    Private Function GetCharDataFromListing(ByVal nChars As Integer, ByVal nLineNumber As Integer, ByVal nStartChar As Integer) As Boolean
        Dim nByteCount As Integer = 0
        Dim nNextData As Integer
        Dim bCharOK As Boolean
        Dim nEnoughChars As Integer
        Dim nIndex As Integer
        Dim nStartIndex As Integer
        Dim nChar As Integer
        Dim cdTemp As chardata
        Dim arrLines As String()
        Dim szError As String
        Dim szCode As String
        Dim nCode As Integer
        Dim szLine As String
        bCharOK = False
        arrLines = m_txtProgram.Lines
        ' For a given start line, the first line that contains the number's digits anywhere
        ' decides. That line must have "data" starting within its first nine characters, or the
        ' import stops with an error. Looking for 100 therefore also matches a line numbered 1000,
        ' or one with 100 among its values, if it comes first.
        If nLineNumber = -1 Then
            nNextData = FindFirstData()
        Else
            For nIndex = 0 To arrLines.GetUpperBound(0)
                If InStr(arrLines(nIndex), CStr(nLineNumber), CompareMethod.Text) > 0 Then
                    If InStr(arrLines(nIndex), "data", CompareMethod.Text) > 0 And InStr(arrLines(nIndex), "data", CompareMethod.Text) < 10 Then
                        bCharOK = True
                        nNextData = nIndex
                        Exit For
                    Else
                        MessageBox.Show("Not a valid start line, or invalid data.", My.Settings.cfgAppName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End If
            Next
            If Not bCharOK Then
                MessageBox.Show("Not a valid start line, or invalid data.", My.Settings.cfgAppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If
        ' Only FindFirstData can leave -1 here; the line-number branch has either set a line index
        ' or already returned.
        If nNextData = -1 Then
            MessageBox.Show("No DATA statements found.", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        nEnoughChars = 0
        Dim nCharCount As Integer
        ' With nChars -1 the limit is 10000 characters (80000 bytes), so reading ends only when
        ' the DATA lines run out or that many bytes have been stored.
        If nChars = -1 Then
            nCharCount = 10000
        Else
            nCharCount = nChars
        End If
        Do While nNextData <> -1
            cdTemp = GetCharData(nNextData)
            If cdTemp.bValid Then
                ' Bytes fill rows 0 to 7 of one character and then move to the next code, so with
                ' nStartChar 65 the ninth byte goes to row 0 of code 66. nChar starts at 0 and
                ' carries across DATA lines, so one character may span several lines.
                For nStartIndex = 0 To cdTemp.nCount - 1
                    m_oTempCharSet.SetCharData(nStartChar, nChar, cdTemp.byData(nStartIndex))
                    If nChar = 7 Then
                        nStartChar = nStartChar + 1
                        nChar = 0
                    Else
                        nChar = nChar + 1
                    End If
                    nByteCount = nByteCount + 1
                    ' Stops as soon as the whole characters read equal the limit. With nChars 2 it
                    ' stops after the 16th byte, even partway through a DATA line.
                    If Int(nByteCount / 8) = nCharCount Then
                        Exit Do
                    End If
                Next

            Else
                ' The message quotes the leading digits of the bad line, which in BASIC text are
                ' its line number.
                szError = ""
                szLine = arrLines(nNextData)
                nIndex = 0
                Do While IsNumeric(szLine(nIndex))
                    szError = szError & szLine(nIndex)
                    nIndex = nIndex + 1
                Loop
                szCode = "Not valid data on line " & szError
                MessageBox.Show(szCode, My.Settings.cfgAppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' The search resumes on the line after the one just parsed, so the same line is not
            ' found again.
            nNextData = nNextData + 1
            nNextData = FindNextData(nNextData)
        Loop
        ' When nChars is -1, the shortfall test compares against -1 and can never be true, so no
        ' prompt appears. Otherwise, with nChars 4 and 20 bytes found, Int(20 / 8) = 2 is short.
        ' OK then keeps the two full characters plus the four rows already written into the third.
        If nCharCount <> -1 Then
            If Int(nByteCount / 8) < nChars Then
                If MessageBox.Show("There wasn't enough DATA to get the requested number of characters." & Chr(13) & Chr(10) & "Click 'OK' to use what was extracted or 'Cancel' to quit.", My.Settings.cfgAppName, _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' The assembler form of GetCharDataFromListing: the start is found by label instead of line
    ''' number, and each line is parsed by GetAssyCharData. Byte placement, the character limit and
    ''' the shortfall prompt work the same way.
    ''' </summary>
    Private Function GetCharDataFromAssyListing(ByVal nChars As Integer, ByVal szLabel As String, ByVal nStartChar As Integer) As Boolean
        Dim nByteCount As Integer = 0
        Dim nNextData As Integer
        Dim bCharOK As Boolean
        Dim nEnoughChars As Integer
        Dim nIndex As Integer
        Dim nStartIndex As Integer
        Dim nChar As Integer
        Dim cdTemp As chardata
        Dim arrLines As String()
        Dim szError As String
        Dim szCode As String
        Dim nCode As Integer
        Dim szLine As String
        bCharOK = False
        arrLines = m_txtProgram.Lines
        ' Under Option Compare Text this comparison ignores case, so NO_START_LABEL typed in any
        ' case also means starting at the first byte line.
        If szLabel = "NO_START_LABEL" Then
            nNextData = FindFirstAssyData()
        Else
            For nIndex = 0 To arrLines.GetUpperBound(0)
                ' The label must begin the line, and "byte" must start within the first nine
                ' characters. The first matching line decides, so a label that is a prefix of
                ' another, such as ch before chars, matches whichever comes first. A long label
                ' pushes "byte" past the limit, and the line is rejected.
                If InStr(arrLines(nIndex), szLabel, CompareMethod.Text) = 1 Then
                    If InStr(arrLines(nIndex), "byte", CompareMethod.Text) > 0 And InStr(arrLines(nIndex), "byte", CompareMethod.Text) < 10 Then
                        bCharOK = True
                        nNextData = nIndex
                        Exit For
                    Else
                        MessageBox.Show("Not a valid start label, or invalid data.", My.Settings.cfgAppName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End If
            Next
            If Not bCharOK Then
                MessageBox.Show("Not a valid start label, or invalid data.", My.Settings.cfgAppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If
        If nNextData = -1 Then
            MessageBox.Show("No byte statements found.", My.Settings.cfgAppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        nEnoughChars = 0
        Dim nCharCount As Integer
        If nChars = -1 Then
            nCharCount = 10000
        Else
            nCharCount = nChars
        End If
        Do While nNextData <> -1
            cdTemp = GetAssyCharData(nNextData)
            If cdTemp.bValid Then
                For nStartIndex = 0 To cdTemp.nCount - 1
                    m_oTempCharSet.SetCharData(nStartChar, nChar, cdTemp.byData(nStartIndex))
                    If nChar = 7 Then
                        nStartChar = nStartChar + 1
                        nChar = 0
                    Else
                        nChar = nChar + 1
                    End If
                    nByteCount = nByteCount + 1
                    If Int(nByteCount / 8) = nCharCount Then
                        Exit Do
                    End If
                Next
            Else
                ' Leading digits are taken as in the BASIC version, so a line that starts with a
                ' label or a space gives a message with no number.
                szError = ""
                szLine = arrLines(nNextData)
                nIndex = 0
                Do While IsNumeric(szLine(nIndex))
                    szError = szError & szLine(nIndex)
                    nIndex = nIndex + 1
                Loop
                szCode = "Not valid data on line " & szError
                MessageBox.Show(szCode, My.Settings.cfgAppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            nNextData = nNextData + 1
            nNextData = FindNextAssyData(nNextData)
        Loop
        If nCharCount <> -1 Then
            If Int(nByteCount / 8) < nChars Then
                If MessageBox.Show("There wasn't enough data to get the requested number of characters." & Chr(13) & Chr(10) & "Click 'OK' to use what was extracted or 'Cancel' to quit.", My.Settings.cfgAppName, _
    MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Opens the application's help file at the keyword index entry for Character.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, "VIC20PrgGen.chm", HelpNavigator.KeywordIndex, "Character")
    End Sub

    ''' <summary>
    ''' Dragging with the left or right button repeats the MouseDown edit on each move, so a stroke
    ''' paints or erases a run of cells. MouseDown's bounds check discards positions outside the
    ''' box.
    ''' </summary>
    Private Sub pbChar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbChar.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Right Then
            PictureBox2_MouseDown(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Builds the 128-row selection grid: a Screen Code text column and a Character image column,
    ''' then one image resource per row. Row styles alternate between Bisque and Beige. The header
    ''' font family is read from frmCfgTools.dgTools, and reading it through the default instance
    ''' creates that form if it does not yet exist.
    ''' </summary>
    Private Sub InitCharCodeGrid()
        Dim nWhich As Integer
        Dim objImageCell As DataGridViewImageCell
        Dim myImageColumn As DataGridViewImageColumn
        Dim bMap As Bitmap
        Dim nIndex As Integer
        Dim nCharCode As Byte
        Dim dgs1 As New DataGridViewCellStyle
        With dgs1
            .BackColor = Color.Bisque
            .Font = New Font("Courier New", 8)
        End With
        Dim dgs2 As New DataGridViewCellStyle
        With dgs2
            .BackColor = Color.Beige
            .Font = New Font("Courier New", 8)
        End With

        Me.dgCharEdit.RowsDefaultCellStyle = dgs1
        Me.dgCharEdit.AlternatingRowsDefaultCellStyle = dgs2

        Me.dgCharEdit.ColumnHeadersDefaultCellStyle.Font = New Font( _
          frmCfgTools.dgTools.DefaultCellStyle.Font.FontFamily, 8, FontStyle.Bold)

        Me.dgCharEdit.RowHeadersVisible = False
        Me.dgCharEdit.AllowUserToResizeColumns = False
        Me.dgCharEdit.AllowUserToResizeRows = False
        Me.dgCharEdit.AllowUserToOrderColumns = False
        Me.dgCharEdit.Rows.Clear()
        myImageColumn = New DataGridViewImageColumn
        Dim CharNumColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        bMap = My.Resources.cbmpet40
        ' Every row is sized to the first resource bitmap's height plus 4 pixels, so all the
        ' character images are expected to share that height.
        Me.dgCharEdit.RowTemplate.Height = bMap.Height + 4
        myImageColumn.Width = 110
        ' The column image is what a new row shows until its cell is assigned below.
        myImageColumn.Image = bMap
        myImageColumn.ImageLayout = DataGridViewImageCellLayout.NotSet
        myImageColumn.Description = "test"
        myImageColumn.HeaderText = "Character"
        CharNumColumn.HeaderText = "Screen Code"
        CharNumColumn.Width = 110
        dgCharEdit.Columns.Add(CharNumColumn)
        dgCharEdit.Columns.Add(myImageColumn)
        nIndex = 0
        For nIndex = 0 To dgCharEdit.Columns.Count - 1
            dgCharEdit.Columns(nIndex).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Dim nRow As Integer
        ' Each row's text comes from its index in four bands. Rows 0 to 31 show 64 to 95, rows 32
        ' to 63 show their own number, rows 64 to 95 show 192 to 223, and rows 96 to 127 show 160
        ' to 191. Row 0 reads "64 ($40)" and row 100 reads "164 ($A4)". This text is only a label,
        ' because dgCharEdit_CellDoubleClick selects by row index.
        For nRow = 0 To 127
            Select Case nRow
                Case 0 To 31
                    nCharCode = nRow + 64
                Case 32 To 63
                    nCharCode = nRow
                Case 64 To 94
                    nCharCode = nRow + 128
                Case 95
                    nCharCode = nRow + 128
                Case 96 To 127
                    nCharCode = nRow + 64
            End Select
            Dim szCode As String
            ' The X2 format gives two upper-case hex digits, so 64 shows as $40.
            szCode = String.Format("{0} (${1})", nCharCode.ToString(), nCharCode.ToString("X2"))
            dgCharEdit.Rows.Add()
            Dim myTextCell As DataGridViewTextBoxCell
            ' Cell 0 is the text column because it was added to the grid first.
            myTextCell = CType(dgCharEdit.Rows(nRow).Cells(0), DataGridViewTextBoxCell)
            myTextCell.Value = szCode
            Trace.WriteLine(nRow.ToString())
        Next

        ' Images are assigned one per row, in row order, from the resources named below, so the
        ' image in row n belongs to the character that row n opens. The 128 assignments cover rows
        ' 0 to 127, and inserting or removing one would shift every later image by a row.
        Dim nItem As Integer = 0
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet40
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet41u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet42u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet43u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet44u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet45u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet46u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet47u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet48u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet49u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet4au
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet4bu
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet4cu
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet4du
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet4eu
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet4fu
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet50u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet51u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet52u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet53u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet54u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet55u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet56u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet57u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet58u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet59u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet5au
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet5b
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet5c
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet5d
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet5e
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet5f

        nItem += 1
        ' Rows 32 to 63 start here, matching the band where the Screen Code text equals the row
        ' number.
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet20
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet21
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet22
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet23
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet24
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet25
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet26
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet27
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet28
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet29
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet2a
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet2b
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet2c
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet2d
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet2e
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet2f
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet30
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet31
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet32
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet33
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet34
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet35
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet36
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet37
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet38
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet39
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet3a
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet3b
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet3c
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet3d
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet3e
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpet3f
        nItem += 1
        ' Rows 64 to 95 start here, the band whose Screen Code text is the row plus 128.
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc0
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc1
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc2
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc3
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc4
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc5
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc6
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc7
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc8
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetc9
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetca
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetcb
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetcc
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetcd
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetce
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetcf
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd0
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd1
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd2
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd3
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd4
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd5
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd6
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd7
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd8
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetd9
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetda
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetdb
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetdc
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetdd
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetdeu
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetdfu
        nItem += 1
        ' Rows 96 to 127 start here, the band whose Screen Code text is the row plus 64.
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta0
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta1
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta2
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta3
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta4
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta5
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta6
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta7
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta8
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpeta9u
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetaa
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetab
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetac
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetad
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetae
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetaf
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb0
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb1
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb2
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb3
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb4
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb5
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb6
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb7
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb8
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetb9
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetbau
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetbb
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetbc
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetbd
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetbe
        nItem += 1
        objImageCell = CType(dgCharEdit.Rows(nItem).Cells(1), DataGridViewImageCell)
        objImageCell.Value = My.Resources.cbmpetbf
        nItem += 1

    End Sub


    ''' <summary>
    ''' Makes the double-clicked row the current character, adding 256 for the lower-case set and
    ''' 128 for reverse; row 5 with both gives 389. A double-click on the column header has row -1
    ''' and is ignored.
    ''' </summary>
    Private Sub dgCharEdit_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgCharEdit.CellDoubleClick
        Dim nRow As Integer
        nRow = e.RowIndex
        If nRow < 0 Then Exit Sub
        Trace.WriteLine(nRow)
        If m_bUpperCase Then
            m_nCurrentCharCode = nRow
        Else
            m_nCurrentCharCode = nRow + 256
        End If
        If m_bReverse Then
            m_nCurrentCharCode = m_nCurrentCharCode + 128
        End If
        m_bDrawChar = True
        pbChar.Refresh()
    End Sub

    ''' <summary>
    ''' CCharSet's XML loader fills the shared set directly, with no scratch set, and the current
    ''' character is then repainted.
    ''' </summary>
    Private Sub FromFileToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromFileToolStripMenuItem1.Click
        FrmMain.m_oCharSet.LoadCharSetFromXML()
        pbChar.Refresh()
    End Sub

    ''' <summary>
    ''' Listing imports run into a fresh m_oTempCharSet first and are copied into the main set only
    ''' when the parse returns True. Mode 1 reads BASIC DATA lines and mode 2 reads assembler byte
    ''' lines; other modes do nothing.
    ''' </summary>
    Private Sub FromListingToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromListingToolStripMenuItem1.Click
        ' A new scratch set for each import means nothing from an earlier import is carried into
        ' this one.
        m_oTempCharSet = New CCharSet
        Select Case FrmMain.ProgramMode
            ' In BASIC mode the start line, start character and character count each come from
            ' dlgGetCharData only when their Use flag is set.
            Case 1 'BASIC
                If FrmMain.dlgGetCharData.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim nGetThisManyChars As Integer
                    Dim nGetThisManyStartLine As Integer
                    Dim nGetThisManyStartChar As Integer
                    Dim nIndex As Integer
                    Dim nIndex2 As Integer
                    If FrmMain.dlgGetCharData.UseStartLine Then
                        nGetThisManyStartLine = FrmMain.dlgGetCharData.StartLine
                    Else
                        nGetThisManyStartLine = -1
                    End If
                    ' Without a chosen start character, the import begins at the character being
                    ' edited.
                    If FrmMain.dlgGetCharData.UseStartChar Then
                        nGetThisManyStartChar = FrmMain.dlgGetCharData.StartChar
                    Else
                        nGetThisManyStartChar = m_nCurrentCharCode
                    End If
                    ' A count of -1 tells GetCharDataFromListing to read every following DATA
                    ' line.
                    If FrmMain.dlgGetCharData.UseGetThisManyChars Then
                        nGetThisManyChars = FrmMain.dlgGetCharData.GetThisManyChars
                    Else
                        nGetThisManyChars = -1
                    End If
                    If GetCharDataFromListing(nGetThisManyChars, nGetThisManyStartLine, nGetThisManyStartChar) = True Then
                        ' Only codes the scratch set reports as modified are copied, row by row,
                        ' so characters outside the imported range keep their current data.
                        For nIndex = 0 To 519
                            If m_oTempCharSet.GetCharModded(nIndex) Then
                                For nIndex2 = 0 To 7
                                    FrmMain.m_oCharSet.SetCharData(nIndex, nIndex2, m_oTempCharSet.GetCharData(nIndex, nIndex2))
                                Next
                            End If
                        Next
                        pbChar.Refresh()
                    End If
                End If
            ' Assembler mode takes a start label instead of a line number; the rest follows the
            ' BASIC branch.
            Case 2
                If FrmMain.dlgGetCharDataFromAssy.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim nGetThisManyChars As Integer
                    Dim szStartLabel As String
                    Dim nGetThisManyStartChar As Integer
                    Dim nIndex As Integer
                    Dim nIndex2 As Integer
                    If FrmMain.dlgGetCharDataFromAssy.UseStartLine Then
                        szStartLabel = FrmMain.dlgGetCharDataFromAssy.StartLabel
                    Else
                        ' This fixed text is the value GetCharDataFromAssyListing checks for, to
                        ' start at the first byte line.
                        szStartLabel = "NO_START_LABEL"
                    End If
                    If FrmMain.dlgGetCharDataFromAssy.UseStartChar Then
                        nGetThisManyStartChar = FrmMain.dlgGetCharDataFromAssy.StartChar
                    Else
                        nGetThisManyStartChar = m_nCurrentCharCode
                    End If
                    If FrmMain.dlgGetCharDataFromAssy.UseGetThisManyChars Then
                        nGetThisManyChars = FrmMain.dlgGetCharDataFromAssy.GetThisManyChars
                    Else
                        nGetThisManyChars = -1
                    End If
                    If GetCharDataFromAssyListing(nGetThisManyChars, szStartLabel, nGetThisManyStartChar) = True Then
                        For nIndex = 0 To 519
                            If m_oTempCharSet.GetCharModded(nIndex) Then
                                For nIndex2 = 0 To 7
                                    FrmMain.m_oCharSet.SetCharData(nIndex, nIndex2, m_oTempCharSet.GetCharData(nIndex, nIndex2))
                                Next
                            End If
                        Next
                        pbChar.Refresh()
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' LoadCharSetFromMemory takes the start address, character count and start character, in that
    ''' order. SaveCharSetToMemory puts the start character before the count, so the two calls are
    ''' not interchangeable.
    ''' </summary>
    Private Sub FromMemoryToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromMemoryToolStripMenuItem1.Click
        Dim dlgChars As New dlgGetCharsFromMemory
        If dlgChars.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FrmMain.m_oCharSet.LoadCharSetFromMemory(dlgChars.m_nStartAddr, dlgChars.m_nChars, dlgChars.m_nStartChar)
            pbChar.Refresh()
        End If

    End Sub

    Private Sub ToFileToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToFileToolStripMenuItem1.Click
        ' Saving is refused when the set reports no modified characters.
        If FrmMain.m_oCharSet.GetModdedCharCount() <> 0 Then
            FrmMain.m_oCharSet.SaveCharSetAsXML()
        Else
            MessageBox.Show("There is nothing to save as no characters have been edited", My.Settings.cfgAppName, _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Writes one DATA or BYTE line per character into txtBuffer, copies all of it to the clipboard
    ''' and sets m_bGenData. Line numbers start at StartLine and grow by LineInc for each line
    ''' written, so 1000 and 10 over three characters give 1000, 1010 and 1020. In assembler mode
    ''' the numbers still advance but do not appear in the text.
    ''' </summary>
    Private Sub ToListingToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToListingToolStripMenuItem1.Click
        Dim dlgCharDataGen As dlgCharDataGen
        dlgCharDataGen = New dlgCharDataGen(m_txtProgram)
        If dlgCharDataGen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim nStartLine As Integer
            Dim nLineInc As Integer
            Dim bFormatOutput As Boolean
            Dim nIndex As Integer
            Dim szData As String = ""
            Dim bAddRem As Boolean

            nStartLine = dlgCharDataGen.StartLine
            nLineInc = dlgCharDataGen.LineInc
            bFormatOutput = dlgCharDataGen.FormatOutput
            bAddRem = dlgCharDataGen.AddREM
            txtBuffer.Text = ""
            Dim oChar As CCharSet
            oChar = FrmMain.m_oCharSet
            ' With UseModded, only edited characters are written, in ascending code order, and the
            ' range and case settings are not used.
            If dlgCharDataGen.UseModded Then
                ' Every code, lowercase (256 up) included, is checked for modification here.
                For nIndex = 0 To 519
                    If oChar.GetCharModded(nIndex) Then
                        szData = GenCharData(nStartLine, nIndex, bFormatOutput, bAddRem) & vbCrLf
                        nStartLine = nStartLine + nLineInc
                        txtBuffer.Text = txtBuffer.Text & szData
                    End If
                Next
            Else
                ' In range mode every code from StartChar to EndChar is written, whether modified
                ' or not. The lower-case choice adds 256, so the range 0 to 3 becomes codes 256 to
                ' 259.
                For nIndex = dlgCharDataGen.StartChar To dlgCharDataGen.EndChar
                    If Not dlgCharDataGen.UpperCase Then
                        szData = GenCharData(nStartLine, nIndex + 256, bFormatOutput, bAddRem) & vbCrLf
                    Else
                        szData = GenCharData(nStartLine, nIndex, bFormatOutput, bAddRem) & vbCrLf
                    End If
                    nStartLine = nStartLine + nLineInc
                    txtBuffer.Text = txtBuffer.Text & szData
                Next
            End If
            oChar = Nothing
            ' The whole buffer is selected, so Copy puts every generated line on the emptied
            ' clipboard.
            txtBuffer.SelectionStart = 0
            txtBuffer.SelectionLength = Len(txtBuffer.Text)
            Clipboard.Clear()
            txtBuffer.Copy()
            m_bDrawChar = True
            pbChar.Refresh()
            m_bGenData = True
        End If
    End Sub

    ''' <summary>
    ''' Reuses the memory import dialog with new captions; its start address, start character and
    ''' count fields say where to write and which characters to write.
    ''' </summary>
    Private Sub ToMemoryToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToMemoryToolStripMenuItem1.Click
        Dim dlgChars As New dlgGetCharsFromMemory
        dlgChars.Text = "Start Address"
        dlgChars.Label2.Text = "Number of Chars to save"
        If dlgChars.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The argument order here is start address, start character, then count.
            FrmMain.m_oCharSet.SaveCharSetToMemory(dlgChars.m_nStartAddr, dlgChars.m_nStartChar, dlgChars.m_nChars)
            pbChar.Refresh()
        End If
    End Sub

End Class
