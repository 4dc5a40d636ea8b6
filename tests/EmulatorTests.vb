''' <summary>
''' Generate and Launch (BASIC) and Generate and Load (assembler) through the Program menu: the
''' arguments the emulator gets and the .prg they name. cfgEmuPath is the stand-in stubs/emulator,
''' which logs one line per start to $EMULATOR_LOG.
''' </summary>
Public Class EmulatorTests
    Implements IDisposable

    Private ReadOnly m_szDir As String = Path.Combine(Path.GetTempPath(), "vic20emu" & Process.GetCurrentProcess().Id)
    Private ReadOnly m_szLog As String = Path.Combine(m_szDir, "emulator.log")
    Private m_bKillEmu As Boolean

    Public Sub New()
        Directory.CreateDirectory(m_szDir)
        File.Delete(m_szLog)
        Environment.SetEnvironmentVariable("EMULATOR_LOG", m_szLog)
    End Sub

    ''' <summary>
    ''' cfgTempDir ends in "/" like its default, so the program's "\" before the .prg name is the
    ''' one Mono drops when it splits the arguments, and MONO_IOMAP reads as "/" in a file path.
    ''' </summary>
    Private Function Open(ByVal szType As String) As frmProgram
        Return OpenEditor(szType, Sub()
                                                  My.Settings.cfgEmuPath = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(EmulatorTests).Assembly.Location), "../../../../stubs/emulator"))
                                                  My.Settings.cfgEmuParams = "%prg"
                                                  My.Settings.cfgTempDir = m_szDir & "/"
                                                  My.Settings.cfgAutoPrg = "myprg.prg"
                                                  My.Settings.cfgKillEmu = m_bKillEmu
                                                  My.Settings.cfgLaunchDelay = 0
                                                  My.Settings.cfgIncStartAddr = True
                                                  My.Settings.cfgUseDefaultStartAddress = True
                                              End Sub)
    End Function

    ''' <summary>
    ''' Waits for the stand-in's line number nLine (from 1) and returns it.
    ''' </summary>
    Private Function Launched(ByVal nLine As Integer) As String
        For n As Integer = 1 To 100
            If File.Exists(m_szLog) AndAlso File.ReadAllLines(m_szLog).Length >= nLine Then Return File.ReadAllLines(m_szLog)(nLine - 1)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    Private Shared Function Pid(ByVal szLine As String) As Integer
        Return CInt(szLine.Split(" "c)(1))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(m_szLog) Then
            For Each szLine As String In File.ReadAllLines(m_szLog)
                Try
                    Process.GetProcessById(Pid(szLine)).Kill()
                Catch ex As ArgumentException
                End Try
            Next
        End If
        ' Writing the .prg saves the settings (SaveLastDirectory), so the saved ones are reset too.
        My.Settings.Reset()
        Directory.Delete(m_szDir, True)
    End Sub

    <Fact>
    Public Sub GenerateAndLaunchBasicStartsTheEmulatorWithTheChosenMemory()
        Dim f As frmProgram = Open("BASIC")
        Dim szPrg As String = m_szDir & "/myprg.prg"
        Try
            f.DiceToolStripMenuItem.PerformClick()
            f.KExpansionToolStripMenuItem1.PerformClick()
            Dim szFirst As String = Launched(1)
            Assert.Contains(" args [-memory] [3k] [" & szPrg & "] prg " & szPrg & " load $0401 ", szFirst)

            m_bKillEmu = True
            My.Settings.cfgKillEmu = True
            f.KExpansionToolStripMenuItem4.PerformClick()
            Assert.Contains(" args [-memory] [16k] [" & szPrg & "] prg " & szPrg & " load $1201 ", Launched(2))
            Assert.True(Process.GetProcessById(Pid(szFirst)).WaitForExit(5000))
        Finally
            CloseEditor(f)
        End Try
    End Sub

    <Fact>
    Public Sub GenerateAndLoadAssemblerStartsTheEmulatorWithTheChosenMemory()
        Dim f As frmProgram = Open("ASSY")
        Dim szPrg As String = m_szDir & "/myprg.prg"
        Try
            f.ToolStripMenuItemASM1.PerformClick()
            f.KOrGreaterExpansionToolStripMenuItem.PerformClick()
            ' Hello World: *=$1400, 17 bytes of code, "HELLO WORLD!" and a 0.
            Assert.EndsWith(" args [-memory] [8k] [" & szPrg & "] prg " & szPrg & " load $1400 length 30", Launched(1))
        Finally
            CloseEditor(f)
        End Try
    End Sub

    <Fact>
    Public Sub UserToolAddedInOptionsRunsWithItsParameters()
        Dim f As frmProgram = Open("BASIC")
        Try
            ' As Options saves them; the menu is built from the saved settings
            My.Settings.cfgTools.Add("Stand-in")
            My.Settings.cfgExes.Add(My.Settings.cfgEmuPath)
            My.Settings.cfgParams.Add("one two")
            My.Settings.Save()
            f.frmProgram_Activated(f, EventArgs.Empty)
            f.ToolStripMenuItemUserTools.DropDownItems(0).PerformClick()
            Assert.EndsWith(" args [one] [two]", Launched(1))
        Finally
            CloseEditor(f)
        End Try
    End Sub

End Class
