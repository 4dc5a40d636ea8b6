<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTidyPBASICCode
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optNoConvert = New System.Windows.Forms.RadioButton
        Me.optTextLower = New System.Windows.Forms.RadioButton
        Me.optTextUpper = New System.Windows.Forms.RadioButton
        Me.chkIndentCode = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtIndent = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(149, 164)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optNoConvert)
        Me.GroupBox1.Controls.Add(Me.optTextLower)
        Me.GroupBox1.Controls.Add(Me.optTextUpper)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(285, 93)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Case Format"
        '
        'optNoConvert
        '
        Me.optNoConvert.AutoSize = True
        Me.optNoConvert.Location = New System.Drawing.Point(15, 19)
        Me.optNoConvert.Name = "optNoConvert"
        Me.optNoConvert.Size = New System.Drawing.Size(122, 17)
        Me.optNoConvert.TabIndex = 9
        Me.optNoConvert.TabStop = True
        Me.optNoConvert.Text = "No Case Conversion"
        Me.optNoConvert.UseVisualStyleBackColor = True
        '
        'optTextLower
        '
        Me.optTextLower.AutoSize = True
        Me.optTextLower.Location = New System.Drawing.Point(15, 65)
        Me.optTextLower.Name = "optTextLower"
        Me.optTextLower.Size = New System.Drawing.Size(159, 17)
        Me.optTextLower.TabIndex = 8
        Me.optTextLower.TabStop = True
        Me.optTextLower.Text = "Convert Text to Lowercase?"
        Me.optTextLower.UseVisualStyleBackColor = True
        '
        'optTextUpper
        '
        Me.optTextUpper.AutoSize = True
        Me.optTextUpper.Location = New System.Drawing.Point(15, 42)
        Me.optTextUpper.Name = "optTextUpper"
        Me.optTextUpper.Size = New System.Drawing.Size(159, 17)
        Me.optTextUpper.TabIndex = 5
        Me.optTextUpper.TabStop = True
        Me.optTextUpper.Text = "Convert Text to Uppercase?"
        Me.optTextUpper.UseVisualStyleBackColor = True
        '
        'chkIndentCode
        '
        Me.chkIndentCode.AutoSize = True
        Me.chkIndentCode.Location = New System.Drawing.Point(12, 14)
        Me.chkIndentCode.Name = "chkIndentCode"
        Me.chkIndentCode.Size = New System.Drawing.Size(84, 17)
        Me.chkIndentCode.TabIndex = 10
        Me.chkIndentCode.Text = "Indent Code"
        Me.chkIndentCode.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Indent"
        '
        'txtIndent
        '
        Me.txtIndent.Location = New System.Drawing.Point(84, 34)
        Me.txtIndent.Name = "txtIndent"
        Me.txtIndent.Size = New System.Drawing.Size(100, 20)
        Me.txtIndent.TabIndex = 14
        '
        'dlgTidyPBASICCode
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(307, 205)
        Me.Controls.Add(Me.txtIndent)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkIndentCode)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTidyPBASICCode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Code Format"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optNoConvert As System.Windows.Forms.RadioButton
    Friend WithEvents optTextLower As System.Windows.Forms.RadioButton
    Friend WithEvents optTextUpper As System.Windows.Forms.RadioButton
    Friend WithEvents chkIndentCode As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIndent As System.Windows.Forms.TextBox

End Class
