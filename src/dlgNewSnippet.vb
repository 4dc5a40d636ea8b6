''' <summary>
''' Collects a new code snippet from a description box, a code box and a set of category radio
''' buttons, and hands it to the caller through m_oSnippet. Each radio button's CheckedChanged
''' handler records its category in m_eType, and Load resets that to the miscellaneous type. The OK
''' handler checks that every "!n" label reference in the code points to a matching "!n" target
''' line. It then copies the text into a new CSnippet and closes with DialogResult OK. Cancel closes
''' with DialogResult Cancel and does not assign m_oSnippet.
''' </summary>
Public Class dlgNewSnippet

    ''' <summary>
    ''' The caller reads this after the dialog returns OK; within this class it is assigned only
    ''' once OK's checks pass.
    ''' </summary>
    Public m_oSnippet As CSnippet
    Private m_eType As SnippetTypes

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim I, j, nLine, nTemp, nLabel, nLines, nASC As Integer
        Dim sLine, sSrch As String
        Dim sCode() As String
        Dim bOK, bFound As Boolean
        bOK = True
        ' The empty-field checks only clear bOK, so the label scan below still runs and can show
        ' its own messages before the method gives up.
        If txtDescription.Text = "" Then
            MessageBox.Show("Please enter a description", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bOK = False
        End If
        If txtCode.Text = "" Then
            MessageBox.Show("Please enter some code, or Cancel to quit", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            bOK = False
        End If
        sCode = txtCode.Lines
        ' A resolved label number is 1000 + 10 * the target line's index, so a target on the fifth
        ' line (index 4) becomes 1040.
        nLine = 1000
        nTemp = 10
        nLines = txtCode.Lines.GetUpperBound(0) + 1
        'Check labels
        For I = 0 To nLines - 1
            sLine = Trim(sCode(I))
            ' The search starts at character 3, so a "!" in a line's first two characters, such as
            ' a target line's own "!n" marker, is not taken as a reference; any later "!" is.
            nASC = InStr(3, sLine, "!", CompareMethod.Binary)
            If nASC > 1 Then
                ' Up to two characters after the "!" go through Val, so "GOTO !3" gives 3, "GOTO
                ' !3:" gives 3 and "GOTO !12" gives 12, which fails the range check below.
                If nASC < Len(sLine) - 1 Then
                    nLabel = Val(sLine.Chars(nASC) & sLine.Chars(nASC + 1))
                ElseIf nASC < Len(sLine) Then
                    nLabel = Val(sLine.Chars(nASC))
                Else
                    nLabel = 0
                End If
                If nLabel < 1 Or nLabel > 9 Then
                    MessageBox.Show("Labels must be numbered 1 to 9", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    bOK = False
                    Exit Sub
                End If
                sSrch = "!" & nLabel
                bFound = False
                ' A target is a line whose first two characters, untrimmed, are "!" and the label
                ' digit; the first such line wins.
                For j = 0 To nLines - 1
                    sLine = sCode(j)
                    If sLine <> "" Then
                        If sLine.Chars(0) = "!" Then
                            If sSrch = "!" & sLine.Chars(1) Then
                                bFound = True
                                ' Every occurrence of "!n" in the referring line is replaced by
                                ' the computed number.
                                sCode(I) = Replace(sCode(I), sSrch, nLine + (j * nTemp))
                                Exit For
                            End If
                        End If
                    End If
                Next j
                If Not bFound Then
                    MessageBox.Show("Can't find target label (" & sSrch & ")", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    bOK = False
                    Exit Sub
                End If
            End If
        Next I
        If bOK Then
            m_oSnippet = New CSnippet
            With m_oSnippet
                .sDescription = txtDescription.Text
                sCode = txtCode.Lines
                ' Empty lines are not copied into sCodeLine, but nLines below still counts them,
                ' so line positions match those in the text box.
                For I = 0 To CInt(sCode.GetUpperBound(0))
                    If sCode(I) <> "" Then .sCodeLine(I) = sCode(I)
                Next I
                .nLines = sCode.GetUpperBound(0) + 1
                .eType = m_eType
            End With
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgNewSnippet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_eType = SnippetTypes.snpMisc
        optMisc.Checked = True
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to optSprites and sets the sprites type.
    ''' </summary>
    Private Sub optGraphics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSprites.CheckedChanged
        m_eType = SnippetTypes.snpSprites
    End Sub

    Private Sub optSound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSound.CheckedChanged
        m_eType = SnippetTypes.snpSound
    End Sub

    Private Sub optMisc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMisc.CheckedChanged
        m_eType = SnippetTypes.snpMisc
    End Sub

    Private Sub optCharacters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCharacters.CheckedChanged
        m_eType = SnippetTypes.snpCharacters
    End Sub
    Private Sub optHiRes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHiRes.CheckedChanged
        m_eType = SnippetTypes.snpHiRes
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        m_eType = SnippetTypes.snpMCode
    End Sub
End Class
