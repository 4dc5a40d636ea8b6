<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfgScreenCodes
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
        Me.btnLoad = New System.Windows.Forms.Button
        Me.optCustom = New System.Windows.Forms.RadioButton
        Me.optBasText = New System.Windows.Forms.RadioButton
        Me.optTOK64 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optMultRight = New System.Windows.Forms.RadioButton
        Me.optMultLeft = New System.Windows.Forms.RadioButton
        Me.GridCodes = New System.Windows.Forms.DataGridView
        Me.clmCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmString = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLoad)
        Me.GroupBox1.Controls.Add(Me.optCustom)
        Me.GroupBox1.Controls.Add(Me.optBasText)
        Me.GroupBox1.Controls.Add(Me.optTOK64)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GridCodes)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 324)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Screen Codes"
        '
        'btnLoad
        '
        Me.btnLoad.Enabled = False
        Me.btnLoad.Location = New System.Drawing.Point(31, 88)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(75, 23)
        Me.btnLoad.TabIndex = 159
        Me.btnLoad.Text = "Load..."
        Me.btnLoad.UseVisualStyleBackColor = True
        Me.btnLoad.Visible = False
        '
        'optCustom
        '
        Me.optCustom.AutoSize = True
        Me.optCustom.Location = New System.Drawing.Point(16, 65)
        Me.optCustom.Name = "optCustom"
        Me.optCustom.Size = New System.Drawing.Size(82, 17)
        Me.optCustom.TabIndex = 158
        Me.optCustom.TabStop = True
        Me.optCustom.Text = "Use Custom"
        Me.optCustom.UseVisualStyleBackColor = True
        Me.optCustom.Visible = False
        '
        'optBasText
        '
        Me.optBasText.AutoSize = True
        Me.optBasText.Location = New System.Drawing.Point(16, 42)
        Me.optBasText.Name = "optBasText"
        Me.optBasText.Size = New System.Drawing.Size(86, 17)
        Me.optBasText.TabIndex = 157
        Me.optBasText.TabStop = True
        Me.optBasText.Text = "Use BasText"
        Me.optBasText.UseVisualStyleBackColor = True
        '
        'optTOK64
        '
        Me.optTOK64.AutoSize = True
        Me.optTOK64.Location = New System.Drawing.Point(16, 19)
        Me.optTOK64.Name = "optTOK64"
        Me.optTOK64.Size = New System.Drawing.Size(78, 17)
        Me.optTOK64.TabIndex = 156
        Me.optTOK64.TabStop = True
        Me.optTOK64.Text = "Use Tok64"
        Me.optTOK64.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optMultRight)
        Me.GroupBox2.Controls.Add(Me.optMultLeft)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 248)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(265, 70)
        Me.GroupBox2.TabIndex = 155
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Formatting"
        Me.GroupBox2.Visible = False
        '
        'optMultRight
        '
        Me.optMultRight.AutoSize = True
        Me.optMultRight.Location = New System.Drawing.Point(10, 42)
        Me.optMultRight.Name = "optMultRight"
        Me.optMultRight.Size = New System.Drawing.Size(226, 17)
        Me.optMultRight.TabIndex = 1
        Me.optMultRight.TabStop = True
        Me.optMultRight.Text = "Multiplier after the Screen Code ({down*3})"
        Me.optMultRight.UseVisualStyleBackColor = True
        '
        'optMultLeft
        '
        Me.optMultLeft.AutoSize = True
        Me.optMultLeft.Location = New System.Drawing.Point(10, 19)
        Me.optMultLeft.Name = "optMultLeft"
        Me.optMultLeft.Size = New System.Drawing.Size(235, 17)
        Me.optMultLeft.TabIndex = 0
        Me.optMultLeft.TabStop = True
        Me.optMultLeft.Text = "Multiplier before the Screen Code ({3*down})"
        Me.optMultLeft.UseVisualStyleBackColor = True
        '
        'GridCodes
        '
        Me.GridCodes.AllowUserToAddRows = False
        Me.GridCodes.AllowUserToDeleteRows = False
        Me.GridCodes.AllowUserToResizeColumns = False
        Me.GridCodes.AllowUserToResizeRows = False
        Me.GridCodes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridCodes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmCode, Me.clmString})
        Me.GridCodes.Location = New System.Drawing.Point(134, 19)
        Me.GridCodes.MultiSelect = False
        Me.GridCodes.Name = "GridCodes"
        Me.GridCodes.RowHeadersVisible = False
        Me.GridCodes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridCodes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridCodes.Size = New System.Drawing.Size(265, 223)
        Me.GridCodes.TabIndex = 154
        Me.GridCodes.Visible = False
        '
        'clmCode
        '
        Me.clmCode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.clmCode.HeaderText = "Screen Code"
        Me.clmCode.Name = "clmCode"
        Me.clmCode.ReadOnly = True
        Me.clmCode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmString
        '
        Me.clmString.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.clmString.HeaderText = "String"
        Me.clmString.Name = "clmString"
        Me.clmString.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmString.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'frmCfgScreenCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 346)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCfgScreenCodes"
        Me.Text = "frmCfgScreenCodes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GridCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optMultRight As System.Windows.Forms.RadioButton
    Friend WithEvents optMultLeft As System.Windows.Forms.RadioButton
    Friend WithEvents GridCodes As System.Windows.Forms.DataGridView
    Friend WithEvents clmCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmString As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents optCustom As System.Windows.Forms.RadioButton
    Friend WithEvents optBasText As System.Windows.Forms.RadioButton
    Friend WithEvents optTOK64 As System.Windows.Forms.RadioButton
End Class
