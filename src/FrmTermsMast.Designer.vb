<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTermsMast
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtTerms = New System.Windows.Forms.TextBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.ChkProfitAnalysis = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 128
        Me.Label2.Text = "Terms and Conditions"
        '
        'TxtTerms
        '
        Me.TxtTerms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTerms.Location = New System.Drawing.Point(30, 38)
        Me.TxtTerms.MaxLength = 3000
        Me.TxtTerms.Multiline = True
        Me.TxtTerms.Name = "TxtTerms"
        Me.TxtTerms.Size = New System.Drawing.Size(357, 74)
        Me.TxtTerms.TabIndex = 0
        Me.TxtTerms.Tag = ""
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(266, 154)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 2
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ChkProfitAnalysis
        '
        Me.ChkProfitAnalysis.AutoSize = True
        Me.ChkProfitAnalysis.Location = New System.Drawing.Point(31, 131)
        Me.ChkProfitAnalysis.Name = "ChkProfitAnalysis"
        Me.ChkProfitAnalysis.Size = New System.Drawing.Size(207, 17)
        Me.ChkProfitAnalysis.TabIndex = 1
        Me.ChkProfitAnalysis.Text = "Use Profit Analysis in Sale Transaction"
        Me.ChkProfitAnalysis.UseVisualStyleBackColor = True
        '
        'FrmTermsMast
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(421, 202)
        Me.Controls.Add(Me.ChkProfitAnalysis)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtTerms)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTermsMast"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Terms and Conditions Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTerms As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkProfitAnalysis As System.Windows.Forms.CheckBox
End Class
