Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("VIC20PrgGen")>  _
        Public ReadOnly Property cfgAppName() As String
            Get
                Return CType(Me("cfgAppName"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.0")>  _
        Public ReadOnly Property cfgVersion() As String
            Get
                Return CType(Me("cfgVersion"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public ReadOnly Property cfgIsBeta() As Boolean
            Get
                Return CType(Me("cfgIsBeta"),Boolean)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<Enter Emulator and Path>")>  _
        Public Property cfgEmuPath() As String
            Get
                Return CType(Me("cfgEmuPath"),String)
            End Get
            Set
                Me("cfgEmuPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("%prg")>  _
        Public Property cfgEmuParams() As String
            Get
                Return CType(Me("cfgEmuParams"),String)
            End Get
            Set
                Me("cfgEmuParams") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("/tmp/")>  _
        Public Property cfgTempDir() As String
            Get
                Return CType(Me("cfgTempDir"),String)
            End Get
            Set
                Me("cfgTempDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("myprg.prg")>  _
        Public Property cfgAutoPrg() As String
            Get
                Return CType(Me("cfgAutoPrg"),String)
            End Get
            Set
                Me("cfgAutoPrg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("$1001")>  _
        Public Property cfgCodeBase() As String
            Get
                Return CType(Me("cfgCodeBase"),String)
            End Get
            Set
                Me("cfgCodeBase") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("/tmp")>  _
        Public Property cfgLibPath() As String
            Get
                Return CType(Me("cfgLibPath"),String)
            End Get
            Set
                Me("cfgLibPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("VB")>  _
        Public Property cfgVarBlockVar() As String
            Get
                Return CType(Me("cfgVarBlockVar"),String)
            End Get
            Set
                Me("cfgVarBlockVar") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cfgLastDirectory() As String
            Get
                Return CType(Me("cfgLastDirectory"),String)
            End Get
            Set
                Me("cfgLastDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("/tmp/vic20prggen.tmp")>  _
        Public ReadOnly Property cfgD64TempFile() As String
            Get
                Return CType(Me("cfgD64TempFile"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cfgScreenCodeSourceFile() As String
            Get
                Return CType(Me("cfgScreenCodeSourceFile"),String)
            End Get
            Set
                Me("cfgScreenCodeSourceFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgAddSpace() As Boolean
            Get
                Return CType(Me("cfgAddSpace"),Boolean)
            End Get
            Set
                Me("cfgAddSpace") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgAddTerminator() As Boolean
            Get
                Return CType(Me("cfgAddTerminator"),Boolean)
            End Get
            Set
                Me("cfgAddTerminator") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgAutoIndent() As Boolean
            Get
                Return CType(Me("cfgAutoIndent"),Boolean)
            End Get
            Set
                Me("cfgAutoIndent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgClearStatus() As Boolean
            Get
                Return CType(Me("cfgClearStatus"),Boolean)
            End Get
            Set
                Me("cfgClearStatus") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgCodeFormatRight() As Boolean
            Get
                Return CType(Me("cfgCodeFormatRight"),Boolean)
            End Get
            Set
                Me("cfgCodeFormatRight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgCommentUCase() As Boolean
            Get
                Return CType(Me("cfgCommentUCase"),Boolean)
            End Get
            Set
                Me("cfgCommentUCase") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgConfirmExit() As Boolean
            Get
                Return CType(Me("cfgConfirmExit"),Boolean)
            End Get
            Set
                Me("cfgConfirmExit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgConfirmLoad() As Boolean
            Get
                Return CType(Me("cfgConfirmLoad"),Boolean)
            End Get
            Set
                Me("cfgConfirmLoad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgGenAssyOutput() As Boolean
            Get
                Return CType(Me("cfgGenAssyOutput"),Boolean)
            End Get
            Set
                Me("cfgGenAssyOutput") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgGenBASICOutput() As Boolean
            Get
                Return CType(Me("cfgGenBASICOutput"),Boolean)
            End Get
            Set
                Me("cfgGenBASICOutput") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgIncStartAddr() As Boolean
            Get
                Return CType(Me("cfgIncStartAddr"),Boolean)
            End Get
            Set
                Me("cfgIncStartAddr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgInsertSpace() As Boolean
            Get
                Return CType(Me("cfgInsertSpace"),Boolean)
            End Get
            Set
                Me("cfgInsertSpace") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgKillEmu() As Boolean
            Get
                Return CType(Me("cfgKillEmu"),Boolean)
            End Get
            Set
                Me("cfgKillEmu") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgMaxOnStart() As Boolean
            Get
                Return CType(Me("cfgMaxOnStart"),Boolean)
            End Get
            Set
                Me("cfgMaxOnStart") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public ReadOnly Property cfgPBasicActive() As Boolean
            Get
                Return CType(Me("cfgPBasicActive"),Boolean)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgQuotesUCase() As Boolean
            Get
                Return CType(Me("cfgQuotesUCase"),Boolean)
            End Get
            Set
                Me("cfgQuotesUCase") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgRemoveBlankLines() As Boolean
            Get
                Return CType(Me("cfgRemoveBlankLines"),Boolean)
            End Get
            Set
                Me("cfgRemoveBlankLines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgSaveBASICRam() As Boolean
            Get
                Return CType(Me("cfgSaveBASICRam"),Boolean)
            End Get
            Set
                Me("cfgSaveBASICRam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgShowAssyTooltip() As Boolean
            Get
                Return CType(Me("cfgShowAssyTooltip"),Boolean)
            End Get
            Set
                Me("cfgShowAssyTooltip") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgShowDisAss() As Boolean
            Get
                Return CType(Me("cfgShowDisAss"),Boolean)
            End Get
            Set
                Me("cfgShowDisAss") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgSmartComment() As Boolean
            Get
                Return CType(Me("cfgSmartComment"),Boolean)
            End Get
            Set
                Me("cfgSmartComment") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgTabbedMDI() As Boolean
            Get
                Return CType(Me("cfgTabbedMDI"),Boolean)
            End Get
            Set
                Me("cfgTabbedMDI") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgUCImport() As Boolean
            Get
                Return CType(Me("cfgUCImport"),Boolean)
            End Get
            Set
                Me("cfgUCImport") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cfgUseDefaultStartAddress() As Boolean
            Get
                Return CType(Me("cfgUseDefaultStartAddress"),Boolean)
            End Get
            Set
                Me("cfgUseDefaultStartAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cfgUseVarBlockVar() As Boolean
            Get
                Return CType(Me("cfgUseVarBlockVar"),Boolean)
            End Get
            Set
                Me("cfgUseVarBlockVar") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property cfgExpansion() As Integer
            Get
                Return CType(Me("cfgExpansion"),Integer)
            End Get
            Set
                Me("cfgExpansion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property cfgParamMethod() As Integer
            Get
                Return CType(Me("cfgParamMethod"),Integer)
            End Get
            Set
                Me("cfgParamMethod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property cfgScreenCodeSource() As Integer
            Get
                Return CType(Me("cfgScreenCodeSource"),Integer)
            End Get
            Set
                Me("cfgScreenCodeSource") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property cfgCaseOpts() As Integer
            Get
                Return CType(Me("cfgCaseOpts"),Integer)
            End Get
            Set
                Me("cfgCaseOpts") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property cfgAsyColumnWidth() As Integer
            Get
                Return CType(Me("cfgAsyColumnWidth"),Integer)
            End Get
            Set
                Me("cfgAsyColumnWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property cfgLaunchDelay() As Integer
            Get
                Return CType(Me("cfgLaunchDelay"),Integer)
            End Get
            Set
                Me("cfgLaunchDelay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("32")>  _
        Public Property cfgBuffSize() As Integer
            Get
                Return CType(Me("cfgBuffSize"),Integer)
            End Get
            Set
                Me("cfgBuffSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property cfgTabStop() As Integer
            Get
                Return CType(Me("cfgTabStop"),Integer)
            End Get
            Set
                Me("cfgTabStop") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public ReadOnly Property cfgOutputHeight() As Integer
            Get
                Return CType(Me("cfgOutputHeight"),Integer)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property cfgMainFormX() As Integer
            Get
                Return CType(Me("cfgMainFormX"),Integer)
            End Get
            Set
                Me("cfgMainFormX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property cfgMainFormY() As Integer
            Get
                Return CType(Me("cfgMainFormY"),Integer)
            End Get
            Set
                Me("cfgMainFormY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("780")>  _
        Public Property cfgMainFormWidth() As Integer
            Get
                Return CType(Me("cfgMainFormWidth"),Integer)
            End Get
            Set
                Me("cfgMainFormWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("570")>  _
        Public Property cfgMainFormHeight() As Integer
            Get
                Return CType(Me("cfgMainFormHeight"),Integer)
            End Get
            Set
                Me("cfgMainFormHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property cfgFontSize() As Integer
            Get
                Return CType(Me("cfgFontSize"),Integer)
            End Get
            Set
                Me("cfgFontSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property cfgMemFontSize() As Integer
            Get
                Return CType(Me("cfgMemFontSize"),Integer)
            End Get
            Set
                Me("cfgMemFontSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property cfgTermByte() As Byte
            Get
                Return CType(Me("cfgTermByte"),Byte)
            End Get
            Set
                Me("cfgTermByte") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lucida Console, 9.75pt")>  _
        Public Property cfgFontName() As Global.System.Drawing.Font
            Get
                Return CType(Me("cfgFontName"),Global.System.Drawing.Font)
            End Get
            Set
                Me("cfgFontName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lucida Console, 8.25pt")>  _
        Public Property cfgMemFontName() As Global.System.Drawing.Font
            Get
                Return CType(Me("cfgMemFontName"),Global.System.Drawing.Font)
            End Get
            Set
                Me("cfgMemFontName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property cfgFontColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("cfgFontColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("cfgFontColour") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property cfgMemFontColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("cfgMemFontColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("cfgMemFontColour") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public Property cfgTools() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("cfgTools"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("cfgTools") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public Property cfgExes() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("cfgExes"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("cfgExes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public Property cfgParams() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("cfgParams"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("cfgParams") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public Property cfgCstNames() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("cfgCstNames"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("cfgCstNames") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public Property cfgCstValues() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("cfgCstValues"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("cfgCstValues") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public Property cfgCstDescription() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("cfgCstDescription"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("cfgCstDescription") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public ReadOnly Property cfgScreenCodes() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("cfgScreenCodes"),Global.System.Collections.Specialized.StringCollection)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>  _
        Public Property cfgScreenCodeStrings() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("cfgScreenCodeStrings"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("cfgScreenCodeStrings") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.VIC20PrgGen.My.MySettings
            Get
                Return Global.VIC20PrgGen.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
