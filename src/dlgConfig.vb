''' <summary>
''' Runs a settings dialog that borrows the GroupBox1 panel of several separate page forms and hosts
''' one at a time, picked from ListView1, then copies values between those pages and My.Settings.
''' Load reloads the stored settings, fills every page, builds the tools, constants and screen-code
''' grids, and attaches handlers to the page controls. FormClosing detaches the same handlers so the
''' long-lived page instances do not collect duplicates across openings. Picking a list item calls
''' RemovePages and re-adds the matching panel at xPos, yPos. OK runs the field checks in a fixed
''' order, stops at the first failure, and only then writes every page back and saves; Cancel only
''' detaches the pages and closes.
''' </summary>
Public Class dlgConfig

    ''' <summary>
    ''' Client coordinates (180, 12) at which each borrowed page panel is placed, both at Load and
    ''' in ListView1_ItemSelectionChanged.
    ''' </summary>
    Private Const xPos As Integer = 180
    Private Const yPos As Integer = 12

    ''' <summary>
    ''' Reset in Load and set by chkTabbedMDI_Click when the checkbox differs from the stored value.
    ''' OK reads it only to show the restart notice; the checkbox itself is saved either way.
    ''' </summary>
    Private bChangedTabMDI As Boolean
    ''' <summary>
    ''' Reset in Load and recomputed in OK from the typed tab stop against the stored one. It only
    ''' decides whether the reopen notice is shown.
    ''' </summary>
    Private bChangedTabStops As Boolean
    ''' <summary>
    ''' Set only when the program font dialog is accepted. OK writes the program font name, colour
    ''' and size only while this is True, so opening the page without picking a font leaves the
    ''' stored font as it was.
    ''' </summary>
    Private m_bChangedPrgFont As Boolean
    ''' <summary>
    ''' Same gate as the program font flag, for the memory font written from MemFontDialog.
    ''' </summary>
    Private m_bChangedMemFont As Boolean
    ''' <summary>
    ''' optCustom_CheckedChanged takes no parameters, so VB wraps it in a relaxed-conversion stub to
    ''' fit EventHandler, and each new AddressOf would build a different delegate. Keeping this one
    ''' instance lets FormClosing's RemoveHandler detach exactly what Load attached.
    ''' </summary>
    Private ReadOnly m_ehCustomChanged As EventHandler = New EventHandler(AddressOf optCustom_CheckedChanged)
    ''' <summary>
    ''' This path is loaded from the stored setting in Load, replaced by btnSCodeLoad_Click, and
    ''' saved only when the custom source is checked on OK.
    ''' </summary>
    Private m_szCustomSource As String

    ''' <summary>
    ''' The checks form one If/ElseIf chain, so only the first failing field is reported and bOKFlag
    ''' stays False. Nothing reaches My.Settings unless every field check and ValidScreenCodes pass;
    ''' after that all pages are copied back, saved, and the dialog closes with OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bOKFlag As Boolean = True

        ' IsNumeric is tested first, so text like "abc" is rejected before Val runs; "16" passes
        ' IsNumeric but fails the minimum of 32.
        If Not IsNumeric(frmCfgGeneral.txtBuffSize.Text) OrElse Val(frmCfgGeneral.txtBuffSize.Text) < 32 Then
            MessageBox.Show("Enter a valid buffer size (>= 32)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bOKFlag = False
        Else
            ' The start address is parsed whichever start-address option is selected, so even with
            ' the default option the text must hold a valid address.
            Dim szTemp As String = Trim(frmCfgCodeGen.txtStartAddress.Text)
            Dim szEval As String = ""
            Dim iTemp As Integer = 0
            If szTemp.Length <> 0 Then
                Try
                    ' A leading "$" selects base 16, and Replace strips every "$" in the text, not
                    ' just the first. Example: "$C000" becomes "C000" and parses to 49152; "4096"
                    ' without the prefix parses as decimal 4096.
                    If szTemp.StartsWith("$") Then
                        szEval = szTemp.Replace("$", "")
                        iTemp = Convert.ToInt32(szEval, 16)
                    Else
                        iTemp = Convert.ToInt32(szTemp, 10)
                    End If
                Catch ex As Exception
                    ' Any parse error, such as "12G" in decimal or "XYZ" in hex, becomes -1 so the
                    ' range check below rejects it.
                    iTemp = -1
                End Try
                ' The accepted range is 0 to 65535 inclusive; "$10000" parses to 65536 and is
                ' rejected.
                If iTemp < 0 Or iTemp > 65535 Then
                    MessageBox.Show("Enter a valid code base (0-65000)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bOKFlag = False
                ElseIf Not IsNumeric(frmCfgEmuCtrl.txtDelay.Text) OrElse Val(frmCfgEmuCtrl.txtDelay.Text) < 0 Or Val(frmCfgEmuCtrl.txtDelay.Text) > 30 Then
                    MessageBox.Show("Enter a valid delay time (0-30)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bOKFlag = False
                ElseIf InStr(1, frmCfgEmuCtrl.txtEmuParams.Text, "%prg") = 0 Then
                    MessageBox.Show("There must be at least '%prg' in the emulator parameters", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bOKFlag = False
                ElseIf Len(frmCfgEmuCtrl.txtAuto.Text) > 12 Then
                    MessageBox.Show("The auto launch program name must be less than 9 characters", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bOKFlag = False
                ElseIf Len(Trim(frmCfgLibrary.txtLibPath.Text)) = 0 Then
                    MessageBox.Show("Enter a valid Library path)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bOKFlag = False
                ElseIf frmCfgLibrary.chkUseVarBlock.Checked = True AndAlso Len(Trim(frmCfgLibrary.txtVarBlockVar.Text)) = 0 Then
                    MessageBox.Show("Enter a valid Variable Block variable name", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bOKFlag = False
                ElseIf Not IsNumeric(frmCfgLibrary.txtTerminator.Text) OrElse Val(frmCfgLibrary.txtTerminator.Text) < 0 Or Val(frmCfgLibrary.txtTerminator.Text) > 255 Then
                    MessageBox.Show("Enter a valid String Terminator byte value (0-255)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bOKFlag = False

                ElseIf Not IsNumeric(frmCfgAssembler.txtTabStop.Text) OrElse Val(frmCfgAssembler.txtTabStop.Text) < 1 Or Val(frmCfgAssembler.txtTabStop.Text) > 50 Then
                    MessageBox.Show("Enter a valid Tab Stop Position (1-50)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bOKFlag = False
                Else
                    ' Compares the typed text with the stored tab stop, so "8" against a stored 8
                    ' gives False and no notice. Any other value sets the flag.
                    bChangedTabStops = Not CBool(frmCfgAssembler.txtTabStop.Text = My.Settings.cfgTabStop)
                    ' Screen codes are checked only after every field check passes. The two
                    ' notices below are shown whatever this returns, even when the dialog then
                    ' stays open.
                    bOKFlag = ValidScreenCodes()
                    If bChangedTabMDI = True Then
                        MessageBox.Show("The Tabbed MDI setting has been changed. " & vbCrLf & _
                            "VIC20PrgGen must be restarted for this to take effect.", _
                            My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    If bChangedTabStops = True Then
                        MessageBox.Show("The Tab Stop setting has been changed. " & vbCrLf & _
                            "You must close and re-open any assembler source windows for this to take effect.", _
                            My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                ' Reached when the trimmed start address is empty.
                MessageBox.Show("Enter a valid code base (0-65000)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bOKFlag = False
            End If
        End If

        If bOKFlag = True Then
            ' emulator tab
            My.Settings.cfgCodeBase = frmCfgCodeGen.txtStartAddress.Text
            My.Settings.cfgEmuPath = frmCfgEmuCtrl.txtEmuPath.Text
            My.Settings.cfgTempDir = frmCfgEmuCtrl.txtTempPath.Text
            My.Settings.cfgEmuParams = frmCfgEmuCtrl.txtEmuParams.Text
            My.Settings.cfgAutoPrg = frmCfgEmuCtrl.txtAuto.Text
            My.Settings.cfgKillEmu = frmCfgEmuCtrl.chkKillEmu.Checked
            ' CInt rounds fractional text: "2.5" becomes 2 under banker's rounding and "2.6"
            ' becomes 3.
            My.Settings.cfgLaunchDelay = CInt(frmCfgEmuCtrl.txtDelay.Text)

            ' code gen tab
            My.Settings.cfgCommentUCase = frmCfgCodeGen.chkUppercaseREM.Checked
            My.Settings.cfgClearStatus = frmCfgCodeGen.chkClearStatus.Checked
            My.Settings.cfgQuotesUCase = frmCfgCodeGen.chkForceQuote.Checked
            My.Settings.cfgGenBASICOutput = frmCfgCodeGen.chkBASICOutput.Checked
            My.Settings.cfgSaveBASICRam = frmCfgCodeGen.chkAllBASICRAM.Checked

            ' The expansion radios map to codes 0 to 4, the same codes Load's Select Case reads
            ' back. If none is checked, cfgExpansion keeps its previous value.
            If frmCfgCodeGen.optNoExpansion.Checked Then
                My.Settings.cfgExpansion = 0
            End If
            If frmCfgCodeGen.opt3KExpansion.Checked Then
                My.Settings.cfgExpansion = 1
            End If
            If frmCfgCodeGen.opt8KExpansion.Checked Then
                My.Settings.cfgExpansion = 2
            End If
            If frmCfgCodeGen.opt16KExpansion.Checked Then
                My.Settings.cfgExpansion = 3
            End If
            If frmCfgCodeGen.opt24KExpansion.Checked Then
                My.Settings.cfgExpansion = 4
            End If
            If frmCfgCodeGen.optDefaultStartAddress.Checked Then
                My.Settings.cfgUseDefaultStartAddress = True
            Else
                My.Settings.cfgUseDefaultStartAddress = False
            End If

            ' program import tab
            My.Settings.cfgUCImport = frmCfgPrgImport.chkUpperCase.Checked
            My.Settings.cfgAddSpace = frmCfgPrgImport.chkAddSpace.Checked
            ' This value is read from the Screen Codes page, and Load uses it to choose between
            ' optMultRight and optMultLeft there.
            My.Settings.cfgCodeFormatRight = frmCfgScreenCodes.optMultRight.Checked

            ' general tab
            My.Settings.cfgConfirmLoad = frmCfgGeneral.chkConfirmLoad.Checked
            My.Settings.cfgSmartComment = frmCfgGeneral.chkSmartComment.Checked
            My.Settings.cfgTabbedMDI = frmCfgGeneral.chkTabbedMDI.Checked
            My.Settings.cfgConfirmExit = frmCfgGeneral.chkConfirmExit.Checked

            ' Written only if a font was accepted this session. The size is rounded by CInt, so
            ' 9.75 points is stored as 10.
            If m_bChangedPrgFont = True Then
                My.Settings.cfgFontName = frmCfgGeneral.FontDialog1.Font
                My.Settings.cfgFontColour = frmCfgGeneral.FontDialog1.Color
                My.Settings.cfgFontSize = CInt(frmCfgGeneral.FontDialog1.Font.SizeInPoints)
            End If
            If m_bChangedMemFont = True Then
                My.Settings.cfgMemFontName = frmCfgGeneral.MemFontDialog.Font
                My.Settings.cfgMemFontColour = frmCfgGeneral.MemFontDialog.Color
                My.Settings.cfgMemFontSize = CInt(frmCfgGeneral.MemFontDialog.Font.SizeInPoints)
            End If
            ' The IsNumeric and >= 32 check above guarantees this conversion gets a numeric value
            ' of at least 32.
            My.Settings.cfgBuffSize = CInt(frmCfgGeneral.txtBuffSize.Text)
            My.Settings.cfgMaxOnStart = frmCfgGeneral.chkMaxEditor.Checked

            ' assembler tab
            My.Settings.cfgIncStartAddr = frmCfgAssembler.chkIncludeAddress.Checked
            My.Settings.cfgShowDisAss = frmCfgAssembler.chkShowDisassembly.Checked
            My.Settings.cfgGenAssyOutput = frmCfgAssembler.chkAssyOutput.Checked
            My.Settings.cfgShowAssyTooltip = frmCfgAssembler.chkToolTip.Checked
            My.Settings.cfgAutoIndent = frmCfgAssembler.chkAutoIndent.Checked
            My.Settings.cfgTabStop = CInt(frmCfgAssembler.txtTabStop.Text)

            ' libraries
            My.Settings.cfgLibPath = frmCfgLibrary.txtLibPath.Text
            My.Settings.cfgUseVarBlockVar = frmCfgLibrary.chkUseVarBlock.Checked
            My.Settings.cfgVarBlockVar = frmCfgLibrary.txtVarBlockVar.Text
            ' Stores the terminator as a Byte; the 0 to 255 check above keeps this in range.
            My.Settings.cfgTermByte = CByte(frmCfgLibrary.txtTerminator.Text)
            My.Settings.cfgAddTerminator = frmCfgLibrary.ChkAddTerminator.Checked

            ' screen codes
            SaveScreenCodes()
            ' Codes 0, 1 and 2 match the Select Case in Load. Only the custom choice also rewrites
            ' the source file path.
            If frmCfgScreenCodes.optTOK64.Checked Then My.Settings.cfgScreenCodeSource = 0
            If frmCfgScreenCodes.optBasText.Checked Then My.Settings.cfgScreenCodeSource = 1
            ' m_szCustomSource holds the stored file unless the Load button picked another one.
            If frmCfgScreenCodes.optCustom.Checked Then
                My.Settings.cfgScreenCodeSource = 2
                My.Settings.cfgScreenCodeSourceFile = m_szCustomSource
            End If

            ' tools tab
            SaveToolsConfig()

            ' constants tab
            SaveConstantsConfig()

            ' SaveScreenCodes, SaveToolsConfig and SaveConstantsConfig each call Save on their
            ' own; this final call writes the remaining values set above.
            My.Settings.Save()

            ' Detaches the borrowed page panels before closing so the next Load can host them
            ' again.
            RemovePages()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Nothing is copied back here. Values the option click handlers wrote straight into
    ''' My.Settings, such as cfgParamMethod, stay in memory until the next Load calls Reload.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        RemovePages()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgConfig_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
    End Sub

    ''' <summary>
    ''' Mirrors the AddHandler calls in Load, LoadToolsConfig and LoadConstantsConfig. The page
    ''' forms outlive this dialog, so without these removals each later opening would add another
    ''' copy and one click would run the handler several times.
    ''' </summary>
    Private Sub dlgConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With frmCfgEmuCtrl
            RemoveHandler .btnEmuPath.Click, AddressOf btnEmuPath_Click
            RemoveHandler .btnPrgDir.Click, AddressOf btnPrgDir_Click
            RemoveHandler .ComboBox1.SelectedIndexChanged, AddressOf ComboBox1_SelectedIndexChanged
        End With
        With frmCfgGeneral
            RemoveHandler .chkTabbedMDI.Click, AddressOf chkTabbedMDI_Click
            RemoveHandler .btnFont.Click, AddressOf btnFont_Click
        End With
        With frmCfgCodeGen
            RemoveHandler .optCustom.Click, AddressOf optCustom_Click
            ' Must pass the stored m_ehCustomChanged instance; a new AddressOf here would not
            ' match the delegate Load attached.
            RemoveHandler .optCustom.CheckedChanged, m_ehCustomChanged
        End With
        With frmCfgGeneral
            RemoveHandler .btnMemFont.Click, AddressOf btnMem_Font_Click
        End With
        With frmCfgLibrary
            RemoveHandler .btnLibPath.Click, AddressOf btnLibPath_Click
            RemoveHandler .optVarBlock.Click, AddressOf optVarBlock_Click
            RemoveHandler .optList.Click, AddressOf optList_Click
            RemoveHandler .optNoParams.Click, AddressOf optNoParams_Click
            RemoveHandler .chkUseVarBlock.Click, AddressOf chkUseVarBlock_click
        End With
        With frmConstants
            RemoveHandler .btnAddCst.Click, AddressOf btnAddConstant_Click
            RemoveHandler .btnDeleteCst.Click, AddressOf btnDeleteConstant_Click
        End With
        With frmCfgTools
            RemoveHandler .btnAdd.Click, AddressOf btnAdd_Click
            RemoveHandler .btnDelete.Click, AddressOf btnDelete_Click
        End With
        With frmCfgScreenCodes
            RemoveHandler .optBasText.Click, AddressOf optBasText_Click
            RemoveHandler .optTOK64.Click, AddressOf optTOK64_Click
            RemoveHandler .optCustom.Click, AddressOf optCustom_Click
            RemoveHandler .btnLoad.Click, AddressOf btnSCodeLoad_Click
        End With
    End Sub

    ''' <summary>
    ''' Pages are detached and settings reloaded first so every control is filled from stored values
    ''' rather than leftovers of an earlier opening. Handlers are attached only after each page's
    ''' controls are set, so the assignments made here do not trigger them. Load ends by selecting
    ''' Code Generation, which runs ListView1_ItemSelectionChanged.
    ''' </summary>
    Private Sub dlgConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iItem As Integer
        Dim iSub As Integer
        Dim dgwCellStyle As DataGridViewCellStyle
        Dim dgwCellStyleAlt As DataGridViewCellStyle

        RemovePages()
        ' Reload discards unsaved in-memory setting changes, such as a cfgParamMethod written by
        ' an option click in a cancelled session.
        My.Settings.Reload()

        With ListView1
            .Clear()
            .Items.Add("Assembler")
            .Items.Add("Code Generation")
            .Items.Add("Emulator Control")
            .Items.Add("General")
            .Items.Add("Constants")
            .Items.Add("Screen Codes")
            .Items.Add("Tools")
        End With

        With frmCfgEmuCtrl
            .txtEmuPath.Text = My.Settings.cfgEmuPath
            .txtTempPath.Text = My.Settings.cfgTempDir
            .txtAuto.Text = My.Settings.cfgAutoPrg
            .txtDelay.Text = CStr(My.Settings.cfgLaunchDelay)
            .chkKillEmu.Checked = My.Settings.cfgKillEmu
            .txtEmuParams.Text = My.Settings.cfgEmuParams
            ' Reads the Code Generation radios as they stand at this point, before that page is
            ' filled below. ListView1_ItemSelectionChanged recomputes the same text each time
            ' Emulator Control is shown.
            If frmCfgCodeGen.optNoExpansion.Checked Then
                .txtMemCfg.Text = " -memory none"
            End If
            If frmCfgCodeGen.opt3KExpansion.Checked Then
                .txtMemCfg.Text = " -memory 3k"
            End If
            If frmCfgCodeGen.opt8KExpansion.Checked Then
                .txtMemCfg.Text = " -memory 8k"
            End If
            If frmCfgCodeGen.opt16KExpansion.Checked Then
                .txtMemCfg.Text = " -memory 16k"
            End If
            If frmCfgCodeGen.opt24KExpansion.Checked Then
                .txtMemCfg.Text = " -memory 24k"
            End If

            AddHandler .btnEmuPath.Click, AddressOf btnEmuPath_Click
            AddHandler .btnPrgDir.Click, AddressOf btnPrgDir_Click
            AddHandler .ComboBox1.SelectedIndexChanged, AddressOf ComboBox1_SelectedIndexChanged
        End With

        With frmCfgCodeGen
            .txtCodeBase.Text = My.Settings.cfgCodeBase
            .chkUppercaseREM.Checked = My.Settings.cfgCommentUCase
            .chkForceQuote.Checked = My.Settings.cfgQuotesUCase
            .chkClearStatus.Checked = My.Settings.cfgClearStatus
            .chkBASICOutput.Checked = My.Settings.cfgGenBASICOutput
            .chkAllBASICRAM.Checked = My.Settings.cfgSaveBASICRam
            ' Both txtCodeBase and txtStartAddress receive the stored code base. OK later saves it
            ' from txtStartAddress.
            .txtStartAddress.Text = My.Settings.cfgCodeBase
            ' The box is disabled first and enabled below only for the custom start-address
            ' option, because the CheckedChanged handler is not attached yet.
            .txtStartAddress.Enabled = False
            If My.Settings.cfgUseDefaultStartAddress Then
                .optDefaultStartAddress.Checked = True
                .txtStartAddress.Enabled = False
                .optCustom.Checked = False
            Else
                .txtStartAddress.Enabled = True
                .optDefaultStartAddress.Checked = False
                .optCustom.Checked = True
            End If
            Select Case My.Settings.cfgExpansion
                Case 0
                    .optNoExpansion.Checked = True
                Case 1
                    .opt3KExpansion.Checked = True
                Case 2
                    .opt8KExpansion.Checked = True
                Case 3
                    .opt16KExpansion.Checked = True
                Case 4
                    .opt24KExpansion.Checked = True
            End Select

            ' Attached only after the radios are set, so those assignments do not run
            ' optCustom_CheckedChanged.
            AddHandler .optCustom.CheckedChanged, m_ehCustomChanged
        End With

        With frmCfgGeneral
            .chkSmartComment.Checked = My.Settings.cfgSmartComment
            .chkConfirmLoad.Checked = My.Settings.cfgConfirmLoad
            .chkTabbedMDI.Checked = My.Settings.cfgTabbedMDI

            .txtFontName.Text = My.Settings.cfgFontName.Name
            .txtFontSize.Text = My.Settings.cfgFontSize.ToString
            .txtMemFontName.Text = My.Settings.cfgMemFontName.Name
            .txtMemFontSize.Text = My.Settings.cfgMemFontSize.ToString

            .txtBuffSize.Text = CStr(My.Settings.cfgBuffSize)
            .chkMaxEditor.Checked = My.Settings.cfgMaxOnStart
            .chkConfirmExit.Checked = My.Settings.cfgConfirmExit
            AddHandler .chkTabbedMDI.Click, AddressOf chkTabbedMDI_Click
            bChangedTabMDI = False
            AddHandler .btnFont.Click, AddressOf btnFont_Click
            AddHandler .btnMemFont.Click, AddressOf btnMem_Font_Click
        End With

        With frmCfgPrgImport
            .chkUpperCase.Checked = My.Settings.cfgUCImport
            .chkAddSpace.Checked = My.Settings.cfgAddSpace
        End With

        ' screen code grid view
        dgwCellStyle = New DataGridViewCellStyle
        ' Two styles give alternating row colours; LoadToolsConfig and LoadConstantsConfig repeat
        ' the same setup for their grids.
        With dgwCellStyle
            .BackColor = Color.Bisque
            .Font = New Font("Courier New", 8)
        End With
        dgwCellStyleAlt = New DataGridViewCellStyle
        With dgwCellStyleAlt
            .BackColor = Color.Beige
            .Font = New Font("Courier New", 8)
        End With

        With frmCfgScreenCodes
            .GridCodes.RowsDefaultCellStyle = dgwCellStyle
            .GridCodes.AlternatingRowsDefaultCellStyle = dgwCellStyleAlt
            .GridCodes.ColumnHeadersDefaultCellStyle.Font = New Font(.GridCodes.DefaultCellStyle.Font.FontFamily, 8, FontStyle.Bold)
            .GridCodes.Rows.Clear()
            ' cfgScreenCodes and cfgScreenCodeStrings are parallel collections read at the same
            ' index. The strings collection must have at least as many entries as the codes.
            For iSub = 0 To My.Settings.cfgScreenCodes.Count - 1
                With .GridCodes
                    Dim myrow() As String = {My.Settings.cfgScreenCodes(iSub), My.Settings.cfgScreenCodeStrings(iSub)}
                    .Rows.Add(myrow)
                End With
            Next iSub
            If My.Settings.cfgCodeFormatRight = True Then
                .optMultRight.Checked = True
            Else
                .optMultLeft.Checked = True
            End If
            ' The load button starts disabled and is enabled only when the custom source is
            ' selected, matching optCustom_Click.
            .btnLoad.Enabled = False
            ' The stored path is kept even when another source is selected, so if custom is chosen
            ' on OK without loading a file, the old path is written back.
            m_szCustomSource = My.Settings.cfgScreenCodeSourceFile
            Select Case My.Settings.cfgScreenCodeSource
                Case 0
                    .optTOK64.Checked = True
                Case 1
                    .optBasText.Checked = True
                Case 2
                    .optCustom.Checked = True
                    .btnLoad.Enabled = True
            End Select

            AddHandler .optBasText.Click, AddressOf optBasText_Click
            AddHandler .optTOK64.Click, AddressOf optTOK64_Click
            AddHandler .optCustom.Click, AddressOf optCustom_Click
            AddHandler .btnLoad.Click, AddressOf btnSCodeLoad_Click

        End With

        With frmCfgAssembler
            .chkIncludeAddress.Checked = My.Settings.cfgIncStartAddr
            .chkShowDisassembly.Checked = My.Settings.cfgShowDisAss
            .chkAssyOutput.Checked = My.Settings.cfgGenAssyOutput
            .chkToolTip.Checked = My.Settings.cfgShowAssyTooltip
            .chkAutoIndent.Checked = My.Settings.cfgAutoIndent
            .txtTabStop.Text = CStr(My.Settings.cfgTabStop)
        End With
        bChangedTabStops = False

        LoadToolsConfig()

        LoadConstantsConfig()

        With frmCfgLibrary
            .txtLibPath.Text = My.Settings.cfgLibPath
            ' Codes 1, 2 and 3 are the ones the three option click handlers write. For case 1, the
            ' terminator controls are enabled only when cfgAddTerminator is set; otherwise they
            ' are left as they are.
            Select Case My.Settings.cfgParamMethod
                Case 1
                    .optVarBlock.Checked = True
                    If My.Settings.cfgAddTerminator = True Then
                        .txtTerminator.Enabled = True
                        .ChkAddTerminator.Enabled = True
                    End If
                Case 2
                    .optList.Checked = True
                    .txtTerminator.Enabled = False
                    .ChkAddTerminator.Enabled = False
                Case 3
                    .optNoParams.Checked = True
                    .txtTerminator.Enabled = False
                    .ChkAddTerminator.Enabled = False
            End Select
            If My.Settings.cfgUseVarBlockVar = True Then
                .chkUseVarBlock.Checked = True
                .txtVarBlockVar.Enabled = True
            Else
                .chkUseVarBlock.Checked = False
                .txtVarBlockVar.Enabled = False
            End If
            ' The variable name is shown upper-cased, and OK saves it in that form unless edited.
            .txtVarBlockVar.Text = My.Settings.cfgVarBlockVar.ToUpper
            .ChkAddTerminator.Checked = My.Settings.cfgAddTerminator
            .txtTerminator.Text = My.Settings.cfgTermByte.ToString
            AddHandler .btnLibPath.Click, AddressOf btnLibPath_Click
            AddHandler .optVarBlock.Click, AddressOf optVarBlock_Click
            AddHandler .optList.Click, AddressOf optList_Click
            AddHandler .optNoParams.Click, AddressOf optNoParams_Click
            AddHandler .chkUseVarBlock.Click, AddressOf chkUseVarBlock_click
        End With

        ' Hosts the Code Generation page at once; item 1 selected below is the same page.
        Me.Controls.Add(frmCfgCodeGen.GroupBox1)
        With frmCfgCodeGen.GroupBox1
            .Location = New System.Drawing.Point(xPos, yPos)
        End With

        For iSub = 0 To ListView1.Items.Count
            ListView1.Items.Item(iItem).Selected = False
        Next
        ' Index 1 is "Code Generation", the second item added. Selecting it raises
        ' ItemSelectionChanged, which removes this panel and adds it again.
        ListView1.Items.Item(1).Selected = True
        ListView1.Select()

        ' Both font flags are cleared last, so only font picks made after Load count on OK.
        m_bChangedPrgFont = False
        m_bChangedMemFont = False

    End Sub

    ''' <summary>
    ''' The dialog opens on the stored font and colour, not on an earlier unsaved pick. On
    ''' acceptance only the text boxes and m_bChangedPrgFont change; My.Settings is written on OK.
    ''' The Sleep blocks the UI thread for one second.
    ''' </summary>
    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmCfgGeneral.FontDialog1.ShowColor = True
        frmCfgGeneral.FontDialog1.FontMustExist = True
        frmCfgGeneral.FontDialog1.Font = My.Settings.cfgFontName
        frmCfgGeneral.FontDialog1.Color = My.Settings.cfgFontColour
        If frmCfgGeneral.FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            frmCfgGeneral.txtFontName.Text = frmCfgGeneral.FontDialog1.Font.Name
            frmCfgGeneral.txtFontSize.Text = frmCfgGeneral.FontDialog1.Font.SizeInPoints.ToString
            m_bChangedPrgFont = True
            System.Threading.Thread.Sleep(1000)
        End If

    End Sub

    ''' <summary>
    ''' Works like btnFont_Click but for MemFontDialog and m_bChangedMemFont, starting from the
    ''' stored memory font and colour.
    ''' </summary>
    Private Sub btnMem_Font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmCfgGeneral.MemFontDialog.ShowColor = True
        frmCfgGeneral.MemFontDialog.FontMustExist = True
        frmCfgGeneral.MemFontDialog.Font = My.Settings.cfgMemFontName
        frmCfgGeneral.MemFontDialog.Color = My.Settings.cfgMemFontColour
        If frmCfgGeneral.MemFontDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            frmCfgGeneral.txtMemFontName.Text = frmCfgGeneral.MemFontDialog.Font.Name
            frmCfgGeneral.txtMemFontSize.Text = frmCfgGeneral.MemFontDialog.Font.SizeInPoints.ToString
            m_bChangedMemFont = True
            System.Threading.Thread.Sleep(1000)
        End If

    End Sub

    ''' <summary>
    ''' Compares the new state with the stored setting, so toggling the box twice clears the flag
    ''' and no restart notice appears.
    ''' </summary>
    Private Sub chkTabbedMDI_Click(ByVal sender As Object, ByVal e As EventArgs)
        If frmCfgGeneral.chkTabbedMDI.Checked = My.Settings.cfgTabbedMDI Then
            bChangedTabMDI = False
        Else
            bChangedTabMDI = True
        End If
    End Sub

    ''' <summary>
    ''' The name box is enabled only while the checkbox is ticked; OK requires a name only in that
    ''' case.
    ''' </summary>
    Private Sub chkUseVarBlock_click(ByVal sender As Object, ByVal e As EventArgs)
        If frmCfgLibrary.chkUseVarBlock.Checked = True Then
            frmCfgLibrary.txtVarBlockVar.Enabled = True
        Else
            frmCfgLibrary.txtVarBlockVar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Attached to CheckedChanged through m_ehCustomChanged. The start address is editable only
    ''' while the custom option is checked.
    ''' </summary>
    Private Sub optCustom_CheckedChanged()
        If frmCfgCodeGen.optCustom.Checked = True Then
            frmCfgCodeGen.txtStartAddress.Enabled = True
        Else
            frmCfgCodeGen.txtStartAddress.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' These three handlers write cfgParamMethod at click time rather than on OK. The value is
    ''' saved by any later Save and discarded by the Reload in Load if never saved.
    ''' </summary>
    Private Sub optVarBlock_Click(ByVal sender As Object, ByVal e As EventArgs)
        My.Settings.cfgParamMethod = 1
    End Sub

    Private Sub optList_Click(ByVal sender As Object, ByVal e As EventArgs)
        My.Settings.cfgParamMethod = 2
    End Sub

    Private Sub optNoParams_Click(ByVal sender As Object, ByVal e As EventArgs)
        My.Settings.cfgParamMethod = 3
    End Sub

    ''' <summary>
    ''' The picked executable only goes into the text box; it reaches My.Settings on OK. The dialog
    ''' is owned by FrmMain and starts in My Documents.
    ''' </summary>
    Private Sub btnEmuPath_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim myPath As New OpenFileDialog
        Dim myFileName As String

        myPath.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        myPath.Filter = "Executable Files (*.exe)|*.exe"

        If myPath.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK Then
            myFileName = myPath.FileName
            frmCfgEmuCtrl.txtEmuPath.Text = myFileName
        End If

    End Sub

    ''' <summary>
    ''' FolderBrowserDialog1 is shared with btnLibPath_Click, so it opens with the folder last
    ''' chosen in either one. Cancel leaves the text box unchanged.
    ''' </summary>
    Private Sub btnPrgDir_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim szTemp As String
        Dim dlResult As DialogResult

        dlResult = FolderBrowserDialog1.ShowDialog()
        If dlResult = Windows.Forms.DialogResult.OK Then
            szTemp = FolderBrowserDialog1.SelectedPath
            frmCfgEmuCtrl.txtTempPath.Text = szTemp
        End If

    End Sub

    ''' <summary>
    ''' Fills the library path box, which OK requires to be non-blank after trimming.
    ''' </summary>
    Private Sub btnLibPath_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim szTemp As String
        Dim dlResult As DialogResult

        dlResult = FolderBrowserDialog1.ShowDialog()
        If dlResult = Windows.Forms.DialogResult.OK Then
            szTemp = FolderBrowserDialog1.SelectedPath
            frmCfgLibrary.txtLibPath.Text = szTemp
        End If

    End Sub

    ''' <summary>
    ''' Each preset replaces the whole parameter text; any other index leaves it unchanged. Index 1,
    ''' for example, gives "%prg -autorun".
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Select Case frmCfgEmuCtrl.ComboBox1.SelectedIndex
            Case 0
                frmCfgEmuCtrl.txtEmuParams.Text = "%prg"
            Case 1
                frmCfgEmuCtrl.txtEmuParams.Text = "%prg -autorun"
            Case 2
                frmCfgEmuCtrl.txtEmuParams.Text = "-autoload %prg"
        End Select

    End Sub

    ''' <summary>
    ''' Each row's string must be 1 to 10 characters with exactly one "{" and one "}". The first bad
    ''' row shows an error naming its code and returns False, and later rows are not checked.
    ''' </summary>
    Private Function ValidScreenCodes() As Boolean

        Dim iCode As Integer
        Dim szHold As String
        Dim szCode As String
        Dim szString As String
        Dim iChar As Integer
        Dim iLeft As Integer
        Dim iRight As Integer

        For iCode = 0 To frmCfgScreenCodes.GridCodes.Rows.Count - 1
            ' CStr of an empty cell's Nothing gives "", which then fails the length check.
            szCode = CStr(frmCfgScreenCodes.GridCodes.Rows(iCode).Cells(0).Value)
            szString = CStr(frmCfgScreenCodes.GridCodes.Rows(iCode).Cells(1).Value)
            iLeft = 0
            iRight = 0

            If Len(szString) > 10 Or Len(szString) = 0 Then
                szHold = """" & szCode & """ code string is wrong length (1-8)"
                MessageBox.Show(szHold, My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            For iChar = 0 To Len(szString) - 1
                If CStr(szString.Chars(iChar)) = "{" Then iLeft += 1
                If CStr(szString.Chars(iChar)) = "}" Then iRight += 1
            Next iChar

            ' Only counts are checked, not order: "{RVS}" passes, "}x{" also passes, and "{A}{B}"
            ' fails with two of each.
            If iLeft <> 1 Or iRight <> 1 Then
                szHold = """" & szCode & """ code string has invalid braces."
                MessageBox.Show(szHold, My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Next iCode

        Return True ' valid

    End Function

    ''' <summary>
    ''' Rebuilds the three parallel lists from scratch in grid row order. Skipping the new-entry
    ''' placeholder keeps a blank entry out, and each kept row adds one item to every list, so
    ''' indexes stay aligned for LoadConstantsConfig.
    ''' </summary>
    Private Sub SaveConstantsConfig()

        Dim iVal As Integer

        My.Settings.cfgCstNames.Clear()
        My.Settings.cfgCstDescription.Clear()
        My.Settings.cfgCstValues.Clear()

        With frmConstants.dgConstants
            For iVal = 0 To .Rows.Count - 1
                If Not .Rows(iVal).IsNewRow Then
                    My.Settings.cfgCstNames.Add(CStr(.Rows(iVal).Cells(0).Value))
                    My.Settings.cfgCstValues.Add(CStr(.Rows(iVal).Cells(1).Value))
                    My.Settings.cfgCstDescription.Add(CStr(.Rows(iVal).Cells(2).Value))
                End If
            Next iVal
        End With

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Rebuilds the three tool lists in grid order, with one item per committed row. Blank or
    ''' whitespace-only parameters are stored as "&lt;NULL&gt;": "   " is saved as "&lt;NULL&gt;"
    ''' and LoadToolsConfig shows it again as "".
    ''' </summary>
    Private Sub SaveToolsConfig()

        Dim iTool As Integer

        My.Settings.cfgTools.Clear()
        My.Settings.cfgExes.Clear()
        My.Settings.cfgParams.Clear()

        With frmCfgTools.dgTools
            For iTool = 0 To .Rows.Count - 1
                If Not .Rows(iTool).IsNewRow Then
                    My.Settings.cfgTools.Add(CStr(.Rows(iTool).Cells(0).Value))
                    My.Settings.cfgExes.Add(CStr(.Rows(iTool).Cells(1).Value))
                    If Trim(CStr(.Rows(iTool).Cells(2).Value)) = "" Then
                        My.Settings.cfgParams.Add("<NULL>")
                    Else
                        My.Settings.cfgParams.Add(CStr(.Rows(iTool).Cells(2).Value))
                    End If
                End If
            Next iTool
        End With

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Reloads settings, then fills the grid from three parallel lists, showing a "&lt;NULL&gt;"
    ''' description as blank. The empty Catch means that if the lists differ in length, filling
    ''' stops at the first missing index, keeps the rows already added, and Load carries on.
    ''' </summary>
    Private Sub LoadConstantsConfig()

        Dim iValue As Integer
        Dim szDescription As String
        Dim dgwCellStyle As DataGridViewCellStyle
        Dim dgwCellStyleAlt As DataGridViewCellStyle
        Dim myrow() As String

        ' Constants grid view
        dgwCellStyle = New DataGridViewCellStyle
        With dgwCellStyle
            .BackColor = Color.Bisque
            .Font = New Font("Courier New", 8)
        End With
        dgwCellStyleAlt = New DataGridViewCellStyle
        With dgwCellStyleAlt
            .BackColor = Color.Beige
            .Font = New Font("Courier New", 8)
        End With

        With frmConstants
            .dgConstants.RowsDefaultCellStyle = dgwCellStyle
            .dgConstants.AlternatingRowsDefaultCellStyle = dgwCellStyleAlt
            ' The header font family is taken from the tools grid's default cell style.
            .dgConstants.ColumnHeadersDefaultCellStyle.Font = New Font(frmCfgTools.dgTools.DefaultCellStyle.Font.FontFamily, 8, FontStyle.Bold)
            .dgConstants.Rows.Clear()

            My.Settings.Reload()
            Try
                For iValue = 0 To My.Settings.cfgCstNames.Count - 1
                    With .dgConstants
                        If My.Settings.cfgCstDescription(iValue) = "<NULL>" Then
                            szDescription = ""
                        Else
                            szDescription = My.Settings.cfgCstDescription(iValue)
                        End If
                        myrow = New String() {My.Settings.cfgCstNames(iValue), My.Settings.cfgCstValues(iValue), szDescription}
                        .Rows.Add(myrow)
                    End With
                Next iValue
            Catch ex As Exception
            End Try
            AddHandler .btnAddCst.Click, AddressOf btnAddConstant_Click
            AddHandler .btnDeleteCst.Click, AddressOf btnDeleteConstant_Click
        End With

    End Sub

    ''' <summary>
    ''' Fills the tools grid from cfgTools, cfgExes and cfgParams read at the same index, so the
    ''' three lists must have equal length. "&lt;NULL&gt;" parameters are shown as blank.
    ''' </summary>
    Private Sub LoadToolsConfig()

        Dim iTool As Integer
        Dim szParams As String
        Dim dgwCellStyle As DataGridViewCellStyle
        Dim dgwCellStyleAlt As DataGridViewCellStyle
        Dim myrow() As String

        ' tool grid view
        dgwCellStyle = New DataGridViewCellStyle
        With dgwCellStyle
            .BackColor = Color.Bisque
            .Font = New Font("Courier New", 8)
        End With
        dgwCellStyleAlt = New DataGridViewCellStyle
        With dgwCellStyleAlt
            .BackColor = Color.Beige
            .Font = New Font("Courier New", 8)
        End With

        With frmCfgTools
            .dgTools.RowsDefaultCellStyle = dgwCellStyle
            .dgTools.AlternatingRowsDefaultCellStyle = dgwCellStyleAlt
            .dgTools.ColumnHeadersDefaultCellStyle.Font = New Font(frmCfgTools.dgTools.DefaultCellStyle.Font.FontFamily, 8, FontStyle.Bold)
            .dgTools.Rows.Clear()

            For iTool = 0 To My.Settings.cfgTools.Count - 1
                With .dgTools
                    If My.Settings.cfgParams(iTool) = "<NULL>" Then
                        szParams = ""
                    Else
                        szParams = My.Settings.cfgParams(iTool)
                    End If
                    myrow = New String() {My.Settings.cfgTools(iTool), My.Settings.cfgExes(iTool), szParams}
                    .Rows.Add(myrow)
                End With
            Next iTool

            AddHandler .btnAdd.Click, AddressOf btnAdd_Click
            AddHandler .btnDelete.Click, AddressOf btnDelete_Click
        End With

    End Sub

    ''' <summary>
    ''' Writes only column 1 back into cfgScreenCodeStrings by row index; the codes column is not
    ''' saved. This relies on the rows keeping the order Load added them in.
    ''' </summary>
    Private Sub SaveScreenCodes()

        Dim iCode As Integer

        With frmCfgScreenCodes.GridCodes
            For iCode = 0 To .Rows.Count - 1
                My.Settings.cfgScreenCodeStrings(iCode) = CStr(.Rows(iCode).Cells(1).Value)
            Next iCode
        End With

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Reads the default dlgAddTool instance's public fields after OK. A "&lt;NULL&gt;" parameter
    ''' is shown blank, and SaveToolsConfig turns blank back into "&lt;NULL&gt;".
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim szParams As String

        If dlgAddTool.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With frmCfgTools.dgTools
                If dlgAddTool.m_szParams = "<NULL>" Then
                    szParams = ""
                Else
                    szParams = dlgAddTool.m_szParams
                End If
                Dim myrow() As String = {dlgAddTool.m_szTool, dlgAddTool.m_szExe, szParams}
                .Rows.Add(myrow)
            End With
        End If

    End Sub

    ''' <summary>
    ''' A new dlgAddConstant is created on each click, so its fields start fresh. The row is added
    ''' exactly as returned.
    ''' </summary>
    Private Sub btnAddConstant_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim dlgAdd As New dlgAddConstant

        If dlgAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With frmConstants.dgConstants
                Dim myrow() As String = {dlgAdd.m_szConstant, dlgAdd.m_szValue, dlgAdd.m_szDescription}
                .Rows.Add(myrow)
            End With
        End If

    End Sub

    Private Sub btnDeleteConstant_Click(ByVal sender As Object, ByVal e As EventArgs)
        If MessageBox.Show("Delete this Constant?", My.Settings.cfgAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' can't delete a blank row
            If frmConstants.dgConstants.CurrentRow.IsNewRow = False Then
                ' DataGridView raises InvalidOperationException when asked to remove the
                ' uncommitted placeholder row, hence the IsNewRow test.
                frmConstants.dgConstants.Rows.Remove(frmConstants.dgConstants.CurrentRow)
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
        If MessageBox.Show("Delete this Tool?", My.Settings.cfgAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' can't delete a blank row
            If frmCfgTools.dgTools.CurrentRow.IsNewRow = False Then
                frmCfgTools.dgTools.Rows.Remove(frmCfgTools.dgTools.CurrentRow)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the compiled help file at the keyword index entry "General", whichever page is shown.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, "VIC20PrgGen.chm", HelpNavigator.KeywordIndex, "General")

    End Sub

    ''' <summary>
    ''' These three handlers only toggle the load button; the selected source is read from the radio
    ''' states on OK.
    ''' </summary>
    Private Sub optBasText_Click(ByVal sender As Object, ByVal e As EventArgs)
        frmCfgScreenCodes.btnLoad.Enabled = False
    End Sub

    Private Sub optTOK64_Click(ByVal sender As Object, ByVal e As EventArgs)
        frmCfgScreenCodes.btnLoad.Enabled = False
    End Sub

    Private Sub optCustom_Click(ByVal sender As Object, ByVal e As EventArgs)
        frmCfgScreenCodes.btnLoad.Enabled = True
    End Sub

    ''' <summary>
    ''' Only records the chosen path; the file is not opened here. Cancelling the picker keeps the
    ''' previous path.
    ''' </summary>
    Private Sub btnSCodeLoad_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim myPath As New OpenFileDialog

        myPath.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        myPath.Filter = "Screen Code Files (*.scd)|*.scd"

        If myPath.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK Then
            m_szCustomSource = myPath.FileName
        End If

    End Sub

    ''' <summary>
    ''' The page is chosen by the item text in .NET's ListViewItem.ToString form "ListViewItem:
    ''' {Assembler}" (built here, as Mono's ToString leaves out the braces), so each case must
    ''' match an item name added in Load exactly. This event also
    ''' fires when an item is deselected; the Count check skips that half.
    ''' </summary>
    Private Sub ListView1_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged

        Dim myItem As ListViewItem
        Dim myString As String

        If Me.ListView1.SelectedItems.Count <> 0 Then
            myItem = Me.ListView1.SelectedItems.Item(0)
            myString = "ListViewItem: {" & myItem.Text & "}"

            ' Clears whichever page was hosted so only the selected one remains. A name with no
            ' matching case leaves the page area empty.
            RemovePages()

            Select Case myString
                Case "ListViewItem: {Assembler}"
                    Me.Controls.Add(frmCfgAssembler.GroupBox1)
                    With frmCfgAssembler.GroupBox1
                        .Location = New System.Drawing.Point(xPos, yPos)
                    End With
                    ' BringToFront keeps the panel above any dialog control that overlaps the same
                    ' area.
                    frmCfgAssembler.GroupBox1.BringToFront()
                Case "ListViewItem: {Code Generation}"
                    Me.Controls.Add(frmCfgCodeGen.GroupBox1)
                    With frmCfgCodeGen.GroupBox1
                        .Location = New System.Drawing.Point(xPos, yPos)
                    End With
                    frmCfgCodeGen.GroupBox1.BringToFront()
                Case "ListViewItem: {Emulator Control}"
                    Me.Controls.Add(frmCfgEmuCtrl.GroupBox1)
                    With frmCfgEmuCtrl.GroupBox1
                        .Location = New System.Drawing.Point(xPos, yPos)
                    End With
                    ' The memory flag is recomputed from the Code Generation radios each time this
                    ' page is shown: choosing 16K there gives " -memory 16k". If no radio is
                    ' checked, the previous text stays.
                    If frmCfgCodeGen.optNoExpansion.Checked Then
                        frmCfgEmuCtrl.txtMemCfg.Text = " -memory none"
                    End If
                    If frmCfgCodeGen.opt3KExpansion.Checked Then
                        frmCfgEmuCtrl.txtMemCfg.Text = " -memory 3k"
                    End If
                    If frmCfgCodeGen.opt8KExpansion.Checked Then
                        frmCfgEmuCtrl.txtMemCfg.Text = " -memory 8k"
                    End If
                    If frmCfgCodeGen.opt16KExpansion.Checked Then
                        frmCfgEmuCtrl.txtMemCfg.Text = " -memory 16k"
                    End If
                    If frmCfgCodeGen.opt24KExpansion.Checked Then
                        frmCfgEmuCtrl.txtMemCfg.Text = " -memory 24k"
                    End If
                    frmCfgEmuCtrl.GroupBox1.BringToFront()
                Case "ListViewItem: {General}"
                    Me.Controls.Add(frmCfgGeneral.GroupBox1)
                    With frmCfgGeneral.GroupBox1
                        .Location = New System.Drawing.Point(xPos, yPos)
                    End With
                    frmCfgGeneral.GroupBox1.BringToFront()
                Case "ListViewItem: {Screen Codes}"
                    Me.Controls.Add(frmCfgScreenCodes.GroupBox1)
                    With frmCfgScreenCodes.GroupBox1
                        .Location = New System.Drawing.Point(xPos, yPos)
                    End With
                    frmCfgScreenCodes.GroupBox1.BringToFront()
                Case "ListViewItem: {Tools}"
                    Me.Controls.Add(frmCfgTools.GroupBox1)
                    With frmCfgTools.GroupBox1
                        .Location = New System.Drawing.Point(xPos, yPos)
                    End With
                    frmCfgTools.GroupBox1.BringToFront()
                Case "ListViewItem: {Constants}"
                    Me.Controls.Add(frmConstants.GroupBox1)
                    With frmConstants.GroupBox1
                        .Location = New System.Drawing.Point(xPos, yPos)
                    End With
                    frmConstants.GroupBox1.BringToFront()

            End Select
        End If

    End Sub

    ''' <summary>
    ''' ControlCollection.Remove ignores a control that is not a child, so this can run whichever
    ''' page, or none, is hosted. Invalidate repaints the area the panel left.
    ''' </summary>
    Private Sub RemovePages()

        Me.Controls.Remove(frmCfgAssembler.GroupBox1)
        Me.Controls.Remove(frmCfgCodeGen.GroupBox1)
        Me.Controls.Remove(frmCfgEmuCtrl.GroupBox1)
        Me.Controls.Remove(frmCfgGeneral.GroupBox1)
        Me.Controls.Remove(frmCfgScreenCodes.GroupBox1)
        Me.Controls.Remove(frmCfgTools.GroupBox1)
        Me.Controls.Remove(frmConstants.GroupBox1)

        Me.Invalidate()

    End Sub

End Class
