Partial Class frmProgram
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator51 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSpriteEd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCharEd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemScreenCodeBuilder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemScreenCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemUserTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SampleProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BouncingBallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColourBarsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DollToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuessingGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JottoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TempConversionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReformatCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalcMemoryUsageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToMemoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToMemoryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sample8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents D64ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DecToHexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HexToDecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Sample9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundLabelScanner As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripMenuItemGetAndLoad As System.Windows.Forms.ToolStripMenuItem
End Class
