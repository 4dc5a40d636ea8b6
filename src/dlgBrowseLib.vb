' Lists the `*.lib` entries of a folder and shows the procedures each library describes, in one of
' two modes set through `IsFileOpen` before the dialog is shown. Loading fills the list from the
' saved library path. Clicking an entry records its path, and `LoadLibrary` parses the companion
' XML file into `m_Procedures` and the two address fields. `DisplayLibrary` then renders that
' state into the grid and text boxes. After OK, the caller reads `FileName` and `SafeFileName`,
' which hold whichever entry was clicked last.
Option Strict On
Option Explicit On

Imports System.Xml


Public Class dlgBrowseLib

    Private Const szFileExt As String = "*.lib"
    ''' <summary>
    ''' Created in the Load handler, so it exists before any click can reach `LoadLibrary`; it holds
    ''' `CProcedure` objects for the library currently shown.
    ''' </summary>
    Private m_Procedures As Collection

    Private m_szFilename As String
    Private m_szSafeFileName As String
    Private m_nStartAddress As Integer
    Private m_nVarBlockAddress As Integer
    ''' <summary>
    ''' Only this flag separates the two modes: it sets the title and height and decides whether
    ''' double-clicking accepts the dialog.
    ''' </summary>
    Private m_bIsFileOpen As Boolean


    Public ReadOnly Property SafeFileName() As String
        Get
            SafeFileName = m_szSafeFileName
        End Get
    End Property

    Public ReadOnly Property FileName() As String
        Get
            FileName = m_szFilename
        End Get
    End Property

    Public WriteOnly Property IsFileOpen() As Boolean
        Set(ByVal bOpen As Boolean)
            m_bIsFileOpen = bOpen
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting `DialogResult` to OK makes the caller's `ShowDialog` return OK, so it knows to
        ' read `FileName`.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, "VIC20PrgGen.chm", HelpNavigator.KeywordIndex, "open")
    End Sub

    Private Sub dlgBrowseLib_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_bIsFileOpen = True Then
            Me.Text = "Open Library"
            ' The open mode is 37 pixels taller than the browse mode.
            Me.Height = 396
        Else
            Me.Text = "Library Browser"
            Me.Height = 359
        End If

        txtPath.Text = My.Settings.cfgLibPath

        m_Procedures = New Collection

        ShowLibFiles()
    End Sub

    Private Sub btnChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChange.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtPath.Text = FolderBrowserDialog1.SelectedPath
            ShowLibFiles()
        End If
    End Sub

    Private Sub ShowLibFiles()
        Dim szFile As String
        Dim szDir As String

        If Not My.Computer.FileSystem.DirectoryExists(txtPath.Text) Then
            MsgBox("Please supply a valid directory path.", MsgBoxStyle.Exclamation, "Invalid Path")
            Exit Sub
        End If

        MatchResults.Items.Clear()

        ' The `*.lib` pattern also matches folders whose names end in `.lib`; these are listed
        ' first and wrapped in brackets.
        For Each szDir In My.Computer.FileSystem.GetDirectories(txtPath.Text, FileIO.SearchOption.SearchTopLevelOnly, szFileExt)
            MatchResults.Items.Add("[" & My.Computer.FileSystem.GetName(szDir) & "]")
        Next

        ' Bare file names are added, so `MatchResults_Click` must rebuild the full path from
        ' `txtPath`.
        For Each szFile In My.Computer.FileSystem.GetFiles(txtPath.Text, FileIO.SearchOption.SearchTopLevelOnly, szFileExt)
            MatchResults.Items.Add(My.Computer.FileSystem.GetName(szFile))
        Next
    End Sub

    Private Sub MatchResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MatchResults.DoubleClick
        ' Acceptance uses the file recorded by the preceding single click, and happens only in
        ' open mode with a non-empty list.
        If m_bIsFileOpen = True AndAlso MatchResults.Items.Count <> 0 Then
            OK_Button_Click(sender, e)
        End If
    End Sub

    Private Sub MatchResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchResults.Click

        If MatchResults.Items.Count <> 0 AndAlso MatchResults.SelectedItem IsNot Nothing Then
            ' The folder and the entry are joined with a backslash, for example `C:\libs` and
            ' `gfx.lib` give `C:\libs\gfx.lib`.
            m_szFilename = txtPath.Text & "\" & MatchResults.SelectedItem.ToString
            m_szSafeFileName = MatchResults.SelectedItem.ToString
            Trace.WriteLine(m_szFilename)

            If LoadLibrary() Then    ' If it's a directory, don't try to open it!
                DisplayLibrary()
            Else
                txtStartAddress.Text = ""
                txtVarBlockAddress.Text = ""
                dgLibDetails.Rows.Clear()
            End If
        End If
    End Sub

    Private Function LoadLibrary() As Boolean
        Dim szXMLFile As String
        Dim tmp As XmlTextReader
        Dim nProcedures As Integer
        Dim newProcedure As CProcedure
        Dim szNodeValue As String

        szXMLFile = m_szFilename
        ' `C:\libs\gfx.lib` becomes `C:\libs\gfx.xml`; the library's details are read from that
        ' file, not from the `.lib` itself.
        szXMLFile = IO.Path.ChangeExtension(szXMLFile, ".xml") ' Replace lib file extension with xml

        If Not IO.File.Exists(szXMLFile) Then
            LoadLibrary = False
            Exit Function
        End If
        tmp = New XmlTextReader(szXMLFile)
        ' With no resolver, external references in the XML are not fetched while reading.
        tmp.XmlResolver = Nothing

        ' Init variables
        nProcedures = 0
        szNodeValue = ""
        ' The previous library's procedures are discarded before this file is parsed.
        m_Procedures.Clear()

        newProcedure = New CProcedure

        Try
        Do While (tmp.Read)
            Select Case tmp.NodeType
                Case XmlNodeType.EndElement
                    ' A closing `procedure` tag stores the accumulated object and starts a fresh
                    ' one, so each procedure's child elements fill only its own entry.
                    If tmp.Name = "procedure" Then
                        m_Procedures.Add(newProcedure)  ' Add procedure to collection
                        newProcedure = New CProcedure
                    End If
                Case XmlNodeType.Element
                    If tmp.Name = "libname" Then
                    End If
                    If tmp.Name = "procname" Then
                        ' `ReadString` returns the text content of the current element.
                        newProcedure.szProcName = tmp.ReadString()
                    End If
                    If tmp.Name = "base_address" Then
                        ' Addresses are read as decimal text, and a non-numeric value throws from
                        ' CInt, so the library is treated as not loaded.
                        m_nStartAddress = CInt(tmp.ReadString())
                    End If
                    If tmp.Name = "param_address" Then
                        ' A number outside the `Integer` range throws `OverflowException`, which
                        ' is also caught below, so the load reports failure.
                        m_nVarBlockAddress = CInt(tmp.ReadString())
                    End If
                    If tmp.Name = "start_address" Then
                        newProcedure.nAddress = CInt(tmp.ReadString())
                    End If
                    If tmp.Name = "param" Then
                        ' Each `param` element appends one type code at the next free slot and
                        ' advances the count.
                        newProcedure.nParams(newProcedure.nParamCount) = CInt(tmp.ReadString())
                        newProcedure.nParamCount += 1
                    End If
            End Select
        Loop
        ' True is returned only when the whole file was read without one of the three caught
        ' exceptions.
        LoadLibrary = True
        Catch ex As XmlException
            LoadLibrary = False
        Catch ex As InvalidCastException
            LoadLibrary = False
        Catch ex As OverflowException
            LoadLibrary = False
        Finally
            ' The reader is closed on success and on every caught failure.
            tmp.Close()
        End Try
    End Function

    Private Sub DisplayLibrary()
        Dim nParam As Integer
        Dim szParams As String
        Dim newProcedure As CProcedure
        Dim szVdrRow() As String
        Dim cellStyleNormal, cellStyleAlt As DataGridViewCellStyle

        cellStyleNormal = New DataGridViewCellStyle
        With cellStyleNormal
            .BackColor = Color.Bisque
            .Font = New Font("Courier New", 8)
        End With

        cellStyleAlt = New DataGridViewCellStyle
        With cellStyleAlt
            .BackColor = Color.Beige
            .Font = New Font("Courier New", 8)
        End With

        dgLibDetails.RowsDefaultCellStyle = cellStyleNormal
        dgLibDetails.AlternatingRowsDefaultCellStyle = cellStyleAlt
        ' Headers use the grid's default font family, made bold at size 8.
        dgLibDetails.ColumnHeadersDefaultCellStyle.Font = New Font(dgLibDetails.DefaultCellStyle.Font.FontFamily, 8, FontStyle.Bold)

        dgLibDetails.Rows.Clear()
        szParams = ""
        For Each newProcedure In m_Procedures
            szParams = ""
            With dgLibDetails
                For nParam = 0 To newProcedure.nParamCount
                    ' Codes 1 to 4 become type names followed by a space; 0 and any other value
                    ' add nothing. For example, codes 1 and 3 give `Byte String `.
                    Select Case newProcedure.nParams(nParam)
                        Case 0
                            szParams += ""
                        Case 1
                            szParams += "Byte "
                        Case 2
                            szParams += "Word "
                        Case 3
                            szParams += "String "
                        Case 4
                            szParams += "Float "
                    End Select
                Next
                ' `X2` writes at least two hex digits, so 10 shows as `0A` and 4096 as `1000`.
                szVdrRow = New String() {newProcedure.szProcName, (newProcedure.nAddress).ToString("X2"), szParams}
                .Rows.Add(szVdrRow)
            End With
        Next

        ' The addresses keep the values set by the last load that contained them and are shown
        ' with a `$` prefix, for example 4096 as `$1000`.
        txtStartAddress.Text = "$" & (m_nStartAddress).ToString("X2")
        txtVarBlockAddress.Text = "$" & (m_nVarBlockAddress).ToString("X2")
    End Sub

End Class
