<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExportTally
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
        Me.BtnMasterExport = New System.Windows.Forms.Button()
        Me.BtnTrExport = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'BtnMasterExport
        '
        Me.BtnMasterExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMasterExport.Location = New System.Drawing.Point(13, 18)
        Me.BtnMasterExport.Name = "BtnMasterExport"
        Me.BtnMasterExport.Size = New System.Drawing.Size(181, 70)
        Me.BtnMasterExport.TabIndex = 0
        Me.BtnMasterExport.Text = "Export Master Data"
        Me.BtnMasterExport.UseVisualStyleBackColor = True
        '
        'BtnTrExport
        '
        Me.BtnTrExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTrExport.Location = New System.Drawing.Point(200, 18)
        Me.BtnTrExport.Name = "BtnTrExport"
        Me.BtnTrExport.Size = New System.Drawing.Size(181, 70)
        Me.BtnTrExport.TabIndex = 1
        Me.BtnTrExport.Text = "Export Transaction Data"
        Me.BtnTrExport.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "XML File|*.xml"
        '
        'FrmExportTally
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(395, 107)
        Me.Controls.Add(Me.BtnTrExport)
        Me.Controls.Add(Me.BtnMasterExport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExportTally"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export To Tally"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnMasterExport As System.Windows.Forms.Button
    Friend WithEvents BtnTrExport As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
