<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDayEnd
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblCash = New System.Windows.Forms.Label()
        Me.LblPurc = New System.Windows.Forms.Label()
        Me.LblSale = New System.Windows.Forms.Label()
        Me.LblCashInHand = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnSendSMS = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(187, 24)
        Me.Label2.TabIndex = 94
        Me.Label2.Text = "Total Sale"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(236, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 24)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Total Purchase"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(469, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(187, 24)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "Cash Received"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCash
        '
        Me.LblCash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCash.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblCash.Location = New System.Drawing.Point(468, 70)
        Me.LblCash.Name = "LblCash"
        Me.LblCash.Size = New System.Drawing.Size(187, 24)
        Me.LblCash.TabIndex = 99
        Me.LblCash.Text = "0"
        Me.LblCash.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPurc
        '
        Me.LblPurc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPurc.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPurc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblPurc.Location = New System.Drawing.Point(235, 70)
        Me.LblPurc.Name = "LblPurc"
        Me.LblPurc.Size = New System.Drawing.Size(187, 24)
        Me.LblPurc.TabIndex = 98
        Me.LblPurc.Text = "0"
        Me.LblPurc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSale
        '
        Me.LblSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSale.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblSale.Location = New System.Drawing.Point(10, 70)
        Me.LblSale.Name = "LblSale"
        Me.LblSale.Size = New System.Drawing.Size(187, 24)
        Me.LblSale.TabIndex = 97
        Me.LblSale.Text = "0"
        Me.LblSale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCashInHand
        '
        Me.LblCashInHand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCashInHand.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCashInHand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblCashInHand.Location = New System.Drawing.Point(235, 160)
        Me.LblCashInHand.Name = "LblCashInHand"
        Me.LblCashInHand.Size = New System.Drawing.Size(187, 24)
        Me.LblCashInHand.TabIndex = 101
        Me.LblCashInHand.Text = "0"
        Me.LblCashInHand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(236, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(187, 24)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "Cash In Hand"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSendSMS
        '
        Me.BtnSendSMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSendSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSendSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSendSMS.Location = New System.Drawing.Point(248, 201)
        Me.BtnSendSMS.Name = "BtnSendSMS"
        Me.BtnSendSMS.Size = New System.Drawing.Size(164, 36)
        Me.BtnSendSMS.TabIndex = 102
        Me.BtnSendSMS.Text = "SEND SMS"
        Me.BtnSendSMS.UseVisualStyleBackColor = False
        '
        'FrmDayEnd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(672, 249)
        Me.Controls.Add(Me.BtnSendSMS)
        Me.Controls.Add(Me.LblCashInHand)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblCash)
        Me.Controls.Add(Me.LblPurc)
        Me.Controls.Add(Me.LblSale)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDayEnd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Day Ending...."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblCash As System.Windows.Forms.Label
    Friend WithEvents LblPurc As System.Windows.Forms.Label
    Friend WithEvents LblSale As System.Windows.Forms.Label
    Friend WithEvents LblCashInHand As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSendSMS As System.Windows.Forms.Button
End Class
