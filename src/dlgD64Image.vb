''' <summary>
''' Lets the user pick one program from a disk image and returns its import file name. The
''' constructor stores the image name. Load passes that name to cD64Image.GetPRGImage, lists its
''' directory in lstD64 and shows the disk name in upper case. OK asks the same cD64Image instance
''' for the selected program and copies its import file name into m_szD64ImportFileName, which
''' GetImportFileName returns.
''' </summary>
Public Class dlgD64Image
    Private m_o64Image As New cD64Image
    Private m_szImageName As String
    Public m_szD64ImportFileName As String
    Public Sub New(ByVal szImageName As String)
        MyBase.New()
        'This call is required by the windows form designer
        InitializeComponent()

        m_szImageName = szImageName
    End Sub

    ' OK Button clicked.
    ' Verify the user actually chose something.
    '
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An index of -1 means nothing is selected, so the dialog stays open.
        If lstD64.SelectedIndex = -1 Then
            MessageBox.Show("Select a program, or cancel.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        ' The zero-based list index is passed plus one, so the first entry goes as 1.
        m_o64Image.GetProgram(lstD64.SelectedIndex + 1)
        m_szD64ImportFileName = m_o64Image.m_szD64ImportFileName

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is Nothing unless OK completed with a selection, since only that handler sets the
    ''' field.
    ''' </summary>
    Public Function GetImportFileName() As String
        Return m_szD64ImportFileName
    End Function

    ' Cancel...
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub dlgD64Image_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_o64Image.GetPRGImage(m_szImageName)
        m_o64Image.DisplayDirectory(lstD64)
        txtD64Image.Text = m_o64Image.GetDiskImageName.ToUpper()
    End Sub
End Class
