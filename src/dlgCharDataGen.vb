''' <summary>
''' A dialog that gathers settings for generating character data lines: the start line number and
''' increment, whether to cover all characters or only a given code range, the letter case, output
''' formatting and whether to add a REM. Load fills the boxes either from the active program
''' window's next line number or from fixed defaults. The option handlers enable the matching
''' controls and update the flag fields as the user clicks. OK validates the text boxes, copies the
''' numbers into the fields and closes with DialogResult.OK. The caller then reads the choices
''' through the public properties.
''' </summary>
Public Class dlgCharDataGen
    ''' <summary>
    ''' True when the all-characters option is chosen, in which case OK skips every character-range
    ''' check.
    ''' </summary>
    Private m_bUseModded As Boolean
    Private m_bUpperCase As Boolean
    ''' <summary>
    ''' Start and end character codes are only validated when m_bUseModded is False, but OK copies
    ''' them either way; in all-characters mode they hold whatever the disabled boxes contain (0 and
    ''' 60 after Load).
    ''' </summary>
    Private m_nStartChar As Integer
    Private m_nEndChar As Integer
    Private m_nStartLine As Integer
    Private m_nLineInc As Integer
    Private m_bFormatOutput As Boolean
    Private m_bAddREM As Boolean

    ''' <summary>
    ''' Program text box handed in by the constructor before the designer controls are built.
    ''' </summary>
    Private m_txtProgram As TextBox


    Public Property LineInc() As Integer
        Get
            Return m_nLineInc
        End Get
        Set(ByVal Value As Integer)
            m_nLineInc = Value
        End Set
    End Property

    Public Property StartLine() As Integer
        Get
            Return m_nStartLine
        End Get
        Set(ByVal Value As Integer)
            m_nStartLine = Value
        End Set
    End Property

    Public Property EndChar() As Integer
        Get
            Return m_nEndChar
        End Get
        Set(ByVal Value As Integer)
            m_nEndChar = Value
        End Set
    End Property

    Public Property StartChar() As Integer
        Get
            Return m_nStartChar
        End Get
        Set(ByVal Value As Integer)
            m_nStartChar = Value
        End Set
    End Property
    Public Property AddREM() As Boolean
        Get
            Return m_bAddREM
        End Get
        Set(ByVal Value As Boolean)
            m_bAddREM = Value
        End Set
    End Property

    Public Property UseModded() As Boolean
        Get
            Return m_bUseModded
        End Get
        Set(ByVal Value As Boolean)
            m_bUseModded = Value
        End Set
    End Property

    Public Property UpperCase() As Boolean
        Get
            Return m_bUpperCase
        End Get
        Set(ByVal Value As Boolean)
            m_bUpperCase = Value
        End Set
    End Property

    Public Property FormatOutput() As Boolean
        Get
            Return m_bFormatOutput
        End Get
        Set(ByVal Value As Boolean)
            m_bFormatOutput = Value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim bDataOK As Boolean = True

        If (TxtStart.Text = "") Or Val(TxtStart.Text) < 0 Or Val(TxtStart.Text) > 65535 Then
            MessageBox.Show("Enter a valid start line number (0-65000)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bDataOK = False
        End If

        If (TxtIncrement.Text = "") Or Val(TxtIncrement.Text) < 1 Or Val(TxtIncrement.Text) > 100 Then
            MessageBox.Show("Enter a valid line number increment (1-100)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bDataOK = False
        End If

        ' Range checks apply only in include mode, because the boxes are disabled when all
        ' characters are generated.
        If m_bUseModded = False Then
            Dim bStartOK As Boolean = True
            Dim bEndOK As Boolean = True

            If (txtStartChar.Text = "") Or Val(txtStartChar.Text) < 0 Or Val(txtStartChar.Text) > 255 Then
                MessageBox.Show("Enter a valid start character number (0-255)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bDataOK = False
                bStartOK = False
            End If

            If (txtEndChar.Text = "") Or Val(txtEndChar.Text) < 0 Or Val(txtEndChar.Text) > 255 Then
                MessageBox.Show("Enter a valid end character number (0-255)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bDataOK = False
                bEndOK = False
            End If

            ' The order is compared only when both boxes parsed in range, so one bad box gives one
            ' message rather than two. Equal values fail too: 65 and 65 is rejected.
            If bStartOK = True And bEndOK = True Then
                If Val(txtStartChar.Text) >= Val(txtEndChar.Text) Then
                    MessageBox.Show("The Start character must be before the End character", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bDataOK = False
                End If
            End If
        End If

        ' Each failed check shows its own message box and the dialog stays open, so the user can
        ' correct the input and press OK again.
        If bDataOK = True Then
            ' CInt rounds halves to even, so a typed "10.5" is stored as 10 and "11.5" as 12.
            m_nStartChar = CInt(Val(txtStartChar.Text))
            m_nEndChar = CInt(Val(txtEndChar.Text))
            m_nStartLine = CInt(Val(TxtStart.Text))
            m_nLineInc = CInt(Val(TxtIncrement.Text))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub


    Private Sub dlgCharDataGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nNextInc As Integer
        Dim nNextStart As Integer


        ' If the active child is not a frmProgram, the ?. yields Nothing, the comparison is
        ' Nothing, and If treats that as False, so the 1000/10 defaults are used.
        If TryCast(FrmMain.ActiveMdiChild, frmProgram)?.GetNextLineNumberAndIncrement(nNextStart, nNextInc) = True Then
            TxtStart.Text = CStr(nNextStart)
            TxtIncrement.Text = CStr(nNextInc)
        Else
            TxtStart.Text = "1000"
            TxtIncrement.Text = "10"
        End If

        ' The GroupBox3 options are offered only when the main form's ProgramMode is 1.
        If My.Forms.FrmMain.ProgramMode = 1 Then
            GroupBox3.Enabled = True
        Else
            GroupBox3.Enabled = False
        End If

        txtStartChar.Text = "0"
        txtEndChar.Text = "60"
        ' The dialog opens in all-characters mode with the range boxes and case options disabled,
        ' and formatting and REM turned off.
        chkGenDataAll.Checked = True
        m_bUseModded = True
        txtStartChar.Enabled = False
        txtEndChar.Enabled = False
        chkUpper.Enabled = False
        chkLower.Enabled = False
        m_bFormatOutput = False
        m_bAddREM = False
        chkFormat.Checked = False
        chkAddREM.Checked = False


    End Sub

    Private Sub chkGenDataInclude_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGenDataInclude.CheckedChanged
        txtStartChar.Enabled = True
        txtEndChar.Enabled = True
        chkUpper.Enabled = True
        ' Checking chkUpper here also runs its handler, so uppercase becomes the default whenever
        ' include mode is entered.
        chkUpper.Checked = True
        chkLower.Enabled = True
        m_bUseModded = False
    End Sub

    Private Sub chkGenDataAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGenDataAll.CheckedChanged
        txtStartChar.Enabled = False
        txtEndChar.Enabled = False
        chkUpper.Enabled = False
        chkLower.Enabled = False
        m_bUseModded = True
    End Sub

    ''' <summary>
    ''' The case flag follows whichever case control last changed state, set True by chkUpper and
    ''' False by chkLower, without reading Checked.
    ''' </summary>
    Private Sub chkUpper_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpper.CheckedChanged
        m_bUpperCase = True
    End Sub

    Private Sub chkLower_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLower.CheckedChanged
        m_bUpperCase = False
    End Sub

    Private Sub chkFormat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFormat.CheckedChanged
        m_bFormatOutput = chkFormat.Checked
    End Sub

    Private Sub chkAddREM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAddREM.CheckedChanged
        m_bAddREM = chkAddREM.Checked
    End Sub

    Public Sub New(ByVal txtProgram As TextBox)

        ' The text box is stored before InitializeComponent, so it is already set when the
        ' designer-built controls come up.
        m_txtProgram = txtProgram

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
