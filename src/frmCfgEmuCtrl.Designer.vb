<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfgEmuCtrl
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEmuParams = New System.Windows.Forms.TextBox()
        Me.txtMemCfg = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDelay = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkKillEmu = New System.Windows.Forms.CheckBox()
        Me.btnPrgDir = New System.Windows.Forms.Button()
        Me.txtEmuPath = New System.Windows.Forms.TextBox()
        Me.btnEmuPath = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAuto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTempPath = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.txtDelay)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkKillEmu)
        Me.GroupBox1.Controls.Add(Me.btnPrgDir)
        Me.GroupBox1.Controls.Add(Me.txtEmuPath)
        Me.GroupBox1.Controls.Add(Me.btnEmuPath)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAuto)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtTempPath)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 324)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Emulator Control"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtEmuParams)
        Me.GroupBox2.Controls.Add(Me.txtMemCfg)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 148)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(307, 81)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "VICE Parameters"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Emulator Parameters"
        '
        'txtEmuParams
        '
        Me.txtEmuParams.Location = New System.Drawing.Point(120, 19)
        Me.txtEmuParams.Name = "txtEmuParams"
        Me.txtEmuParams.Size = New System.Drawing.Size(181, 20)
        Me.txtEmuParams.TabIndex = 5
        '
        'txtMemCfg
        '
        Me.txtMemCfg.Location = New System.Drawing.Point(120, 45)
        Me.txtMemCfg.Name = "txtMemCfg"
        Me.txtMemCfg.Size = New System.Drawing.Size(181, 20)
        Me.txtMemCfg.TabIndex = 33
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Memory Parameters"
        '
        'txtDelay
        '
        Me.txtDelay.Location = New System.Drawing.Point(48, 266)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(40, 20)
        Me.txtDelay.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(94, 269)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "second(s) before launching"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 269)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Wait"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Temporary .prg Directory"
        '
        'chkKillEmu
        '
        Me.chkKillEmu.AutoSize = True
        Me.chkKillEmu.Location = New System.Drawing.Point(19, 244)
        Me.chkKillEmu.Name = "chkKillEmu"
        Me.chkKillEmu.Size = New System.Drawing.Size(199, 17)
        Me.chkKillEmu.TabIndex = 29
        Me.chkKillEmu.Text = "Close emulator if it's already running?"
        Me.chkKillEmu.UseVisualStyleBackColor = True
        '
        'btnPrgDir
        '
        Me.btnPrgDir.Location = New System.Drawing.Point(269, 78)
        Me.btnPrgDir.Name = "btnPrgDir"
        Me.btnPrgDir.Size = New System.Drawing.Size(75, 23)
        Me.btnPrgDir.TabIndex = 3
        Me.btnPrgDir.Text = "Browse..."
        Me.btnPrgDir.UseVisualStyleBackColor = True
        '
        'txtEmuPath
        '
        Me.txtEmuPath.Location = New System.Drawing.Point(19, 32)
        Me.txtEmuPath.Name = "txtEmuPath"
        Me.txtEmuPath.Size = New System.Drawing.Size(246, 20)
        Me.txtEmuPath.TabIndex = 0
        '
        'btnEmuPath
        '
        Me.btnEmuPath.Location = New System.Drawing.Point(269, 30)
        Me.btnEmuPath.Name = "btnEmuPath"
        Me.btnEmuPath.Size = New System.Drawing.Size(75, 23)
        Me.btnEmuPath.TabIndex = 1
        Me.btnEmuPath.Text = "Browse..."
        Me.btnEmuPath.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"VICE", "CCS64", "HOXS64"})
        Me.ComboBox1.Location = New System.Drawing.Point(271, 108)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(130, 21)
        Me.ComboBox1.TabIndex = 6
        Me.ComboBox1.Text = "Choose your Emulator"
        Me.ComboBox1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Emulator and path"
        '
        'txtAuto
        '
        Me.txtAuto.Location = New System.Drawing.Point(131, 108)
        Me.txtAuto.Name = "txtAuto"
        Me.txtAuto.Size = New System.Drawing.Size(134, 20)
        Me.txtAuto.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Autolaunch .prg Name"
        '
        'txtTempPath
        '
        Me.txtTempPath.Location = New System.Drawing.Point(19, 80)
        Me.txtTempPath.Name = "txtTempPath"
        Me.txtTempPath.Size = New System.Drawing.Size(246, 20)
        Me.txtTempPath.TabIndex = 2
        '
        'frmCfgEmuCtrl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 388)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCfgEmuCtrl"
        Me.Text = "frmCfgEmuCtrl"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDelay As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEmuParams As System.Windows.Forms.TextBox
    Friend WithEvents chkKillEmu As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrgDir As System.Windows.Forms.Button
    Friend WithEvents txtEmuPath As System.Windows.Forms.TextBox
    Friend WithEvents btnEmuPath As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAuto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTempPath As System.Windows.Forms.TextBox
    Friend WithEvents txtMemCfg As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
