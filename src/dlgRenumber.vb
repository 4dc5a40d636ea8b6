''' <summary>
''' Collects a start line and an increment for renumbering. Load fills both boxes with 10. OK parses
''' both into the backing fields of StartLine and LineInc, then range-checks them. The dialog closes
''' with OK only when both values pass; otherwise it shows one message per failing value and stays
''' open.
''' </summary>
Public Class dlgRenumber

    Private m_nStartLine As Int32
    Private m_nLineInc As Int32

    Public Property StartLine() As Integer
        Get
            Return m_nStartLine
        End Get
        Set(ByVal value As Integer)
            m_nStartLine = value
        End Set
    End Property

    Public Property LineInc() As Integer
        Get
            Return m_nLineInc
        End Get
        Set(ByVal value As Integer)
            m_nLineInc = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bAllOK As Boolean = True


        ' The magnitude check keeps CInt from overflowing, so "3000000000" falls to -1. CInt
        ' rounds fractions, so "12.7" becomes 13.
        If IsNumeric(TxtStart.Text) AndAlso Math.Abs(CDbl(TxtStart.Text)) < Int32.MaxValue Then
            m_nStartLine = CInt(TxtStart.Text)
        Else
            ' -1 marks unreadable or out-of-range text so the range check below rejects it.
            m_nStartLine = -1
        End If

        If IsNumeric(TxtIncrement.Text) AndAlso Math.Abs(CDbl(TxtIncrement.Text)) < Int32.MaxValue Then
            m_nLineInc = CInt(TxtIncrement.Text)
        Else
            m_nLineInc = -1
        End If


        ' The start line must fit 0 to 65535 (&HFFFF). Text such as "-5" parses but is rejected
        ' here.
        If (m_nStartLine < 0 Or m_nStartLine > &HFFFF) Then
            MessageBox.Show("Enter a valid start line number (0-65535)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bAllOK = False
        End If

        ' The increment must be 1 to 100, so "0" is rejected along with the -1 marker.
        If (m_nLineInc < 1 Or m_nLineInc > 100) Then
            MessageBox.Show("Enter a valid line number increment (1-100)", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bAllOK = False
        End If

        ' Both messages can appear from one click; without OK the form stays open for correction.
        If bAllOK Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TxtStart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtStart.TextChanged

    End Sub

    ''' <summary>
    ''' The boxes always start at 10, whatever StartLine or LineInc held before the form was shown.
    ''' </summary>
    Private Sub dlgRenumber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtStart.Text = "10"
        TxtIncrement.Text = "10"
        HelpProvider1.SetHelpString(Me.TxtStart, "Start line unmber")

    End Sub
End Class
