<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfgAssembler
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
        Me.chkAssyOutput = New System.Windows.Forms.CheckBox()
        Me.chkShowDisassembly = New System.Windows.Forms.CheckBox()
        Me.chkIncludeAddress = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkAutoIndent = New System.Windows.Forms.CheckBox()
        Me.chkToolTip = New System.Windows.Forms.CheckBox()
        Me.txtTabStop = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAssyOutput
        '
        Me.chkAssyOutput.AutoSize = True
        Me.chkAssyOutput.Location = New System.Drawing.Point(16, 65)
        Me.chkAssyOutput.Name = "chkAssyOutput"
        Me.chkAssyOutput.Size = New System.Drawing.Size(119, 17)
        Me.chkAssyOutput.TabIndex = 5
        Me.chkAssyOutput.Text = "Generate output file"
        Me.chkAssyOutput.UseVisualStyleBackColor = True
        '
        'chkShowDisassembly
        '
        Me.chkShowDisassembly.AutoSize = True
        Me.chkShowDisassembly.Location = New System.Drawing.Point(16, 42)
        Me.chkShowDisassembly.Name = "chkShowDisassembly"
        Me.chkShowDisassembly.Size = New System.Drawing.Size(216, 17)
        Me.chkShowDisassembly.TabIndex = 4
        Me.chkShowDisassembly.Text = "Show Disassembly after successful build"
        Me.chkShowDisassembly.UseVisualStyleBackColor = True
        '
        'chkIncludeAddress
        '
        Me.chkIncludeAddress.AutoSize = True
        Me.chkIncludeAddress.Location = New System.Drawing.Point(16, 19)
        Me.chkIncludeAddress.Name = "chkIncludeAddress"
        Me.chkIncludeAddress.Size = New System.Drawing.Size(190, 17)
        Me.chkIncludeAddress.TabIndex = 3
        Me.chkIncludeAddress.Text = "Include Start Address In Binary File"
        Me.chkIncludeAddress.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTabStop)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkAutoIndent)
        Me.GroupBox1.Controls.Add(Me.chkToolTip)
        Me.GroupBox1.Controls.Add(Me.chkAssyOutput)
        Me.GroupBox1.Controls.Add(Me.chkIncludeAddress)
        Me.GroupBox1.Controls.Add(Me.chkShowDisassembly)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 324)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Assembler"
        '
        'chkAutoIndent
        '
        Me.chkAutoIndent.AutoSize = True
        Me.chkAutoIndent.Location = New System.Drawing.Point(16, 111)
        Me.chkAutoIndent.Name = "chkAutoIndent"
        Me.chkAutoIndent.Size = New System.Drawing.Size(100, 17)
        Me.chkAutoIndent.TabIndex = 7
        Me.chkAutoIndent.Text = "Auto indent text"
        Me.chkAutoIndent.UseVisualStyleBackColor = True
        '
        'chkToolTip
        '
        Me.chkToolTip.AutoSize = True
        Me.chkToolTip.Location = New System.Drawing.Point(16, 88)
        Me.chkToolTip.Name = "chkToolTip"
        Me.chkToolTip.Size = New System.Drawing.Size(195, 17)
        Me.chkToolTip.TabIndex = 6
        Me.chkToolTip.Text = "Show variables and values in tooltip"
        Me.chkToolTip.UseVisualStyleBackColor = True
        '
        'txtTabStop
        '
        Me.txtTabStop.Location = New System.Drawing.Point(98, 134)
        Me.txtTabStop.Name = "txtTabStop"
        Me.txtTabStop.Size = New System.Drawing.Size(30, 20)
        Me.txtTabStop.TabIndex = 15
        Me.txtTabStop.Text = "10"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(134, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "characters"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Tab stop every"
        '
        'frmCfgAssembler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 350)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCfgAssembler"
        Me.Text = "frmCfgAssembler"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAssyOutput As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowDisassembly As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeAddress As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkToolTip As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoIndent As System.Windows.Forms.CheckBox
    Friend WithEvents txtTabStop As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
