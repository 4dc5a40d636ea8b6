''' <summary>
''' Lets the user pick one colour from a grid of sixteen swatches and reports the pick as a
''' Constants.SPColours value. The Load handler paints each PictureBox a fixed colour. Each swatch's
''' Click handler first calls ClearAll, then gives that swatch a raised border and stores its enum
''' value in m_eSPColour. The caller reads SpriteColour after ShowDialog and should check
''' DialogResult, since the OK and Cancel buttons only set that result and close the form.
''' </summary>
Public Class dlgPalette
    ''' <summary>
    ''' Holds the last swatch clicked. It is set only by the swatch Click handlers, so if none is
    ''' clicked it keeps the field's default value. Cancel does not reset it either.
    ''' </summary>
    Private m_eSPColour As Constants.SPColours

    ''' <summary>
    ''' Returns the stored enum widened to Integer, so callers receive the underlying enum number
    ''' rather than a Color.
    ''' </summary>
    Public ReadOnly Property SpriteColour() As Integer
        Get
            Return m_eSPColour
        End Get
    End Property
    ''' <summary>
    ''' Setting DialogResult before Close is what makes ShowDialog return OK to the caller. The
    ''' selection itself was already stored by the swatch click.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Returns Cancel but leaves m_eSPColour unchanged, so SpriteColour still reports the last
    ''' swatch clicked. Callers must ignore it unless the result was OK.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' The colour given to PictureBoxN here must match the enum member stored by PictureBoxN_Click
    ''' below, because nothing else ties the two together. For example, PictureBox9 is painted
    ''' Orange and its handler stores SPColourOrange. Reordering one list without the other would
    ''' show one colour but return another.
    ''' </summary>
    Private Sub dlgPalette_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBox1.BackColor = Color.Black
        PictureBox2.BackColor = Color.White
        PictureBox3.BackColor = Color.Red
        PictureBox4.BackColor = Color.Cyan
        PictureBox5.BackColor = Color.Purple
        PictureBox6.BackColor = Color.Green
        PictureBox7.BackColor = Color.Blue
        PictureBox8.BackColor = Color.Yellow
        PictureBox9.BackColor = Color.Orange
        PictureBox10.BackColor = Color.Brown
        PictureBox11.BackColor = Color.OrangeRed
        PictureBox12.BackColor = Color.DarkGray
        PictureBox13.BackColor = Color.Gray
        PictureBox14.BackColor = Color.LightGreen
        PictureBox15.BackColor = Color.LightBlue
        PictureBox16.BackColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' Each of the sixteen swatch handlers repeats this pattern. ClearAll runs first so that
    ''' exactly one swatch shows the Fixed3D border afterwards. Clicking the same swatch twice
    ''' simply clears it and re-marks it, leaving the stored value unchanged.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Call ClearAll()
        PictureBox1.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourBlack

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Call ClearAll()
        PictureBox2.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourWhite
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Call ClearAll()
        PictureBox3.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourRed
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Call ClearAll()
        PictureBox4.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourCyan
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Call ClearAll()
        PictureBox5.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourPurple
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Call ClearAll()
        PictureBox6.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourGreen
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Call ClearAll()
        PictureBox7.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourBlue
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        Call ClearAll()
        PictureBox8.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourYellow
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        Call ClearAll()
        PictureBox9.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourOrange
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        Call ClearAll()
        PictureBox10.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourBrown
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        Call ClearAll()
        PictureBox11.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourOrangeRed

    End Sub

    Private Sub PictureBox12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        Call ClearAll()
        PictureBox12.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourDarkGray

    End Sub

    Private Sub PictureBox13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Call ClearAll()
        PictureBox13.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourGray

    End Sub

    Private Sub PictureBox14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        Call ClearAll()
        PictureBox14.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourLightGreen

    End Sub

    Private Sub PictureBox15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        Call ClearAll()
        PictureBox15.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourLightBlue

    End Sub

    ''' <summary>
    ''' This is the last swatch, and it follows the same clear, mark and store steps as the others.
    ''' </summary>
    Private Sub PictureBox16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        Call ClearAll()
        PictureBox16.BorderStyle = BorderStyle.Fixed3D
        m_eSPColour = Constants.SPColours.SPColourLightGray

    End Sub

    ''' <summary>
    ''' Removes the border from all sixteen swatches so that the caller can mark the single new
    ''' selection. Nothing is marked when the dialog first loads, because this border is the only
    ''' visual cue of the current choice.
    ''' </summary>
    Private Sub ClearAll()
        PictureBox1.BorderStyle = BorderStyle.None
        PictureBox2.BorderStyle = BorderStyle.None
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None
        PictureBox6.BorderStyle = BorderStyle.None
        PictureBox7.BorderStyle = BorderStyle.None
        PictureBox8.BorderStyle = BorderStyle.None
        PictureBox9.BorderStyle = BorderStyle.None
        PictureBox10.BorderStyle = BorderStyle.None
        PictureBox11.BorderStyle = BorderStyle.None
        PictureBox12.BorderStyle = BorderStyle.None
        PictureBox13.BorderStyle = BorderStyle.None
        PictureBox14.BorderStyle = BorderStyle.None
        PictureBox15.BorderStyle = BorderStyle.None
        PictureBox16.BorderStyle = BorderStyle.None
    End Sub

End Class
