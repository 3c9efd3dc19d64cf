<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTRPrintTo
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
        Me.BtnFullPage = New System.Windows.Forms.Button()
        Me.BtnHalfPage = New System.Windows.Forms.Button()
        Me.LblTransactionType = New System.Windows.Forms.Label()
        Me.LblTrNo = New System.Windows.Forms.Label()
        Me.BtnRecPrint = New System.Windows.Forms.Button()
        Me.RT1 = New System.Windows.Forms.RichTextBox()
        Me.btnPrintCustomHalf = New System.Windows.Forms.Button()
        Me.btnPrintCustomA4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnFullPage
        '
        Me.BtnFullPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFullPage.Location = New System.Drawing.Point(6, 32)
        Me.BtnFullPage.Name = "BtnFullPage"
        Me.BtnFullPage.Size = New System.Drawing.Size(154, 40)
        Me.BtnFullPage.TabIndex = 0
        Me.BtnFullPage.Text = "Print On A4 Page"
        Me.BtnFullPage.UseVisualStyleBackColor = True
        '
        'BtnHalfPage
        '
        Me.BtnHalfPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHalfPage.Location = New System.Drawing.Point(202, 32)
        Me.BtnHalfPage.Name = "BtnHalfPage"
        Me.BtnHalfPage.Size = New System.Drawing.Size(154, 40)
        Me.BtnHalfPage.TabIndex = 1
        Me.BtnHalfPage.Text = "Print On Half A4 Page"
        Me.BtnHalfPage.UseVisualStyleBackColor = True
        '
        'LblTransactionType
        '
        Me.LblTransactionType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblTransactionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTransactionType.ForeColor = System.Drawing.Color.Maroon
        Me.LblTransactionType.Location = New System.Drawing.Point(3, 9)
        Me.LblTransactionType.Name = "LblTransactionType"
        Me.LblTransactionType.Size = New System.Drawing.Size(412, 20)
        Me.LblTransactionType.TabIndex = 194
        Me.LblTransactionType.Text = "Transaction Type"
        Me.LblTransactionType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTrNo
        '
        Me.LblTrNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblTrNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTrNo.ForeColor = System.Drawing.Color.Maroon
        Me.LblTrNo.Location = New System.Drawing.Point(12, 141)
        Me.LblTrNo.Name = "LblTrNo"
        Me.LblTrNo.Size = New System.Drawing.Size(145, 20)
        Me.LblTrNo.TabIndex = 195
        Me.LblTrNo.Text = "0"
        Me.LblTrNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTrNo.Visible = False
        '
        'BtnRecPrint
        '
        Me.BtnRecPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRecPrint.Location = New System.Drawing.Point(6, 78)
        Me.BtnRecPrint.Name = "BtnRecPrint"
        Me.BtnRecPrint.Size = New System.Drawing.Size(154, 40)
        Me.BtnRecPrint.TabIndex = 196
        Me.BtnRecPrint.Text = "Receipt Size Print"
        Me.BtnRecPrint.UseVisualStyleBackColor = True
        '
        'RT1
        '
        Me.RT1.Font = New System.Drawing.Font("Lucida Sans Typewriter", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RT1.Location = New System.Drawing.Point(6, 178)
        Me.RT1.Name = "RT1"
        Me.RT1.Size = New System.Drawing.Size(415, 107)
        Me.RT1.TabIndex = 197
        Me.RT1.Text = ""
        '
        'btnPrintCustomHalf
        '
        Me.btnPrintCustomHalf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintCustomHalf.Location = New System.Drawing.Point(202, 78)
        Me.btnPrintCustomHalf.Name = "btnPrintCustomHalf"
        Me.btnPrintCustomHalf.Size = New System.Drawing.Size(189, 23)
        Me.btnPrintCustomHalf.TabIndex = 198
        Me.btnPrintCustomHalf.Text = "Print On Custom Format A4 Half"
        Me.btnPrintCustomHalf.UseVisualStyleBackColor = True
        '
        'btnPrintCustomA4
        '
        Me.btnPrintCustomA4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintCustomA4.Location = New System.Drawing.Point(202, 107)
        Me.btnPrintCustomA4.Name = "btnPrintCustomA4"
        Me.btnPrintCustomA4.Size = New System.Drawing.Size(163, 23)
        Me.btnPrintCustomA4.TabIndex = 199
        Me.btnPrintCustomA4.Text = "Print On Custom Format A4"
        Me.btnPrintCustomA4.UseVisualStyleBackColor = True
        '
        'FrmTRPrintTo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(427, 142)
        Me.Controls.Add(Me.btnPrintCustomA4)
        Me.Controls.Add(Me.btnPrintCustomHalf)
        Me.Controls.Add(Me.RT1)
        Me.Controls.Add(Me.BtnRecPrint)
        Me.Controls.Add(Me.LblTrNo)
        Me.Controls.Add(Me.LblTransactionType)
        Me.Controls.Add(Me.BtnHalfPage)
        Me.Controls.Add(Me.BtnFullPage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTRPrintTo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Page For Print"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnFullPage As System.Windows.Forms.Button
    Friend WithEvents BtnHalfPage As System.Windows.Forms.Button
    Friend WithEvents LblTransactionType As System.Windows.Forms.Label
    Friend WithEvents LblTrNo As System.Windows.Forms.Label
    Friend WithEvents BtnRecPrint As System.Windows.Forms.Button
    Friend WithEvents RT1 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnPrintCustomHalf As System.Windows.Forms.Button
    Friend WithEvents btnPrintCustomA4 As System.Windows.Forms.Button
End Class
