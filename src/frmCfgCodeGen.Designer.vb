<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfgCodeGen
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optDefaultStartAddress = New System.Windows.Forms.RadioButton
        Me.txtStartAddress = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.optCustom = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.opt24KExpansion = New System.Windows.Forms.RadioButton
        Me.opt16KExpansion = New System.Windows.Forms.RadioButton
        Me.opt8KExpansion = New System.Windows.Forms.RadioButton
        Me.optNoExpansion = New System.Windows.Forms.RadioButton
        Me.opt3KExpansion = New System.Windows.Forms.RadioButton
        Me.chkAllBASICRAM = New System.Windows.Forms.CheckBox
        Me.chkBASICOutput = New System.Windows.Forms.CheckBox
        Me.chkClearStatus = New System.Windows.Forms.CheckBox
        Me.chkForceQuote = New System.Windows.Forms.CheckBox
        Me.chkUppercaseREM = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCodeBase = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.chkAllBASICRAM)
        Me.GroupBox1.Controls.Add(Me.chkBASICOutput)
        Me.GroupBox1.Controls.Add(Me.chkClearStatus)
        Me.GroupBox1.Controls.Add(Me.chkForceQuote)
        Me.GroupBox1.Controls.Add(Me.chkUppercaseREM)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCodeBase)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 324)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Code Generation"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optDefaultStartAddress)
        Me.GroupBox3.Controls.Add(Me.txtStartAddress)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.optCustom)
        Me.GroupBox3.Location = New System.Drawing.Point(201, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(198, 138)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Start Address"
        '
        'optDefaultStartAddress
        '
        Me.optDefaultStartAddress.AutoSize = True
        Me.optDefaultStartAddress.Location = New System.Drawing.Point(11, 19)
        Me.optDefaultStartAddress.Name = "optDefaultStartAddress"
        Me.optDefaultStartAddress.Size = New System.Drawing.Size(170, 17)
        Me.optDefaultStartAddress.TabIndex = 11
        Me.optDefaultStartAddress.TabStop = True
        Me.optDefaultStartAddress.Text = "Default (for memory expansion)"
        Me.optDefaultStartAddress.UseVisualStyleBackColor = True
        '
        'txtStartAddress
        '
        Me.txtStartAddress.Location = New System.Drawing.Point(105, 62)
        Me.txtStartAddress.Name = "txtStartAddress"
        Me.txtStartAddress.Size = New System.Drawing.Size(63, 20)
        Me.txtStartAddress.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Start Address"
        '
        'optCustom
        '
        Me.optCustom.AutoSize = True
        Me.optCustom.Location = New System.Drawing.Point(11, 42)
        Me.optCustom.Name = "optCustom"
        Me.optCustom.Size = New System.Drawing.Size(60, 17)
        Me.optCustom.TabIndex = 8
        Me.optCustom.TabStop = True
        Me.optCustom.Text = "Custom"
        Me.optCustom.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.opt24KExpansion)
        Me.GroupBox2.Controls.Add(Me.opt16KExpansion)
        Me.GroupBox2.Controls.Add(Me.opt8KExpansion)
        Me.GroupBox2.Controls.Add(Me.optNoExpansion)
        Me.GroupBox2.Controls.Add(Me.opt3KExpansion)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(182, 138)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Target Memory Configuration"
        '
        'opt24KExpansion
        '
        Me.opt24KExpansion.AutoSize = True
        Me.opt24KExpansion.Location = New System.Drawing.Point(12, 111)
        Me.opt24KExpansion.Name = "opt24KExpansion"
        Me.opt24KExpansion.Size = New System.Drawing.Size(96, 17)
        Me.opt24KExpansion.TabIndex = 4
        Me.opt24KExpansion.TabStop = True
        Me.opt24KExpansion.Text = "24K Expansion"
        Me.opt24KExpansion.UseVisualStyleBackColor = True
        '
        'opt16KExpansion
        '
        Me.opt16KExpansion.AutoSize = True
        Me.opt16KExpansion.Location = New System.Drawing.Point(12, 88)
        Me.opt16KExpansion.Name = "opt16KExpansion"
        Me.opt16KExpansion.Size = New System.Drawing.Size(96, 17)
        Me.opt16KExpansion.TabIndex = 3
        Me.opt16KExpansion.TabStop = True
        Me.opt16KExpansion.Text = "16K Expansion"
        Me.opt16KExpansion.UseVisualStyleBackColor = True
        '
        'opt8KExpansion
        '
        Me.opt8KExpansion.AutoSize = True
        Me.opt8KExpansion.Location = New System.Drawing.Point(12, 65)
        Me.opt8KExpansion.Name = "opt8KExpansion"
        Me.opt8KExpansion.Size = New System.Drawing.Size(90, 17)
        Me.opt8KExpansion.TabIndex = 2
        Me.opt8KExpansion.TabStop = True
        Me.opt8KExpansion.Text = "8K Expansion"
        Me.opt8KExpansion.UseVisualStyleBackColor = True
        '
        'optNoExpansion
        '
        Me.optNoExpansion.AutoSize = True
        Me.optNoExpansion.Location = New System.Drawing.Point(12, 19)
        Me.optNoExpansion.Name = "optNoExpansion"
        Me.optNoExpansion.Size = New System.Drawing.Size(91, 17)
        Me.optNoExpansion.TabIndex = 0
        Me.optNoExpansion.TabStop = True
        Me.optNoExpansion.Text = "No Expansion"
        Me.optNoExpansion.UseVisualStyleBackColor = True
        '
        'opt3KExpansion
        '
        Me.opt3KExpansion.AutoSize = True
        Me.opt3KExpansion.Location = New System.Drawing.Point(12, 42)
        Me.opt3KExpansion.Name = "opt3KExpansion"
        Me.opt3KExpansion.Size = New System.Drawing.Size(90, 17)
        Me.opt3KExpansion.TabIndex = 1
        Me.opt3KExpansion.TabStop = True
        Me.opt3KExpansion.Text = "3K Expansion"
        Me.opt3KExpansion.UseVisualStyleBackColor = True
        '
        'chkAllBASICRAM
        '
        Me.chkAllBASICRAM.AutoSize = True
        Me.chkAllBASICRAM.Location = New System.Drawing.Point(174, 282)
        Me.chkAllBASICRAM.Name = "chkAllBASICRAM"
        Me.chkAllBASICRAM.Size = New System.Drawing.Size(235, 17)
        Me.chkAllBASICRAM.TabIndex = 6
        Me.chkAllBASICRAM.Text = "Save all of BASIC RAM if 'USELIB' detected"
        Me.chkAllBASICRAM.UseVisualStyleBackColor = True
        Me.chkAllBASICRAM.Visible = False
        '
        'chkBASICOutput
        '
        Me.chkBASICOutput.AutoSize = True
        Me.chkBASICOutput.Location = New System.Drawing.Point(13, 66)
        Me.chkBASICOutput.Name = "chkBASICOutput"
        Me.chkBASICOutput.Size = New System.Drawing.Size(119, 17)
        Me.chkBASICOutput.TabIndex = 5
        Me.chkBASICOutput.Text = "Generate output file"
        Me.chkBASICOutput.UseVisualStyleBackColor = True
        '
        'chkClearStatus
        '
        Me.chkClearStatus.AutoSize = True
        Me.chkClearStatus.Location = New System.Drawing.Point(13, 43)
        Me.chkClearStatus.Name = "chkClearStatus"
        Me.chkClearStatus.Size = New System.Drawing.Size(238, 17)
        Me.chkClearStatus.TabIndex = 4
        Me.chkClearStatus.Text = "Clear the Status Window before compilation?"
        Me.chkClearStatus.UseVisualStyleBackColor = True
        '
        'chkForceQuote
        '
        Me.chkForceQuote.AutoSize = True
        Me.chkForceQuote.Location = New System.Drawing.Point(206, 259)
        Me.chkForceQuote.Name = "chkForceQuote"
        Me.chkForceQuote.Size = New System.Drawing.Size(203, 17)
        Me.chkForceQuote.TabIndex = 3
        Me.chkForceQuote.Text = "Force Quoted Strings to Upper Case?"
        Me.chkForceQuote.UseVisualStyleBackColor = True
        Me.chkForceQuote.Visible = False
        '
        'chkUppercaseREM
        '
        Me.chkUppercaseREM.AutoSize = True
        Me.chkUppercaseREM.Location = New System.Drawing.Point(13, 20)
        Me.chkUppercaseREM.Name = "chkUppercaseREM"
        Me.chkUppercaseREM.Size = New System.Drawing.Size(182, 17)
        Me.chkUppercaseREM.TabIndex = 2
        Me.chkUppercaseREM.Text = "Force Comments to Upper Case?"
        Me.chkUppercaseREM.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(239, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Code Base (decimal)"
        Me.Label1.Visible = False
        '
        'txtCodeBase
        '
        Me.txtCodeBase.Location = New System.Drawing.Point(349, 18)
        Me.txtCodeBase.Name = "txtCodeBase"
        Me.txtCodeBase.Size = New System.Drawing.Size(33, 20)
        Me.txtCodeBase.TabIndex = 1
        Me.txtCodeBase.Visible = False
        '
        'frmCfgCodeGen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 389)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCfgCodeGen"
        Me.Text = "frmCfgCodeGen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkBASICOutput As System.Windows.Forms.CheckBox
    Friend WithEvents chkClearStatus As System.Windows.Forms.CheckBox
    Friend WithEvents chkForceQuote As System.Windows.Forms.CheckBox
    Friend WithEvents chkUppercaseREM As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodeBase As System.Windows.Forms.TextBox
    Friend WithEvents chkAllBASICRAM As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents opt8KExpansion As System.Windows.Forms.RadioButton
    Friend WithEvents optNoExpansion As System.Windows.Forms.RadioButton
    Friend WithEvents opt3KExpansion As System.Windows.Forms.RadioButton
    Friend WithEvents opt24KExpansion As System.Windows.Forms.RadioButton
    Friend WithEvents opt16KExpansion As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optDefaultStartAddress As System.Windows.Forms.RadioButton
    Friend WithEvents txtStartAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optCustom As System.Windows.Forms.RadioButton
End Class
