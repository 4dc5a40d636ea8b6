<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfgPrgImport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkAddSpace = New System.Windows.Forms.CheckBox
        Me.chkUpperCase = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkAddSpace)
        Me.GroupBox1.Controls.Add(Me.chkUpperCase)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 324)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ".prg Import"
        '
        'chkAddSpace
        '
        Me.chkAddSpace.AutoSize = True
        Me.chkAddSpace.Location = New System.Drawing.Point(16, 54)
        Me.chkAddSpace.Name = "chkAddSpace"
        Me.chkAddSpace.Size = New System.Drawing.Size(158, 17)
        Me.chkAddSpace.TabIndex = 3
        Me.chkAddSpace.Text = "Add space after line number"
        Me.chkAddSpace.UseVisualStyleBackColor = True
        '
        'chkUpperCase
        '
        Me.chkUpperCase.AutoSize = True
        Me.chkUpperCase.Location = New System.Drawing.Point(16, 31)
        Me.chkUpperCase.Name = "chkUpperCase"
        Me.chkUpperCase.Size = New System.Drawing.Size(138, 17)
        Me.chkUpperCase.TabIndex = 2
        Me.chkUpperCase.Text = "Force text to uppercase"
        Me.chkUpperCase.UseVisualStyleBackColor = True
        '
        'frmCfgPrgImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 367)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCfgPrgImport"
        Me.Text = "frmCfgPrgImport"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAddSpace As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpperCase As System.Windows.Forms.CheckBox
End Class
