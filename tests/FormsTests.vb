Imports System.Drawing
Imports System.Reflection

''' <summary>
''' The memory window, the Screen Code Builder and Find / Find Next in a program window.
''' </summary>
Public Class FormsTests

    ' The program's own default instance of a form (FrmMain, dlgFind), as the forms use them.
    Private Shared Function DefaultForm(Of T As Form)() As T
        Dim oForms As Object = GetType(FrmMain).Assembly.GetType("VIC20PrgGen.My.MyProject") _
            .GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return CType(oForms.GetType().GetProperty(GetType(T).Name).GetValue(oForms), T)
    End Function

    <Fact>
    Public Sub MemoryWindowShowsTheBytesAsRowsOfSixteen()
        Dim oMain As FrmMain = DefaultForm(Of FrmMain)()
        oMain.m_oMemory.SetOrClear(&H1000, &H100F, 0)
        oMain.m_oMemory.SetOrClear(&H1001, &H1002, &H41)
        oMain.m_frmMemoryChild = New frmMemory
        oMain.m_frmMemoryChild.Show()
        oMain.m_frmMemoryChild.DisplayMemory()

        Dim asRows As ListBox.ObjectCollection = CType(oMain.m_frmMemoryChild.Controls("lstMemory"), ListBox).Items
        Assert.Equal(4096, asRows.Count)
        Assert.Equal("1000  00 41 41 00 00 00 00 00 00 00 00 00 00 00 00 00  .AA.............", asRows(&H100))
        Assert.StartsWith("FFF0 ", asRows(4095))
        Assert.False(oMain.m_oMemory.Updated)

        oMain.m_frmMemoryChild.Close()
        Assert.Null(oMain.m_frmMemoryChild)
        oMain.m_oMemory.SetOrClear(&H1000, &H100F, 0)
    End Sub

    <Fact>
    Public Sub ScreenCodeBuilderPutsTheBuiltCodesOnTheClipboard()
        Using frm As New frmTools
            frm.Show()
            Dim grid As DataGridView = CType(frm.Controls("gridCodes"), DataGridView)
            Dim nud As NumericUpDown = CType(frm.Controls("nudCount"), NumericUpDown)
            ' Rows as Load adds them from CVIC20Basic's screen codes.
            Dim nClear As Integer = grid.Rows.Add(New Bitmap(16, 16), "{clear}")
            Dim nDown As Integer = grid.Rows.Add(New Bitmap(16, 16), "{down}")

            grid.CurrentCell = grid.Rows(nClear).Cells(1)
            CType(frm.Controls("btnAdd"), Button).PerformClick()
            grid.CurrentCell = grid.Rows(nDown).Cells(1)
            nud.Value = 2
            CType(frm.Controls("btnAdd"), Button).PerformClick()

            frm.AcceptButton.PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal("{clear}{down*2}", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub FindAndFindNextSelectEachMatchThenReportAndStartAgain()
        Dim oMain As FrmMain = DefaultForm(Of FrmMain)()
        Dim oOldTrace As CVIC20Trace = oMain.oTrace
        oMain.oTrace = New CVIC20Trace
        Dim oTrace As Control = oMain.Controls.Find("txtTrace", True)(0)
        Using frm As New frmProgram
            frm.m_szProgType = "BASIC"
            frm.Show()
            Dim oTxt As TextBox = CType(frm.Controls("txtProgram"), TextBox)
            Dim oEdit As ToolStripMenuItem = CType(CType(frm.Controls("MenuStripProgram"), MenuStrip).Items("ToolStripMenuItemEdit"), ToolStripMenuItem)
            oTxt.Text = "PRINT A" & vbCrLf & "PRINT B"
            Dim oFind As ToolStripItem = oEdit.DropDownItems("ToolStripMenuItemFind")
            Dim oFindNext As ToolStripItem = oEdit.DropDownItems("ToolStripMenuItemFindNext")
            ' Edit > Find... with dlgFind's OK pressed as soon as it shows.
            Dim oDlg As dlgFind = DefaultForm(Of dlgFind)()
            Dim PressOK As EventHandler = Sub() If oDlg.Visible Then oDlg.AcceptButton.PerformClick()
            AddHandler Application.Idle, PressOK
            oDlg.m_szFind = "print"
            oFind.PerformClick()
            Assert.Equal(0, oTxt.SelectionStart)
            oFindNext.PerformClick()
            Assert.Equal(9, oTxt.SelectionStart)
            oFindNext.PerformClick()
            Assert.Contains("No more ""print"" found", oTrace.Text)
            oFindNext.PerformClick()
            Assert.Equal(0, oTxt.SelectionStart)
            oDlg.m_szFind = "GOTO"
            oFind.PerformClick()
            Assert.Contains("""GOTO"" not found", oTrace.Text)
            RemoveHandler Application.Idle, PressOK
        End Using
        oMain.oTrace = oOldTrace
    End Sub

End Class
