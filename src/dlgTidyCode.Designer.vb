<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTidyCode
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.chkRemoveBlankLines = New System.Windows.Forms.CheckBox()
        Me.chkInsertSpace = New System.Windows.Forms.CheckBox()
        Me.optTextUpper = New System.Windows.Forms.RadioButton()
        Me.optTextLower = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optNoConvert = New System.Windows.Forms.RadioButton()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(31, 66)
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
        'chkRemoveBlankLines
        '
        Me.chkRemoveBlankLines.AutoSize = True
        Me.chkRemoveBlankLines.Location = New System.Drawing.Point(12, 12)
        Me.chkRemoveBlankLines.Name = "chkRemoveBlankLines"
        Me.chkRemoveBlankLines.Size = New System.Drawing.Size(124, 17)
        Me.chkRemoveBlankLines.TabIndex = 1
        Me.chkRemoveBlankLines.Text = "Remove Blank Lines"
        Me.chkRemoveBlankLines.UseVisualStyleBackColor = True
        '
        'chkInsertSpace
        '
        Me.chkInsertSpace.AutoSize = True
        Me.chkInsertSpace.Location = New System.Drawing.Point(12, 35)
        Me.chkInsertSpace.Name = "chkInsertSpace"
        Me.chkInsertSpace.Size = New System.Drawing.Size(165, 17)
        Me.chkInsertSpace.TabIndex = 2
        Me.chkInsertSpace.Text = "Insert space after line number"
        Me.chkInsertSpace.UseVisualStyleBackColor = True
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optNoConvert)
        Me.GroupBox1.Controls.Add(Me.optTextLower)
        Me.GroupBox1.Controls.Add(Me.optTextUpper)
        Me.GroupBox1.Location = New System.Drawing.Point(183, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(285, 93)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Case Format"
        Me.GroupBox1.Visible = False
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
        'dlgTidyCode
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(189, 107)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkInsertSpace)
        Me.Controls.Add(Me.chkRemoveBlankLines)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTidyCode"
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
    Friend WithEvents chkRemoveBlankLines As System.Windows.Forms.CheckBox
    Friend WithEvents chkInsertSpace As System.Windows.Forms.CheckBox
    Friend WithEvents optTextUpper As System.Windows.Forms.RadioButton
    Friend WithEvents optTextLower As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optNoConvert As System.Windows.Forms.RadioButton

End Class
