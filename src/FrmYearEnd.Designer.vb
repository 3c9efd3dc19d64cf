<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmYearEnd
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
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.BtnYearEnd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(-1, 71)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(497, 21)
        Me.PB1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB1.TabIndex = 51
        Me.PB1.Visible = False
        '
        'BtnYearEnd
        '
        Me.BtnYearEnd.Location = New System.Drawing.Point(103, 27)
        Me.BtnYearEnd.Name = "BtnYearEnd"
        Me.BtnYearEnd.Size = New System.Drawing.Size(286, 38)
        Me.BtnYearEnd.TabIndex = 50
        Me.BtnYearEnd.Text = "Start Year End"
        Me.BtnYearEnd.UseVisualStyleBackColor = True
        '
        'FrmYearEnd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 92)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.BtnYearEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmYearEnd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Year ending..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnYearEnd As System.Windows.Forms.Button
End Class
