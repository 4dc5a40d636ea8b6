<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgScreenCalc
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCMBase = New System.Windows.Forms.TextBox
        Me.txtCMRow = New System.Windows.Forms.TextBox
        Me.txtCMCol = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCMAddress = New System.Windows.Forms.TextBox
        Me.txtSMAddress = New System.Windows.Forms.TextBox
        Me.txtSMCol = New System.Windows.Forms.TextBox
        Me.txtSMRow = New System.Windows.Forms.TextBox
        Me.txtSmBase = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.opt3kExp = New System.Windows.Forms.RadioButton
        Me.optUnexp = New System.Windows.Forms.RadioButton
        Me.opt8kExp = New System.Windows.Forms.RadioButton
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(270, 143)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(69, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(63, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Close"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Colour Memory"
        '
        'txtCMBase
        '
        Me.txtCMBase.Location = New System.Drawing.Point(94, 88)
        Me.txtCMBase.Name = "txtCMBase"
        Me.txtCMBase.Size = New System.Drawing.Size(69, 20)
        Me.txtCMBase.TabIndex = 2
        '
        'txtCMRow
        '
        Me.txtCMRow.Location = New System.Drawing.Point(174, 88)
        Me.txtCMRow.Name = "txtCMRow"
        Me.txtCMRow.Size = New System.Drawing.Size(38, 20)
        Me.txtCMRow.TabIndex = 3
        '
        'txtCMCol
        '
        Me.txtCMCol.Location = New System.Drawing.Point(222, 88)
        Me.txtCMCol.Name = "txtCMCol"
        Me.txtCMCol.Size = New System.Drawing.Size(38, 20)
        Me.txtCMCol.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(171, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Row"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(219, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Column"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(267, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Address"
        '
        'txtCMAddress
        '
        Me.txtCMAddress.Location = New System.Drawing.Point(270, 88)
        Me.txtCMAddress.Name = "txtCMAddress"
        Me.txtCMAddress.Size = New System.Drawing.Size(69, 20)
        Me.txtCMAddress.TabIndex = 8
        '
        'txtSMAddress
        '
        Me.txtSMAddress.Location = New System.Drawing.Point(270, 114)
        Me.txtSMAddress.Name = "txtSMAddress"
        Me.txtSMAddress.Size = New System.Drawing.Size(69, 20)
        Me.txtSMAddress.TabIndex = 13
        '
        'txtSMCol
        '
        Me.txtSMCol.Location = New System.Drawing.Point(222, 114)
        Me.txtSMCol.Name = "txtSMCol"
        Me.txtSMCol.Size = New System.Drawing.Size(38, 20)
        Me.txtSMCol.TabIndex = 12
        '
        'txtSMRow
        '
        Me.txtSMRow.Location = New System.Drawing.Point(174, 114)
        Me.txtSMRow.Name = "txtSMRow"
        Me.txtSMRow.Size = New System.Drawing.Size(38, 20)
        Me.txtSMRow.TabIndex = 11
        '
        'txtSmBase
        '
        Me.txtSmBase.Location = New System.Drawing.Point(94, 114)
        Me.txtSmBase.Name = "txtSmBase"
        Me.txtSmBase.Size = New System.Drawing.Size(69, 20)
        Me.txtSmBase.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Screen Memory"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(91, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Base"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opt8kExp)
        Me.GroupBox1.Controls.Add(Me.opt3kExp)
        Me.GroupBox1.Controls.Add(Me.optUnexp)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(327, 47)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Memory Expansion"
        '
        'opt3kExp
        '
        Me.opt3kExp.AutoSize = True
        Me.opt3kExp.Location = New System.Drawing.Point(102, 19)
        Me.opt3kExp.Name = "opt3kExp"
        Me.opt3kExp.Size = New System.Drawing.Size(89, 17)
        Me.opt3kExp.TabIndex = 1
        Me.opt3kExp.TabStop = True
        Me.opt3kExp.Text = "3k Expansion"
        Me.opt3kExp.UseVisualStyleBackColor = True
        '
        'optUnexp
        '
        Me.optUnexp.AutoSize = True
        Me.optUnexp.Location = New System.Drawing.Point(6, 19)
        Me.optUnexp.Name = "optUnexp"
        Me.optUnexp.Size = New System.Drawing.Size(86, 17)
        Me.optUnexp.TabIndex = 0
        Me.optUnexp.TabStop = True
        Me.optUnexp.Text = "Unexpanded"
        Me.optUnexp.UseVisualStyleBackColor = True
        '
        'opt8kExp
        '
        Me.opt8kExp.AutoSize = True
        Me.opt8kExp.Location = New System.Drawing.Point(210, 19)
        Me.opt8kExp.Name = "opt8kExp"
        Me.opt8kExp.Size = New System.Drawing.Size(98, 17)
        Me.opt8kExp.TabIndex = 2
        Me.opt8kExp.TabStop = True
        Me.opt8kExp.Text = "8k + Expansion"
        Me.opt8kExp.UseVisualStyleBackColor = True
        '
        'dlgScreenCalc
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 184)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSMAddress)
        Me.Controls.Add(Me.txtSMCol)
        Me.Controls.Add(Me.txtSMRow)
        Me.Controls.Add(Me.txtSmBase)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCMAddress)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCMCol)
        Me.Controls.Add(Me.txtCMRow)
        Me.Controls.Add(Me.txtCMBase)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgScreenCalc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Screen Calculator"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCMBase As System.Windows.Forms.TextBox
    Friend WithEvents txtCMRow As System.Windows.Forms.TextBox
    Friend WithEvents txtCMCol As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCMAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtSMAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtSMCol As System.Windows.Forms.TextBox
    Friend WithEvents txtSMRow As System.Windows.Forms.TextBox
    Friend WithEvents txtSmBase As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents opt3kExp As System.Windows.Forms.RadioButton
    Friend WithEvents optUnexp As System.Windows.Forms.RadioButton
    Friend WithEvents opt8kExp As System.Windows.Forms.RadioButton

End Class
