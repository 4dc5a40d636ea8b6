<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCharDataGen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.chkGenDataInclude = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TxtStart = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtIncrement = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkLower = New System.Windows.Forms.RadioButton
        Me.chkUpper = New System.Windows.Forms.RadioButton
        Me.txtEndChar = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtStartChar = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkGenDataAll = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkFormat = New System.Windows.Forms.CheckBox
        Me.chkAddREM = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(116, 354)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'chkGenDataInclude
        '
        Me.chkGenDataInclude.AutoSize = True
        Me.chkGenDataInclude.Location = New System.Drawing.Point(11, 42)
        Me.chkGenDataInclude.Name = "chkGenDataInclude"
        Me.chkGenDataInclude.Size = New System.Drawing.Size(189, 17)
        Me.chkGenDataInclude.TabIndex = 19
        Me.chkGenDataInclude.TabStop = True
        Me.chkGenDataInclude.Text = "Generate using the following range"
        Me.chkGenDataInclude.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TxtStart)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.TxtIncrement)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(251, 79)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Line Numbering"
        '
        'TxtStart
        '
        Me.TxtStart.Location = New System.Drawing.Point(130, 19)
        Me.TxtStart.Name = "TxtStart"
        Me.TxtStart.Size = New System.Drawing.Size(100, 20)
        Me.TxtStart.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Start Line Numbers At:"
        '
        'TxtIncrement
        '
        Me.TxtIncrement.Location = New System.Drawing.Point(130, 45)
        Me.TxtIncrement.Name = "TxtIncrement"
        Me.TxtIncrement.Size = New System.Drawing.Size(52, 20)
        Me.TxtIncrement.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Increment:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.chkGenDataInclude)
        Me.GroupBox2.Controls.Add(Me.chkGenDataAll)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(251, 171)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Generation Control"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkLower)
        Me.GroupBox1.Controls.Add(Me.chkUpper)
        Me.GroupBox1.Controls.Add(Me.txtEndChar)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtStartChar)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 65)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 95)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Generation Range"
        '
        'chkLower
        '
        Me.chkLower.AutoSize = True
        Me.chkLower.Location = New System.Drawing.Point(12, 67)
        Me.chkLower.Name = "chkLower"
        Me.chkLower.Size = New System.Drawing.Size(137, 17)
        Me.chkLower.TabIndex = 5
        Me.chkLower.TabStop = True
        Me.chkLower.Text = "From Lower Case Block"
        Me.chkLower.UseVisualStyleBackColor = True
        '
        'chkUpper
        '
        Me.chkUpper.AutoSize = True
        Me.chkUpper.Location = New System.Drawing.Point(12, 44)
        Me.chkUpper.Name = "chkUpper"
        Me.chkUpper.Size = New System.Drawing.Size(140, 17)
        Me.chkUpper.TabIndex = 4
        Me.chkUpper.TabStop = True
        Me.chkUpper.Text = "From Upper Case Block "
        Me.chkUpper.UseVisualStyleBackColor = True
        '
        'txtEndChar
        '
        Me.txtEndChar.Location = New System.Drawing.Point(171, 19)
        Me.txtEndChar.Name = "txtEndChar"
        Me.txtEndChar.Size = New System.Drawing.Size(29, 20)
        Me.txtEndChar.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(108, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "End Char"
        '
        'txtStartChar
        '
        Me.txtStartChar.Location = New System.Drawing.Point(72, 19)
        Me.txtStartChar.Name = "txtStartChar"
        Me.txtStartChar.Size = New System.Drawing.Size(29, 20)
        Me.txtStartChar.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Start Char"
        '
        'chkGenDataAll
        '
        Me.chkGenDataAll.AutoSize = True
        Me.chkGenDataAll.Location = New System.Drawing.Point(11, 19)
        Me.chkGenDataAll.Name = "chkGenDataAll"
        Me.chkGenDataAll.Size = New System.Drawing.Size(225, 17)
        Me.chkGenDataAll.TabIndex = 18
        Me.chkGenDataAll.TabStop = True
        Me.chkGenDataAll.Text = "Generate data only for modified characters"
        Me.chkGenDataAll.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkAddREM)
        Me.GroupBox4.Controls.Add(Me.chkFormat)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 97)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(250, 69)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Formatting"
        '
        'chkFormat
        '
        Me.chkFormat.AutoSize = True
        Me.chkFormat.Location = New System.Drawing.Point(10, 19)
        Me.chkFormat.Name = "chkFormat"
        Me.chkFormat.Size = New System.Drawing.Size(91, 17)
        Me.chkFormat.TabIndex = 0
        Me.chkFormat.Text = "Format output"
        Me.chkFormat.UseVisualStyleBackColor = True
        '
        'chkAddREM
        '
        Me.chkAddREM.AutoSize = True
        Me.chkAddREM.Location = New System.Drawing.Point(10, 42)
        Me.chkAddREM.Name = "chkAddREM"
        Me.chkAddREM.Size = New System.Drawing.Size(121, 17)
        Me.chkAddREM.TabIndex = 1
        Me.chkAddREM.Text = "Add REM statement"
        Me.chkAddREM.UseVisualStyleBackColor = True
        '
        'dlgCharDataGen
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(274, 395)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCharDataGen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Character Data Generation"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents chkGenDataInclude As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtStart As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIncrement As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkGenDataAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkLower As System.Windows.Forms.RadioButton
    Friend WithEvents chkUpper As System.Windows.Forms.RadioButton
    Friend WithEvents txtEndChar As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtStartChar As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAddREM As System.Windows.Forms.CheckBox
    Friend WithEvents chkFormat As System.Windows.Forms.CheckBox

End Class
