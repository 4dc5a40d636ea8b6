<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfgLibrary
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
        Me.gbVarBlock = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVarBlockVar = New System.Windows.Forms.TextBox
        Me.chkUseVarBlock = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optNoParams = New System.Windows.Forms.RadioButton
        Me.optList = New System.Windows.Forms.RadioButton
        Me.optVarBlock = New System.Windows.Forms.RadioButton
        Me.btnLibPath = New System.Windows.Forms.Button
        Me.txtLibPath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ChkAddTerminator = New System.Windows.Forms.CheckBox
        Me.txtTerminator = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.gbVarBlock.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btnLibPath)
        Me.GroupBox1.Controls.Add(Me.txtLibPath)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 324)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Library"
        '
        'gbVarBlock
        '
        Me.gbVarBlock.Controls.Add(Me.Label2)
        Me.gbVarBlock.Controls.Add(Me.txtTerminator)
        Me.gbVarBlock.Controls.Add(Me.txtVarBlockVar)
        Me.gbVarBlock.Controls.Add(Me.ChkAddTerminator)
        Me.gbVarBlock.Controls.Add(Me.chkUseVarBlock)
        Me.gbVarBlock.Location = New System.Drawing.Point(36, 44)
        Me.gbVarBlock.Name = "gbVarBlock"
        Me.gbVarBlock.Size = New System.Drawing.Size(202, 104)
        Me.gbVarBlock.TabIndex = 6
        Me.gbVarBlock.TabStop = False
        Me.gbVarBlock.Text = "Variable Block"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Variable Block variable"
        '
        'txtVarBlockVar
        '
        Me.txtVarBlockVar.Location = New System.Drawing.Point(133, 47)
        Me.txtVarBlockVar.Name = "txtVarBlockVar"
        Me.txtVarBlockVar.Size = New System.Drawing.Size(38, 20)
        Me.txtVarBlockVar.TabIndex = 1
        '
        'chkUseVarBlock
        '
        Me.chkUseVarBlock.AutoSize = True
        Me.chkUseVarBlock.Location = New System.Drawing.Point(13, 24)
        Me.chkUseVarBlock.Name = "chkUseVarBlock"
        Me.chkUseVarBlock.Size = New System.Drawing.Size(156, 17)
        Me.chkUseVarBlock.TabIndex = 0
        Me.chkUseVarBlock.Text = "Use Variable Block variable"
        Me.chkUseVarBlock.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gbVarBlock)
        Me.GroupBox2.Controls.Add(Me.optNoParams)
        Me.GroupBox2.Controls.Add(Me.optList)
        Me.GroupBox2.Controls.Add(Me.optVarBlock)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(393, 204)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Parameter Passing Method"
        '
        'optNoParams
        '
        Me.optNoParams.AutoSize = True
        Me.optNoParams.Location = New System.Drawing.Point(15, 177)
        Me.optNoParams.Name = "optNoParams"
        Me.optNoParams.Size = New System.Drawing.Size(95, 17)
        Me.optNoParams.TabIndex = 2
        Me.optNoParams.TabStop = True
        Me.optNoParams.Text = "No Parameters"
        Me.optNoParams.UseVisualStyleBackColor = True
        '
        'optList
        '
        Me.optList.AutoSize = True
        Me.optList.Location = New System.Drawing.Point(15, 154)
        Me.optList.Name = "optList"
        Me.optList.Size = New System.Drawing.Size(123, 17)
        Me.optList.TabIndex = 1
        Me.optList.TabStop = True
        Me.optList.Text = "Use a Parameter List"
        Me.optList.UseVisualStyleBackColor = True
        '
        'optVarBlock
        '
        Me.optVarBlock.AutoSize = True
        Me.optVarBlock.Location = New System.Drawing.Point(15, 23)
        Me.optVarBlock.Name = "optVarBlock"
        Me.optVarBlock.Size = New System.Drawing.Size(133, 17)
        Me.optVarBlock.TabIndex = 0
        Me.optVarBlock.TabStop = True
        Me.optVarBlock.Text = "Use the Variable Block"
        Me.optVarBlock.UseVisualStyleBackColor = True
        '
        'btnLibPath
        '
        Me.btnLibPath.Location = New System.Drawing.Point(334, 41)
        Me.btnLibPath.Name = "btnLibPath"
        Me.btnLibPath.Size = New System.Drawing.Size(75, 23)
        Me.btnLibPath.TabIndex = 2
        Me.btnLibPath.Text = "Browse"
        Me.btnLibPath.UseVisualStyleBackColor = True
        '
        'txtLibPath
        '
        Me.txtLibPath.Location = New System.Drawing.Point(16, 41)
        Me.txtLibPath.Name = "txtLibPath"
        Me.txtLibPath.Size = New System.Drawing.Size(312, 20)
        Me.txtLibPath.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Library Path"
        '
        'ChkAddTerminator
        '
        Me.ChkAddTerminator.AutoSize = True
        Me.ChkAddTerminator.Location = New System.Drawing.Point(13, 75)
        Me.ChkAddTerminator.Name = "ChkAddTerminator"
        Me.ChkAddTerminator.Size = New System.Drawing.Size(123, 17)
        Me.ChkAddTerminator.TabIndex = 3
        Me.ChkAddTerminator.Text = "Terminate string with"
        Me.ChkAddTerminator.UseVisualStyleBackColor = True
        '
        'txtTerminator
        '
        Me.txtTerminator.Location = New System.Drawing.Point(142, 73)
        Me.txtTerminator.Name = "txtTerminator"
        Me.txtTerminator.Size = New System.Drawing.Size(29, 20)
        Me.txtTerminator.TabIndex = 7
        '
        'frmCfgLibrary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 367)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCfgLibrary"
        Me.Text = "frmCfgLibrary"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbVarBlock.ResumeLayout(False)
        Me.gbVarBlock.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLibPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLibPath As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optNoParams As System.Windows.Forms.RadioButton
    Friend WithEvents optList As System.Windows.Forms.RadioButton
    Friend WithEvents optVarBlock As System.Windows.Forms.RadioButton
    Friend WithEvents gbVarBlock As System.Windows.Forms.GroupBox
    Friend WithEvents txtVarBlockVar As System.Windows.Forms.TextBox
    Friend WithEvents chkUseVarBlock As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTerminator As System.Windows.Forms.TextBox
    Friend WithEvents ChkAddTerminator As System.Windows.Forms.CheckBox
End Class
