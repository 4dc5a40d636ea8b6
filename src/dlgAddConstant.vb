''' <summary>
''' Modal dialog that collects a constant's name, value and description. It rejects a blank name, or
''' one whose first character is not an ASCII letter, and keeps the dialog open. On OK it exposes
''' the trimmed entries through public fields. Callers should read those fields only when the result
''' is OK, since Cancel leaves them unchanged.
''' </summary>
Public Class dlgAddConstant

    Public m_szConstant As String
    Public m_szValue As String
    Public m_szDescription As String
    Public m_nType As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim bOK As Boolean = True

        If Trim(txtConstant.Text) = "" Then
            Windows.Forms.MessageBox.Show("Enter a Constant name", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bOK = False
        End If

        ' Test for a valid name
        If bOK Then
            ' Chars(0) cannot go out of range because the blank check above guarantees a non-space
            ' character, e.g. " 9abc" trims to "9abc" and is rejected on '9'.
            Dim cFirst As Char = Trim(txtConstant.Text).Chars(0)

            Select Case cFirst
                Case "a"c To "z"c, "A"c To "Z"c
                    ' If started with proper character then nothing needs to happen
                Case Else
                    Windows.Forms.MessageBox.Show("The constant name must start with 'a' to 'z'", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    bOK = False
            End Select
        End If

        If bOK Then

            ' Assign valies
            m_szConstant = Trim(txtConstant.Text)
            m_szValue = Trim(txtValue.Text)
            m_szDescription = Trim(txtDescription.Text)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dlgAddConstant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtConstant.Text = ""
        txtValue.Text = ""
        txtDescription.Text = ""

    End Sub
End Class
