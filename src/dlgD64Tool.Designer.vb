<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgD64Tool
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
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnCreate = New System.Windows.Forms.Button
        Me.txtD64Image = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstD64 = New System.Windows.Forms.ListBox
        Me.btnAddFile = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMSImage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FileTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SEQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RELToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RELToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.USRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DELToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.CMSImage.SuspendLayout()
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
        Me.TableLayoutPanel1.Controls.Add(Me.btnHelp, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(98, 280)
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
        Me.OK_Button.Text = "Close"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(76, 3)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(67, 23)
        Me.btnHelp.TabIndex = 1
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(67, 19)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 1
        Me.btnOpen.Text = "Open..."
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'btnCreate
        '
        Me.btnCreate.Location = New System.Drawing.Point(148, 19)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(75, 23)
        Me.btnCreate.TabIndex = 2
        Me.btnCreate.Text = "Create..."
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'txtD64Image
        '
        Me.txtD64Image.Location = New System.Drawing.Point(72, 50)
        Me.txtD64Image.Name = "txtD64Image"
        Me.txtD64Image.ReadOnly = True
        Me.txtD64Image.Size = New System.Drawing.Size(151, 20)
        Me.txtD64Image.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Disk Image"
        '
        'lstD64
        '
        Me.lstD64.AllowDrop = True
        Me.lstD64.Enabled = False
        Me.lstD64.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstD64.FormattingEnabled = True
        Me.lstD64.ItemHeight = 14
        Me.lstD64.Location = New System.Drawing.Point(6, 76)
        Me.lstD64.Name = "lstD64"
        Me.lstD64.Size = New System.Drawing.Size(217, 144)
        Me.lstD64.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.lstD64, "Drag a file here. Right click to change the file type or delete a file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'btnAddFile
        '
        Me.btnAddFile.Enabled = False
        Me.btnAddFile.Location = New System.Drawing.Point(67, 226)
        Me.btnAddFile.Name = "btnAddFile"
        Me.btnAddFile.Size = New System.Drawing.Size(75, 23)
        Me.btnAddFile.TabIndex = 6
        Me.btnAddFile.Text = "Add File..."
        Me.btnAddFile.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(148, 226)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'CMSImage
        '
        Me.CMSImage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileTypeToolStripMenuItem, Me.ToolStripSeparator1, Me.DeleteToolStripMenuItem})
        Me.CMSImage.Name = "CMSImage"
        Me.CMSImage.Size = New System.Drawing.Size(129, 54)
        '
        'FileTypeToolStripMenuItem
        '
        Me.FileTypeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SEQToolStripMenuItem, Me.RELToolStripMenuItem, Me.RELToolStripMenuItem1, Me.USRToolStripMenuItem, Me.DELToolStripMenuItem})
        Me.FileTypeToolStripMenuItem.Name = "FileTypeToolStripMenuItem"
        Me.FileTypeToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.FileTypeToolStripMenuItem.Text = "File Type"
        '
        'SEQToolStripMenuItem
        '
        Me.SEQToolStripMenuItem.Name = "SEQToolStripMenuItem"
        Me.SEQToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.SEQToolStripMenuItem.Text = "PRG"
        '
        'RELToolStripMenuItem
        '
        Me.RELToolStripMenuItem.Name = "RELToolStripMenuItem"
        Me.RELToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.RELToolStripMenuItem.Text = "SEQ"
        '
        'RELToolStripMenuItem1
        '
        Me.RELToolStripMenuItem1.Name = "RELToolStripMenuItem1"
        Me.RELToolStripMenuItem1.Size = New System.Drawing.Size(105, 22)
        Me.RELToolStripMenuItem1.Text = "REL"
        '
        'USRToolStripMenuItem
        '
        Me.USRToolStripMenuItem.Name = "USRToolStripMenuItem"
        Me.USRToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.USRToolStripMenuItem.Text = "USR"
        '
        'DELToolStripMenuItem
        '
        Me.DELToolStripMenuItem.Name = "DELToolStripMenuItem"
        Me.DELToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.DELToolStripMenuItem.Text = "DEL"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(125, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstD64)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnOpen)
        Me.GroupBox1.Controls.Add(Me.btnCreate)
        Me.GroupBox1.Controls.Add(Me.btnAddFile)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtD64Image)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 260)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'dlgD64Tool
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 321)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgD64Tool"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "D64 Image Manager"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.CMSImage.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents txtD64Image As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstD64 As System.Windows.Forms.ListBox
    Friend WithEvents btnAddFile As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CMSImage As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FileTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SEQToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RELToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RELToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents USRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DELToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button

End Class
