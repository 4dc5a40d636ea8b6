Partial Class frmProgram
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtProgram As System.Windows.Forms.TextBox
    Friend WithEvents MenuStripProgram As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemCommentSel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUnCommentSel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFindNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramToolStripMenuItemAssy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemgenPrg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemGenp00 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator52 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemGenerateBASICLoader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemReformatCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemASM1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemASM2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemASM3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemASM4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemASM5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemASM6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemASM7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramToolStripMenuItemBASIC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemGenerateBASprg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemGenerateAndLaunch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemRenumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemReformatBASCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripProgram As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
End Class
