<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisassembler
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisassembler))
        Me.txtDisassembly = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnDisassemble = New System.Windows.Forms.Button()
        Me.txtStartAddress = New System.Windows.Forms.TextBox()
        Me.txtLength = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkShowROM = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtDisassembly
        '
        Me.txtDisassembly.AcceptsReturn = True
        Me.txtDisassembly.AcceptsTab = True
        Me.txtDisassembly.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisassembly.Location = New System.Drawing.Point(10, 78)
        Me.txtDisassembly.Multiline = True
        Me.txtDisassembly.Name = "txtDisassembly"
        Me.txtDisassembly.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDisassembly.Size = New System.Drawing.Size(280, 303)
        Me.txtDisassembly.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Start Address (hex)"
        '
        'btnDisassemble
        '
        Me.btnDisassemble.Location = New System.Drawing.Point(215, 27)
        Me.btnDisassemble.Name = "btnDisassemble"
        Me.btnDisassemble.Size = New System.Drawing.Size(75, 23)
        Me.btnDisassemble.TabIndex = 3
        Me.btnDisassemble.Text = "Go"
        Me.btnDisassemble.UseVisualStyleBackColor = True
        '
        'txtStartAddress
        '
        Me.txtStartAddress.Location = New System.Drawing.Point(109, 6)
        Me.txtStartAddress.Name = "txtStartAddress"
        Me.txtStartAddress.Size = New System.Drawing.Size(100, 20)
        Me.txtStartAddress.TabIndex = 4
        '
        'txtLength
        '
        Me.txtLength.Location = New System.Drawing.Point(109, 29)
        Me.txtLength.Name = "txtLength"
        Me.txtLength.Size = New System.Drawing.Size(100, 20)
        Me.txtLength.TabIndex = 6
        Me.txtLength.Text = "$FF"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Length (hex)"
        '
        'chkShowROM
        '
        Me.chkShowROM.AutoSize = True
        Me.chkShowROM.Checked = True
        Me.chkShowROM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowROM.Location = New System.Drawing.Point(109, 55)
        Me.chkShowROM.Name = "chkShowROM"
        Me.chkShowROM.Size = New System.Drawing.Size(121, 17)
        Me.chkShowROM.TabIndex = 7
        Me.chkShowROM.Text = "Show ROM symbols"
        Me.chkShowROM.UseVisualStyleBackColor = True
        '
        'frmDisassembler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(305, 413)
        Me.Controls.Add(Me.chkShowROM)
        Me.Controls.Add(Me.txtLength)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtStartAddress)
        Me.Controls.Add(Me.btnDisassemble)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDisassembly)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDisassembler"
        Me.Text = "Disassembler"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDisassembly As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDisassemble As System.Windows.Forms.Button
    Friend WithEvents txtStartAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtLength As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkShowROM As System.Windows.Forms.CheckBox
End Class
