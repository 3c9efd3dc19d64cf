<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintDirect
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
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbtnRA4Page = New System.Windows.Forms.RadioButton
        Me.rbtnA4Page = New System.Windows.Forms.RadioButton
        Me.rbtnHA4Page = New System.Windows.Forms.RadioButton
        Me.rbtnNA4Page = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 212)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Printer Option"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(172, 159)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 30)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbtnRA4Page)
        Me.GroupBox4.Controls.Add(Me.rbtnA4Page)
        Me.GroupBox4.Controls.Add(Me.rbtnHA4Page)
        Me.GroupBox4.Controls.Add(Me.rbtnNA4Page)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 21)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(396, 108)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'rbtnRA4Page
        '
        Me.rbtnRA4Page.AutoSize = True
        Me.rbtnRA4Page.Location = New System.Drawing.Point(6, 66)
        Me.rbtnRA4Page.Name = "rbtnRA4Page"
        Me.rbtnRA4Page.Size = New System.Drawing.Size(131, 20)
        Me.rbtnRA4Page.TabIndex = 3
        Me.rbtnRA4Page.TabStop = True
        Me.rbtnRA4Page.Text = "Receipt Size Print"
        Me.rbtnRA4Page.UseVisualStyleBackColor = True
        '
        'rbtnA4Page
        '
        Me.rbtnA4Page.AutoSize = True
        Me.rbtnA4Page.Location = New System.Drawing.Point(10, 21)
        Me.rbtnA4Page.Name = "rbtnA4Page"
        Me.rbtnA4Page.Size = New System.Drawing.Size(127, 20)
        Me.rbtnA4Page.TabIndex = 2
        Me.rbtnA4Page.TabStop = True
        Me.rbtnA4Page.Text = "Print On A4 Page"
        Me.rbtnA4Page.UseVisualStyleBackColor = True
        '
        'rbtnHA4Page
        '
        Me.rbtnHA4Page.AutoSize = True
        Me.rbtnHA4Page.Location = New System.Drawing.Point(182, 21)
        Me.rbtnHA4Page.Name = "rbtnHA4Page"
        Me.rbtnHA4Page.Size = New System.Drawing.Size(154, 20)
        Me.rbtnHA4Page.TabIndex = 1
        Me.rbtnHA4Page.TabStop = True
        Me.rbtnHA4Page.Text = "Print On Half A4 Page"
        Me.rbtnHA4Page.UseVisualStyleBackColor = True
        '
        'rbtnNA4Page
        '
        Me.rbtnNA4Page.AutoSize = True
        Me.rbtnNA4Page.Checked = True
        Me.rbtnNA4Page.Location = New System.Drawing.Point(182, 66)
        Me.rbtnNA4Page.Name = "rbtnNA4Page"
        Me.rbtnNA4Page.Size = New System.Drawing.Size(59, 20)
        Me.rbtnNA4Page.TabIndex = 0
        Me.rbtnNA4Page.TabStop = True
        Me.rbtnNA4Page.Text = "None"
        Me.rbtnNA4Page.UseVisualStyleBackColor = True
        '
        'FrmPrintDirect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(439, 236)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmPrintDirect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Setting"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnNA4Page As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnRA4Page As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnA4Page As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnHA4Page As System.Windows.Forms.RadioButton
End Class
