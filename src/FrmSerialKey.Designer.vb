<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSerialKey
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
        Me.BtnSave = New System.Windows.Forms.Button
        Me.TxtSerialKey = New System.Windows.Forms.TextBox
        Me.TxtMachineCode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(380, 91)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 15
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TxtSerialKey
        '
        Me.TxtSerialKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerialKey.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSerialKey.Location = New System.Drawing.Point(128, 48)
        Me.TxtSerialKey.MaxLength = 23
        Me.TxtSerialKey.Name = "TxtSerialKey"
        Me.TxtSerialKey.Size = New System.Drawing.Size(357, 20)
        Me.TxtSerialKey.TabIndex = 14
        Me.TxtSerialKey.TabStop = False
        Me.TxtSerialKey.Tag = ""
        '
        'TxtMachineCode
        '
        Me.TxtMachineCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMachineCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMachineCode.Location = New System.Drawing.Point(128, 22)
        Me.TxtMachineCode.MaxLength = 23
        Me.TxtMachineCode.Name = "TxtMachineCode"
        Me.TxtMachineCode.ReadOnly = True
        Me.TxtMachineCode.Size = New System.Drawing.Size(357, 20)
        Me.TxtMachineCode.TabIndex = 13
        Me.TxtMachineCode.TabStop = False
        Me.TxtMachineCode.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Serial Key"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Machine Code"
        '
        'FrmSerialKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(519, 131)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtSerialKey)
        Me.Controls.Add(Me.TxtMachineCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSerialKey"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Serial Key"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtSerialKey As System.Windows.Forms.TextBox
    Friend WithEvents TxtMachineCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
