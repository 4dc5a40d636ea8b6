' Declares the designer-managed part of a Windows Forms form: menu-item controls that can be bound
' to handlers through WithEvents, fields for editor, search, file and program-build state, and a
' Dispose override. Dispose releases the designer's component container first and then always
' hands off to the base form.
Imports VIC20PrgGen.Global_variables
Imports VIC20PrgGen.Mnemonics_Class
Imports VIC20PrgGen.GlobalClass
Imports System.CodeDom.Compiler
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProgram
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These menu items are declared WithEvents, so any handler with a Handles clause on one of
    ''' them is attached automatically whenever the field is assigned.
    ''' </summary>
    Friend WithEvents GenerateSYSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnexpandedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KExpansionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KOrGreaterExpansionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnexpandedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KExpansionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KOrGreaterExpansionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PianoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KExpansionToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KExpansionToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KExpansionToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KExpansionToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private m_nCaratPos As Integer

    Public oTestProgs As CTestProgs
    Public oTools As CVIC20Tools
    Public bExiting As Boolean
    Private m_nSelStart As Integer
    Private m_nSelLength As Integer
    Private m_szLastFind As String
    Private m_nLastFindPos As Integer
    Private m_nByteBufferLen As Integer

    Public m_bEdited As Boolean

    ''' <summary>
    ''' With WithEvents, reassigning this field detaches Handles-based subscriptions from the old
    ''' MruList and attaches them to the new one.
    ''' </summary>
    Dim WithEvents m_MruBASICList As MruList

    Dim m_ProcessReturnValue As System.Diagnostics.Process

    Public m_szLibName As String
    Public m_nStartAddress As Integer
    Public m_nVarBlockAddress As Integer
    Public m_szFileName As String
    Public m_szProgType As String

    ''' <summary>
    ''' This is the Visual Basic Collection type, whose indexes start at 1 rather than 0.
    ''' </summary>
    Private cVars As Collection
    Private m_szLastToolTip As Object

    Private m_bIgnore As Boolean
    Private m_bAddTab As Boolean

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if disposing the
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, when disposing is True,
            ' and only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form release its own resources in the same
            ' mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
