''' <summary>
''' Builds a BASIC loader listing from a collection of program objects and shows it in a text box,
''' where it can be copied to the clipboard or saved as an ASCII .bas file. The constructor stores
''' the collection and applies font and buffer settings, and the Load handler then generates the
''' text. A single program gets fixed line numbers 10–60 with DATA lines from 100. Several programs
''' get one run of line numbers from 20 in steps of 10, with END last.
''' </summary>
Public Class frmPreview
    ''' <summary>
    ''' Replaced by the constructor argument. Collection items are 1-based, so the first program is
    ''' m_CPrgs(1).
    ''' </summary>
    Public m_CPrgs As Collection = New Collection

    Sub New(ByVal m_cPrograms As Collection)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_CPrgs = m_cPrograms

        ' set font options
        txtPreview.Font = My.Settings.cfgMemFontName
        txtPreview.ForeColor = My.Settings.cfgMemFontColour

        ' set buffer limit
        txtPreview.MaxLength = CInt((My.Settings.cfgBuffSize * 1024))
    End Sub

    Private Sub frmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim n10 As Integer, nCount As Integer, nLine As Integer
        Dim sData As String

        Dim p As cPrg

        ' Check if there's a single program or is the Loader is to be generated
        If m_CPrgs.Count = 1 Then
            ' This is a single program. Don't link the loader, but set SA appropriately
            txtPreview.Text = "10 REM GENERATED M/C LOADER" & vbCrLf

            With txtPreview
                .Text += "20 SA=" & m_CPrgs(1).m_nStartAddress & vbCrLf
                .Text += "30 FOR N=0 TO " & m_CPrgs(1).m_nSize - 1 & vbCrLf
                .Text += "40 READ A%:POKE SA+N,A%:NEXT N" & vbCrLf
                .Text += "50 SYS SA" & vbCrLf
                .Text += "60 END" & vbCrLf
            End With

            n10 = 100 'first line number for data
            nCount = 1  'keeps track of where we are in the line
            sData = ""
            'iterate through the data
            For i = 0 To m_CPrgs(1).m_nSize - 1
                If nCount = 1 Then
                    sData = CStr(n10) & " DATA " & m_CPrgs(1).m_byBuffer(i)
                    n10 += 10
                Else
                    If nCount <> 8 Then
                        sData &= "," & m_CPrgs(1).m_byBuffer(i)
                    Else
                        sData &= "," & m_CPrgs(1).m_byBuffer(i) & vbCrLf
                        txtPreview.Text += sData
                        nCount = 0
                    End If
                End If
                nCount += 1
            Next

            ' nCount is 1 only when the last line was already flushed. Otherwise the partial line
            ' is appended here, without a trailing line break.
            If nCount <> 1 Then txtPreview.Text += sData
        Else
            ' Generated loader. multiple programs to load
            txtPreview.Text = "10 REM GENERATED M/C LOADER"

            n10 = 20
            nLine = 0

            ' True means the text does not end with a line break, so the next SA or END line must
            ' be preceded by one. It starts True because the REM line has no break.
            Dim bIsNewLine As Boolean = True
            For Each p In m_CPrgs
                If bIsNewLine Then
                    txtPreview.Text += vbCrLf & CStr(n10) & " SA=" & p.m_nStartAddress & vbCrLf
                Else
                    txtPreview.Text += CStr(n10) & " SA=" & p.m_nStartAddress & vbCrLf
                End If

                n10 += 10

                txtPreview.Text += CStr(n10) & " FOR N=0 TO " & (p.m_nSize - 1) & vbCrLf
                n10 += 10

                txtPreview.Text += CStr(n10) & " READ A%:POKE SA+N,A%:NEXT N" & vbCrLf
                n10 += 10

                nCount = 1  'keeps track of where we are in the line
                sData = ""
                'iterate through the data
                For i = 0 To p.m_nSize - 1
                    ' Set for every byte and cleared only when a full eight-byte line has just
                    ' been flushed with its break. A program of size 0 leaves the previous value
                    ' in place.
                    bIsNewLine = True
                    If nCount = 1 Then
                        'start a new DATA line
                        sData = CStr(n10) & " DATA " & p.m_byBuffer(i)
                        n10 += 10
                    Else
                        If nCount <> 8 Then
                            sData &= "," & p.m_byBuffer(i)
                        Else
                            sData &= "," & p.m_byBuffer(i) & vbCrLf
                            txtPreview.Text += sData
                            nCount = 0
                            bIsNewLine = False
                        End If
                    End If
                    nCount += 1
                Next

                If nCount <> 1 Then txtPreview.Text += sData
            Next

            If bIsNewLine Then
                txtPreview.Text += vbCrLf & CStr(n10) & " END" & vbCrLf
            Else
                txtPreview.Text += CStr(n10) & " END" & vbCrLf
            End If
        End If

        ' Leaves the caret at the top with nothing selected.
        txtPreview.SelectionStart = 0
        txtPreview.SelectionLength = 0
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        'select everything..
        txtPreview.SelectionStart = 0
        ' Selects all the text, because Copy only places the current selection on the clipboard.
        txtPreview.SelectionLength = txtPreview.TextLength
        'and copy it to CB
        txtPreview.Copy()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dlgSave As New SaveFileDialog

        dlgSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        dlgSave.Filter = "BASIC Files (*.bas)|*.bas|All Files (*.*)|*.*"

        If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' ASCII encoding writes any non-ASCII character as '?'.
            System.IO.File.WriteAllText(dlgSave.FileName, txtPreview.Text, System.Text.Encoding.ASCII)
        End If
    End Sub

    ''' <summary>
    ''' Fixed pixel offsets keep the text box filling the form and the two buttons placed along its
    ''' bottom-right edge.
    ''' </summary>
    Private Sub frmPreview_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        txtPreview.Width = Me.Width - 15
        txtPreview.Height = Me.Height - 75
        btnSave.Left = Me.Width - 87
        btnCopy.Left = btnSave.Left - 80
        btnSave.Top = Me.Height - 70
        btnCopy.Top = btnSave.Top
    End Sub

    Private Sub DumpPrgDetails()

    End Sub
End Class
