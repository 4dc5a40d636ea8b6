<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgGetSpriteDataFromAssy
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
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtLabel = New System.Windows.Forms.TextBox
        Me.optFind = New System.Windows.Forms.RadioButton
        Me.optStart = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtGet = New System.Windows.Forms.TextBox
        Me.optKeepGoing = New System.Windows.Forms.RadioButton
        Me.optGetThisLot = New System.Windows.Forms.RadioButton
        Me.txtSprite = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optStoreAt = New System.Windows.Forms.RadioButton
        Me.optStoreCurrent = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(145, 247)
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
        Me.GroupBox1.Controls.Add(Me.txtLabel)
        Me.GroupBox1.Controls.Add(Me.optFind)
        Me.GroupBox1.Controls.Add(Me.optStart)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 71)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Start"
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(190, 18)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(79, 20)
        Me.txtLabel.TabIndex = 4
        '
        'optFind
        '
        Me.optFind.AutoSize = True
        Me.optFind.Location = New System.Drawing.Point(13, 42)
        Me.optFind.Name = "optFind"
        Me.optFind.Size = New System.Drawing.Size(101, 17)
        Me.optFind.TabIndex = 1
        Me.optFind.TabStop = True
        Me.optFind.Text = "Find Sprite Data"
        Me.optFind.UseVisualStyleBackColor = True
        '
        'optStart
        '
        Me.optStart.AutoSize = True
        Me.optStart.Location = New System.Drawing.Point(13, 19)
        Me.optStart.Name = "optStart"
        Me.optStart.Size = New System.Drawing.Size(99, 17)
        Me.optStart.TabIndex = 0
        Me.optStart.TabStop = True
        Me.optStart.Text = "Start from Label"
        Me.optStart.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtGet)
        Me.GroupBox2.Controls.Add(Me.optKeepGoing)
        Me.GroupBox2.Controls.Add(Me.optGetThisLot)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 168)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 67)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Options"
        '
        'txtGet
        '
        Me.txtGet.Location = New System.Drawing.Point(190, 16)
        Me.txtGet.Name = "txtGet"
        Me.txtGet.Size = New System.Drawing.Size(79, 20)
        Me.txtGet.TabIndex = 2
        '
        'optKeepGoing
        '
        Me.optKeepGoing.AutoSize = True
        Me.optKeepGoing.Location = New System.Drawing.Point(13, 42)
        Me.optKeepGoing.Name = "optKeepGoing"
        Me.optKeepGoing.Size = New System.Drawing.Size(166, 17)
        Me.optKeepGoing.TabIndex = 1
        Me.optKeepGoing.TabStop = True
        Me.optKeepGoing.Text = "Keep going until no more data"
        Me.optKeepGoing.UseVisualStyleBackColor = True
        '
        'optGetThisLot
        '
        Me.optGetThisLot.AutoSize = True
        Me.optGetThisLot.Location = New System.Drawing.Point(13, 19)
        Me.optGetThisLot.Name = "optGetThisLot"
        Me.optGetThisLot.Size = New System.Drawing.Size(122, 17)
        Me.optGetThisLot.TabIndex = 0
        Me.optGetThisLot.TabStop = True
        Me.optGetThisLot.Text = "Get this many sprites"
        Me.optGetThisLot.UseVisualStyleBackColor = True
        '
        'txtSprite
        '
        Me.txtSprite.Location = New System.Drawing.Point(189, 19)
        Me.txtSprite.Name = "txtSprite"
        Me.txtSprite.Size = New System.Drawing.Size(79, 20)
        Me.txtSprite.TabIndex = 3
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'optStoreAt
        '
        Me.optStoreAt.AutoSize = True
        Me.optStoreAt.Location = New System.Drawing.Point(12, 19)
        Me.optStoreAt.Name = "optStoreAt"
        Me.optStoreAt.Size = New System.Drawing.Size(151, 17)
        Me.optStoreAt.TabIndex = 5
        Me.optStoreAt.TabStop = True
        Me.optStoreAt.Text = "Store data starting at sprite" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.optStoreAt.UseVisualStyleBackColor = True
        '
        'optStoreCurrent
        '
        Me.optStoreCurrent.AutoSize = True
        Me.optStoreCurrent.Location = New System.Drawing.Point(12, 42)
        Me.optStoreCurrent.Name = "optStoreCurrent"
        Me.optStoreCurrent.Size = New System.Drawing.Size(187, 17)
        Me.optStoreCurrent.TabIndex = 6
        Me.optStoreCurrent.TabStop = True
        Me.optStoreCurrent.Text = "Store data starting at current sprite"
        Me.optStoreCurrent.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optStoreCurrent)
        Me.GroupBox3.Controls.Add(Me.optStoreAt)
        Me.GroupBox3.Controls.Add(Me.txtSprite)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 73)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Store"
        '
        'dlgGetSpriteDataFromAssy
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(303, 288)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgGetSpriteDataFromAssy"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Get Sprite Data"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optFind As System.Windows.Forms.RadioButton
    Friend WithEvents optStart As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSprite As System.Windows.Forms.TextBox
    Friend WithEvents optKeepGoing As System.Windows.Forms.RadioButton
    Friend WithEvents optGetThisLot As System.Windows.Forms.RadioButton
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox
    Friend WithEvents txtGet As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents optStoreAt As System.Windows.Forms.RadioButton
    Friend WithEvents optStoreCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

End Class
