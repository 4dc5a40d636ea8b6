<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCharEdit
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
        Me.btnHelp = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.pbChar = New System.Windows.Forms.PictureBox
        Me.chkUpperCase = New System.Windows.Forms.CheckBox
        Me.chkReverse = New System.Windows.Forms.CheckBox
        Me.txtBuffer = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgCharEdit = New System.Windows.Forms.DataGridView
        Me.chkMulticolour = New System.Windows.Forms.CheckBox
        Me.GroupBoxColour = New System.Windows.Forms.GroupBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.optCL3 = New System.Windows.Forms.RadioButton
        Me.optBK2 = New System.Windows.Forms.RadioButton
        Me.optBK1 = New System.Windows.Forms.RadioButton
        Me.optBackgrnd = New System.Windows.Forms.RadioButton
        Me.grpFlip = New System.Windows.Forms.GroupBox
        Me.btnFlipLR = New System.Windows.Forms.Button
        Me.btnFlipUD = New System.Windows.Forms.Button
        Me.grpShift = New System.Windows.Forms.GroupBox
        Me.btnShftRight = New System.Windows.Forms.Button
        Me.btnShftDown = New System.Windows.Forms.Button
        Me.btnShftLeft = New System.Windows.Forms.Button
        Me.btnShftUp = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnPaste = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.CharToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FromFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FromListingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FromMemoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToListingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToMemoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CharactersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FromFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FromListingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FromMemoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToListingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToMemoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.pbChar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgCharEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxColour.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFlip.SuspendLayout()
        Me.grpShift.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.btnHelp, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(324, 414)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(231, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.Location = New System.Drawing.Point(159, 3)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(67, 23)
        Me.btnHelp.TabIndex = 2
        Me.btnHelp.Text = "Help"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(84, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(15, 19)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 0
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'pbChar
        '
        Me.pbChar.Location = New System.Drawing.Point(122, 19)
        Me.pbChar.Name = "pbChar"
        Me.pbChar.Size = New System.Drawing.Size(128, 128)
        Me.pbChar.TabIndex = 34
        Me.pbChar.TabStop = False
        '
        'chkUpperCase
        '
        Me.chkUpperCase.AutoSize = True
        Me.chkUpperCase.Location = New System.Drawing.Point(11, 19)
        Me.chkUpperCase.Name = "chkUpperCase"
        Me.chkUpperCase.Size = New System.Drawing.Size(108, 17)
        Me.chkUpperCase.TabIndex = 0
        Me.chkUpperCase.Text = "Show Uppercase"
        Me.chkUpperCase.UseVisualStyleBackColor = True
        '
        'chkReverse
        '
        Me.chkReverse.AutoSize = True
        Me.chkReverse.Location = New System.Drawing.Point(157, 19)
        Me.chkReverse.Name = "chkReverse"
        Me.chkReverse.Size = New System.Drawing.Size(66, 17)
        Me.chkReverse.TabIndex = 39
        Me.chkReverse.Text = "Reverse"
        Me.chkReverse.UseVisualStyleBackColor = True
        '
        'txtBuffer
        '
        Me.txtBuffer.Location = New System.Drawing.Point(26, 127)
        Me.txtBuffer.Name = "txtBuffer"
        Me.txtBuffer.Size = New System.Drawing.Size(64, 20)
        Me.txtBuffer.TabIndex = 40
        Me.txtBuffer.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.chkMulticolour)
        Me.GroupBox1.Controls.Add(Me.GroupBoxColour)
        Me.GroupBox1.Controls.Add(Me.grpFlip)
        Me.GroupBox1.Controls.Add(Me.txtBuffer)
        Me.GroupBox1.Controls.Add(Me.grpShift)
        Me.GroupBox1.Controls.Add(Me.btnCopy)
        Me.GroupBox1.Controls.Add(Me.btnPaste)
        Me.GroupBox1.Controls.Add(Me.pbChar)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(543, 379)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgCharEdit)
        Me.GroupBox2.Controls.Add(Me.chkReverse)
        Me.GroupBox2.Controls.Add(Me.chkUpperCase)
        Me.GroupBox2.Location = New System.Drawing.Point(268, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(263, 358)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Double click on a character to edit it"
        '
        'dgCharEdit
        '
        Me.dgCharEdit.AllowUserToAddRows = False
        Me.dgCharEdit.AllowUserToDeleteRows = False
        Me.dgCharEdit.AllowUserToResizeColumns = False
        Me.dgCharEdit.AllowUserToResizeRows = False
        Me.dgCharEdit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCharEdit.Location = New System.Drawing.Point(11, 39)
        Me.dgCharEdit.MultiSelect = False
        Me.dgCharEdit.Name = "dgCharEdit"
        Me.dgCharEdit.ReadOnly = True
        Me.dgCharEdit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCharEdit.Size = New System.Drawing.Size(240, 309)
        Me.dgCharEdit.TabIndex = 42
        '
        'chkMulticolour
        '
        Me.chkMulticolour.AutoSize = True
        Me.chkMulticolour.Location = New System.Drawing.Point(122, 153)
        Me.chkMulticolour.Name = "chkMulticolour"
        Me.chkMulticolour.Size = New System.Drawing.Size(77, 17)
        Me.chkMulticolour.TabIndex = 3
        Me.chkMulticolour.Text = "Multicolour"
        Me.chkMulticolour.UseVisualStyleBackColor = True
        '
        'GroupBoxColour
        '
        Me.GroupBoxColour.Controls.Add(Me.PictureBox4)
        Me.GroupBoxColour.Controls.Add(Me.PictureBox3)
        Me.GroupBoxColour.Controls.Add(Me.PictureBox5)
        Me.GroupBoxColour.Controls.Add(Me.optCL3)
        Me.GroupBoxColour.Controls.Add(Me.optBK2)
        Me.GroupBoxColour.Controls.Add(Me.optBK1)
        Me.GroupBoxColour.Controls.Add(Me.optBackgrnd)
        Me.GroupBoxColour.Location = New System.Drawing.Point(15, 255)
        Me.GroupBoxColour.Name = "GroupBoxColour"
        Me.GroupBoxColour.Size = New System.Drawing.Size(185, 113)
        Me.GroupBoxColour.TabIndex = 43
        Me.GroupBoxColour.TabStop = False
        Me.GroupBoxColour.Text = "Colour"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Blue
        Me.PictureBox4.Enabled = False
        Me.PictureBox4.Location = New System.Drawing.Point(137, 87)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(37, 20)
        Me.PictureBox4.TabIndex = 7
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Yellow
        Me.PictureBox3.Enabled = False
        Me.PictureBox3.Location = New System.Drawing.Point(137, 64)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(37, 20)
        Me.PictureBox3.TabIndex = 6
        Me.PictureBox3.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Black
        Me.PictureBox5.Location = New System.Drawing.Point(137, 39)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(37, 20)
        Me.PictureBox5.TabIndex = 5
        Me.PictureBox5.TabStop = False
        '
        'optCL3
        '
        Me.optCL3.AutoSize = True
        Me.optCL3.Enabled = False
        Me.optCL3.Location = New System.Drawing.Point(6, 90)
        Me.optCL3.Name = "optCL3"
        Me.optCL3.Size = New System.Drawing.Size(83, 17)
        Me.optCL3.TabIndex = 3
        Me.optCL3.TabStop = True
        Me.optCL3.Text = "Colour 3 bits"
        Me.optCL3.UseVisualStyleBackColor = True
        '
        'optBK2
        '
        Me.optBK2.AutoSize = True
        Me.optBK2.Enabled = False
        Me.optBK2.Location = New System.Drawing.Point(6, 67)
        Me.optBK2.Name = "optBK2"
        Me.optBK2.Size = New System.Drawing.Size(125, 17)
        Me.optBK2.TabIndex = 2
        Me.optBK2.TabStop = True
        Me.optBK2.Text = "Background 2 Colour"
        Me.optBK2.UseVisualStyleBackColor = True
        '
        'optBK1
        '
        Me.optBK1.AutoSize = True
        Me.optBK1.Location = New System.Drawing.Point(6, 42)
        Me.optBK1.Name = "optBK1"
        Me.optBK1.Size = New System.Drawing.Size(125, 17)
        Me.optBK1.TabIndex = 1
        Me.optBK1.TabStop = True
        Me.optBK1.Text = "Background 1 Colour"
        Me.optBK1.UseVisualStyleBackColor = True
        '
        'optBackgrnd
        '
        Me.optBackgrnd.AutoSize = True
        Me.optBackgrnd.Location = New System.Drawing.Point(6, 19)
        Me.optBackgrnd.Name = "optBackgrnd"
        Me.optBackgrnd.Size = New System.Drawing.Size(118, 17)
        Me.optBackgrnd.TabIndex = 0
        Me.optBackgrnd.TabStop = True
        Me.optBackgrnd.Text = "Background (erase)"
        Me.optBackgrnd.UseVisualStyleBackColor = True
        '
        'grpFlip
        '
        Me.grpFlip.Controls.Add(Me.btnFlipLR)
        Me.grpFlip.Controls.Add(Me.btnFlipUD)
        Me.grpFlip.Location = New System.Drawing.Point(15, 175)
        Me.grpFlip.Name = "grpFlip"
        Me.grpFlip.Size = New System.Drawing.Size(96, 74)
        Me.grpFlip.TabIndex = 50
        Me.grpFlip.TabStop = False
        Me.grpFlip.Text = "Flip"
        '
        'btnFlipLR
        '
        Me.btnFlipLR.Location = New System.Drawing.Point(10, 16)
        Me.btnFlipLR.Name = "btnFlipLR"
        Me.btnFlipLR.Size = New System.Drawing.Size(75, 23)
        Me.btnFlipLR.TabIndex = 0
        Me.btnFlipLR.Text = "Left/Right"
        Me.btnFlipLR.UseVisualStyleBackColor = True
        '
        'btnFlipUD
        '
        Me.btnFlipUD.Location = New System.Drawing.Point(10, 45)
        Me.btnFlipUD.Name = "btnFlipUD"
        Me.btnFlipUD.Size = New System.Drawing.Size(75, 23)
        Me.btnFlipUD.TabIndex = 1
        Me.btnFlipUD.Text = "Up/Down"
        Me.btnFlipUD.UseVisualStyleBackColor = True
        '
        'grpShift
        '
        Me.grpShift.Controls.Add(Me.btnShftRight)
        Me.grpShift.Controls.Add(Me.btnShftDown)
        Me.grpShift.Controls.Add(Me.btnShftLeft)
        Me.grpShift.Controls.Add(Me.btnShftUp)
        Me.grpShift.Location = New System.Drawing.Point(117, 175)
        Me.grpShift.Name = "grpShift"
        Me.grpShift.Size = New System.Drawing.Size(141, 74)
        Me.grpShift.TabIndex = 49
        Me.grpShift.TabStop = False
        Me.grpShift.Text = "Shift"
        '
        'btnShftRight
        '
        Me.btnShftRight.Location = New System.Drawing.Point(75, 45)
        Me.btnShftRight.Name = "btnShftRight"
        Me.btnShftRight.Size = New System.Drawing.Size(58, 23)
        Me.btnShftRight.TabIndex = 3
        Me.btnShftRight.Text = "Right"
        Me.btnShftRight.UseVisualStyleBackColor = True
        '
        'btnShftDown
        '
        Me.btnShftDown.Location = New System.Drawing.Point(8, 45)
        Me.btnShftDown.Name = "btnShftDown"
        Me.btnShftDown.Size = New System.Drawing.Size(61, 23)
        Me.btnShftDown.TabIndex = 1
        Me.btnShftDown.Text = "Down"
        Me.btnShftDown.UseVisualStyleBackColor = True
        '
        'btnShftLeft
        '
        Me.btnShftLeft.Location = New System.Drawing.Point(75, 16)
        Me.btnShftLeft.Name = "btnShftLeft"
        Me.btnShftLeft.Size = New System.Drawing.Size(58, 23)
        Me.btnShftLeft.TabIndex = 2
        Me.btnShftLeft.Text = "Left"
        Me.btnShftLeft.UseVisualStyleBackColor = True
        '
        'btnShftUp
        '
        Me.btnShftUp.Location = New System.Drawing.Point(8, 16)
        Me.btnShftUp.Name = "btnShftUp"
        Me.btnShftUp.Size = New System.Drawing.Size(61, 23)
        Me.btnShftUp.TabIndex = 0
        Me.btnShftUp.Text = "Up"
        Me.btnShftUp.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(15, 43)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 1
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnPaste
        '
        Me.btnPaste.Enabled = False
        Me.btnPaste.Location = New System.Drawing.Point(15, 68)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(75, 23)
        Me.btnPaste.TabIndex = 2
        Me.btnPaste.Text = "Paste"
        Me.btnPaste.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CharToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(567, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'CharToolStripMenuItem
        '
        Me.CharToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadToolStripMenuItem1, Me.SaveToolStripMenuItem1})
        Me.CharToolStripMenuItem.Name = "CharToolStripMenuItem"
        Me.CharToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.CharToolStripMenuItem.Text = "Character Set"
        '
        'LoadToolStripMenuItem1
        '
        Me.LoadToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromFileToolStripMenuItem1, Me.FromListingToolStripMenuItem1, Me.FromMemoryToolStripMenuItem1})
        Me.LoadToolStripMenuItem1.Name = "LoadToolStripMenuItem1"
        Me.LoadToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.LoadToolStripMenuItem1.Text = "Load"
        '
        'FromFileToolStripMenuItem1
        '
        Me.FromFileToolStripMenuItem1.Name = "FromFileToolStripMenuItem1"
        Me.FromFileToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.FromFileToolStripMenuItem1.Text = "From File..."
        '
        'FromListingToolStripMenuItem1
        '
        Me.FromListingToolStripMenuItem1.Name = "FromListingToolStripMenuItem1"
        Me.FromListingToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.FromListingToolStripMenuItem1.Text = "From Listing..."
        '
        'FromMemoryToolStripMenuItem1
        '
        Me.FromMemoryToolStripMenuItem1.Name = "FromMemoryToolStripMenuItem1"
        Me.FromMemoryToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.FromMemoryToolStripMenuItem1.Text = "From Memory..."
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToFileToolStripMenuItem1, Me.ToListingToolStripMenuItem1, Me.ToMemoryToolStripMenuItem1})
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.SaveToolStripMenuItem1.Text = "Save"
        '
        'ToFileToolStripMenuItem1
        '
        Me.ToFileToolStripMenuItem1.Name = "ToFileToolStripMenuItem1"
        Me.ToFileToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.ToFileToolStripMenuItem1.Text = "To File..."
        '
        'ToListingToolStripMenuItem1
        '
        Me.ToListingToolStripMenuItem1.Name = "ToListingToolStripMenuItem1"
        Me.ToListingToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.ToListingToolStripMenuItem1.Text = "To Listing..."
        '
        'ToMemoryToolStripMenuItem1
        '
        Me.ToMemoryToolStripMenuItem1.Name = "ToMemoryToolStripMenuItem1"
        Me.ToMemoryToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.ToMemoryToolStripMenuItem1.Text = "To Memory..."
        '
        'CharactersToolStripMenuItem
        '
        Me.CharactersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadToolStripMenuItem, Me.SaveToolStripMenuItem})
        Me.CharactersToolStripMenuItem.Name = "CharactersToolStripMenuItem"
        Me.CharactersToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.CharactersToolStripMenuItem.Text = "Characters"
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromFileToolStripMenuItem, Me.FromListingToolStripMenuItem, Me.FromMemoryToolStripMenuItem})
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.LoadToolStripMenuItem.Text = "Load"
        '
        'FromFileToolStripMenuItem
        '
        Me.FromFileToolStripMenuItem.Name = "FromFileToolStripMenuItem"
        Me.FromFileToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FromFileToolStripMenuItem.Text = "From File..."
        '
        'FromListingToolStripMenuItem
        '
        Me.FromListingToolStripMenuItem.Name = "FromListingToolStripMenuItem"
        Me.FromListingToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FromListingToolStripMenuItem.Text = "From Listing..."
        '
        'FromMemoryToolStripMenuItem
        '
        Me.FromMemoryToolStripMenuItem.Name = "FromMemoryToolStripMenuItem"
        Me.FromMemoryToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FromMemoryToolStripMenuItem.Text = "From Memory..."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToFileToolStripMenuItem, Me.ToListingToolStripMenuItem, Me.ToMemoryToolStripMenuItem})
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'ToFileToolStripMenuItem
        '
        Me.ToFileToolStripMenuItem.Name = "ToFileToolStripMenuItem"
        Me.ToFileToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ToFileToolStripMenuItem.Text = "To File..."
        '
        'ToListingToolStripMenuItem
        '
        Me.ToListingToolStripMenuItem.Name = "ToListingToolStripMenuItem"
        Me.ToListingToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ToListingToolStripMenuItem.Text = "To Listing..."
        '
        'ToMemoryToolStripMenuItem
        '
        Me.ToMemoryToolStripMenuItem.Name = "ToMemoryToolStripMenuItem"
        Me.ToMemoryToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ToMemoryToolStripMenuItem.Text = "To Memory..."
        '
        'dlgCharEdit
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(567, 455)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCharEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Character Editor"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.pbChar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgCharEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxColour.ResumeLayout(False)
        Me.GroupBoxColour.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFlip.ResumeLayout(False)
        Me.grpShift.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents pbChar As System.Windows.Forms.PictureBox
    Friend WithEvents chkUpperCase As System.Windows.Forms.CheckBox
    Friend WithEvents chkReverse As System.Windows.Forms.CheckBox
    Friend WithEvents txtBuffer As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPaste As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents grpFlip As System.Windows.Forms.GroupBox
    Friend WithEvents btnFlipLR As System.Windows.Forms.Button
    Friend WithEvents btnFlipUD As System.Windows.Forms.Button
    Friend WithEvents grpShift As System.Windows.Forms.GroupBox
    Friend WithEvents btnShftRight As System.Windows.Forms.Button
    Friend WithEvents btnShftDown As System.Windows.Forms.Button
    Friend WithEvents btnShftLeft As System.Windows.Forms.Button
    Friend WithEvents btnShftUp As System.Windows.Forms.Button
    Friend WithEvents GroupBoxColour As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents optCL3 As System.Windows.Forms.RadioButton
    Friend WithEvents optBK2 As System.Windows.Forms.RadioButton
    Friend WithEvents optBK1 As System.Windows.Forms.RadioButton
    Friend WithEvents optBackgrnd As System.Windows.Forms.RadioButton
    Friend WithEvents chkMulticolour As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents CharactersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromMemoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToMemoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgCharEdit As System.Windows.Forms.DataGridView
    Friend WithEvents CharToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromListingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromMemoryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToListingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToMemoryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
