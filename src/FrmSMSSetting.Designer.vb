<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSMSSetting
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtAPI = New System.Windows.Forms.TextBox
        Me.TxtSenderID = New System.Windows.Forms.TextBox
        Me.TxtUserID = New System.Windows.Forms.TextBox
        Me.TxtPWD = New System.Windows.Forms.TextBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.ChkInvoiceSMs = New System.Windows.Forms.CheckBox
        Me.ChkReceiptEntry = New System.Windows.Forms.CheckBox
        Me.ChkEWMSms = New System.Windows.Forms.CheckBox
        Me.ChkReminderSMS = New System.Windows.Forms.CheckBox
        Me.ChkDayEndPosting = New System.Windows.Forms.CheckBox
        Me.TxtSecurityKey = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "SMS API"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Sender ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "User ID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(390, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Password"
        '
        'TxtAPI
        '
        Me.TxtAPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAPI.Location = New System.Drawing.Point(115, 23)
        Me.TxtAPI.MaxLength = 500
        Me.TxtAPI.Name = "TxtAPI"
        Me.TxtAPI.Size = New System.Drawing.Size(440, 20)
        Me.TxtAPI.TabIndex = 0
        Me.TxtAPI.Tag = ""
        '
        'TxtSenderID
        '
        Me.TxtSenderID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSenderID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSenderID.Location = New System.Drawing.Point(115, 49)
        Me.TxtSenderID.MaxLength = 6
        Me.TxtSenderID.Name = "TxtSenderID"
        Me.TxtSenderID.Size = New System.Drawing.Size(106, 20)
        Me.TxtSenderID.TabIndex = 1
        Me.TxtSenderID.Tag = ""
        '
        'TxtUserID
        '
        Me.TxtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUserID.Location = New System.Drawing.Point(115, 75)
        Me.TxtUserID.MaxLength = 20
        Me.TxtUserID.Name = "TxtUserID"
        Me.TxtUserID.Size = New System.Drawing.Size(106, 20)
        Me.TxtUserID.TabIndex = 2
        Me.TxtUserID.Tag = ""
        '
        'TxtPWD
        '
        Me.TxtPWD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPWD.Location = New System.Drawing.Point(449, 75)
        Me.TxtPWD.MaxLength = 20
        Me.TxtPWD.Name = "TxtPWD"
        Me.TxtPWD.Size = New System.Drawing.Size(106, 20)
        Me.TxtPWD.TabIndex = 3
        Me.TxtPWD.Tag = ""
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(449, 206)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 10
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ChkInvoiceSMs
        '
        Me.ChkInvoiceSMs.AutoSize = True
        Me.ChkInvoiceSMs.Location = New System.Drawing.Point(29, 141)
        Me.ChkInvoiceSMs.Name = "ChkInvoiceSMs"
        Me.ChkInvoiceSMs.Size = New System.Drawing.Size(220, 17)
        Me.ChkInvoiceSMs.TabIndex = 5
        Me.ChkInvoiceSMs.Text = "Send Thank You SMS After Sale Invoice"
        Me.ChkInvoiceSMs.UseVisualStyleBackColor = True
        '
        'ChkReceiptEntry
        '
        Me.ChkReceiptEntry.AutoSize = True
        Me.ChkReceiptEntry.Location = New System.Drawing.Point(29, 164)
        Me.ChkReceiptEntry.Name = "ChkReceiptEntry"
        Me.ChkReceiptEntry.Size = New System.Drawing.Size(225, 17)
        Me.ChkReceiptEntry.TabIndex = 6
        Me.ChkReceiptEntry.Text = "Send Thank You SMS After Receipt Entry"
        Me.ChkReceiptEntry.UseVisualStyleBackColor = True
        '
        'ChkEWMSms
        '
        Me.ChkEWMSms.AutoSize = True
        Me.ChkEWMSms.Location = New System.Drawing.Point(29, 187)
        Me.ChkEWMSms.Name = "ChkEWMSms"
        Me.ChkEWMSms.Size = New System.Drawing.Size(220, 17)
        Me.ChkEWMSms.TabIndex = 7
        Me.ChkEWMSms.Text = "Send Employee Work Management SMS"
        Me.ChkEWMSms.UseVisualStyleBackColor = True
        '
        'ChkReminderSMS
        '
        Me.ChkReminderSMS.AutoSize = True
        Me.ChkReminderSMS.Location = New System.Drawing.Point(29, 210)
        Me.ChkReminderSMS.Name = "ChkReminderSMS"
        Me.ChkReminderSMS.Size = New System.Drawing.Size(125, 17)
        Me.ChkReminderSMS.TabIndex = 8
        Me.ChkReminderSMS.Text = "Send Reminder SMS"
        Me.ChkReminderSMS.UseVisualStyleBackColor = True
        '
        'ChkDayEndPosting
        '
        Me.ChkDayEndPosting.AutoSize = True
        Me.ChkDayEndPosting.Location = New System.Drawing.Point(29, 233)
        Me.ChkDayEndPosting.Name = "ChkDayEndPosting"
        Me.ChkDayEndPosting.Size = New System.Drawing.Size(171, 17)
        Me.ChkDayEndPosting.TabIndex = 9
        Me.ChkDayEndPosting.Text = "Send SMS of Day End Posting"
        Me.ChkDayEndPosting.UseVisualStyleBackColor = True
        '
        'TxtSecurityKey
        '
        Me.TxtSecurityKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSecurityKey.Location = New System.Drawing.Point(115, 101)
        Me.TxtSecurityKey.MaxLength = 500
        Me.TxtSecurityKey.Name = "TxtSecurityKey"
        Me.TxtSecurityKey.Size = New System.Drawing.Size(440, 20)
        Me.TxtSecurityKey.TabIndex = 4
        Me.TxtSecurityKey.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Security Key"
        '
        'FrmSMSSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(604, 277)
        Me.Controls.Add(Me.TxtSecurityKey)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ChkDayEndPosting)
        Me.Controls.Add(Me.ChkReminderSMS)
        Me.Controls.Add(Me.ChkEWMSms)
        Me.Controls.Add(Me.ChkReceiptEntry)
        Me.Controls.Add(Me.ChkInvoiceSMs)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtPWD)
        Me.Controls.Add(Me.TxtUserID)
        Me.Controls.Add(Me.TxtSenderID)
        Me.Controls.Add(Me.TxtAPI)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSMSSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtAPI As System.Windows.Forms.TextBox
    Friend WithEvents TxtSenderID As System.Windows.Forms.TextBox
    Friend WithEvents TxtUserID As System.Windows.Forms.TextBox
    Friend WithEvents TxtPWD As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkInvoiceSMs As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReceiptEntry As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEWMSms As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReminderSMS As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDayEndPosting As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSecurityKey As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
