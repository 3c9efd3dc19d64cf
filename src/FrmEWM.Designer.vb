<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEWM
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
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtAcName2 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode2 = New System.Windows.Forms.Button()
        Me.TxtAcCode2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtMobileNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCustName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCustMobNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtAddress = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtWorkDesc = New System.Windows.Forms.TextBox()
        Me.DTPAppointmentDate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DTPReminderSMS = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(469, 12)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(97, 20)
        Me.DTPDate.TabIndex = 115
        Me.DTPDate.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'TxtID
        '
        Me.TxtID.BackColor = System.Drawing.SystemColors.Control
        Me.TxtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtID.Location = New System.Drawing.Point(192, 12)
        Me.TxtID.Name = "TxtID"
        Me.TxtID.ReadOnly = True
        Me.TxtID.Size = New System.Drawing.Size(71, 20)
        Me.TxtID.TabIndex = 118
        Me.TxtID.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(373, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(168, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 13)
        Me.Label2.TabIndex = 116
        Me.Label2.Text = "ID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName2
        '
        Me.TxtAcName2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName2.Location = New System.Drawing.Point(282, 48)
        Me.TxtAcName2.Name = "TxtAcName2"
        Me.TxtAcName2.ReadOnly = True
        Me.TxtAcName2.Size = New System.Drawing.Size(284, 20)
        Me.TxtAcName2.TabIndex = 122
        Me.TxtAcName2.TabStop = False
        Me.TxtAcName2.Tag = ""
        '
        'BtnAcCode2
        '
        Me.BtnAcCode2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode2.Location = New System.Drawing.Point(245, 48)
        Me.BtnAcCode2.Name = "BtnAcCode2"
        Me.BtnAcCode2.Size = New System.Drawing.Size(31, 20)
        Me.BtnAcCode2.TabIndex = 119
        Me.BtnAcCode2.Text = "---"
        Me.BtnAcCode2.UseVisualStyleBackColor = True
        '
        'TxtAcCode2
        '
        Me.TxtAcCode2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode2.Location = New System.Drawing.Point(192, 48)
        Me.TxtAcCode2.Name = "TxtAcCode2"
        Me.TxtAcCode2.ReadOnly = True
        Me.TxtAcCode2.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode2.TabIndex = 121
        Me.TxtAcCode2.TabStop = False
        Me.TxtAcCode2.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(133, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "Employee"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(50, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 20)
        Me.Label4.TabIndex = 125
        Me.Label4.Text = "Employee Mobile No"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMobileNo
        '
        Me.TxtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMobileNo.Location = New System.Drawing.Point(192, 74)
        Me.TxtMobileNo.MaxLength = 20
        Me.TxtMobileNo.Name = "TxtMobileNo"
        Me.TxtMobileNo.Size = New System.Drawing.Size(140, 20)
        Me.TxtMobileNo.TabIndex = 124
        Me.TxtMobileNo.Tag = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(92, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 20)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = "Customer Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCustName
        '
        Me.TxtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCustName.Location = New System.Drawing.Point(192, 100)
        Me.TxtCustName.MaxLength = 20
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.Size = New System.Drawing.Size(374, 20)
        Me.TxtCustName.TabIndex = 126
        Me.TxtCustName.Tag = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(47, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 20)
        Me.Label6.TabIndex = 129
        Me.Label6.Text = "Customer Mobile No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCustMobNo
        '
        Me.TxtCustMobNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCustMobNo.Location = New System.Drawing.Point(192, 126)
        Me.TxtCustMobNo.MaxLength = 20
        Me.TxtCustMobNo.Name = "TxtCustMobNo"
        Me.TxtCustMobNo.Size = New System.Drawing.Size(140, 20)
        Me.TxtCustMobNo.TabIndex = 128
        Me.TxtCustMobNo.Tag = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(92, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 20)
        Me.Label7.TabIndex = 131
        Me.Label7.Text = "Address"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAddress
        '
        Me.TxtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAddress.Location = New System.Drawing.Point(192, 152)
        Me.TxtAddress.MaxLength = 200
        Me.TxtAddress.Multiline = True
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.Size = New System.Drawing.Size(374, 48)
        Me.TxtAddress.TabIndex = 130
        Me.TxtAddress.Tag = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(92, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 20)
        Me.Label8.TabIndex = 133
        Me.Label8.Text = "Work Description"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtWorkDesc
        '
        Me.TxtWorkDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtWorkDesc.Location = New System.Drawing.Point(192, 206)
        Me.TxtWorkDesc.MaxLength = 200
        Me.TxtWorkDesc.Multiline = True
        Me.TxtWorkDesc.Name = "TxtWorkDesc"
        Me.TxtWorkDesc.Size = New System.Drawing.Size(374, 48)
        Me.TxtWorkDesc.TabIndex = 132
        Me.TxtWorkDesc.Tag = ""
        '
        'DTPAppointmentDate
        '
        Me.DTPAppointmentDate.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DTPAppointmentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPAppointmentDate.Location = New System.Drawing.Point(192, 260)
        Me.DTPAppointmentDate.Name = "DTPAppointmentDate"
        Me.DTPAppointmentDate.Size = New System.Drawing.Size(163, 20)
        Me.DTPAppointmentDate.TabIndex = 134
        Me.DTPAppointmentDate.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(50, 264)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 13)
        Me.Label9.TabIndex = 135
        Me.Label9.Text = "Appointment Date"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(50, 295)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 13)
        Me.Label10.TabIndex = 136
        Me.Label10.Text = "Status"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbStatus
        '
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Items.AddRange(New Object() {"Work in Progress", "Complete", "Cancel", "Waiting"})
        Me.CmbStatus.Location = New System.Drawing.Point(192, 292)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(160, 21)
        Me.CmbStatus.TabIndex = 137
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(506, 325)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 138
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'DTPReminderSMS
        '
        Me.DTPReminderSMS.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DTPReminderSMS.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPReminderSMS.Location = New System.Drawing.Point(192, 328)
        Me.DTPReminderSMS.Name = "DTPReminderSMS"
        Me.DTPReminderSMS.Size = New System.Drawing.Size(163, 20)
        Me.DTPReminderSMS.TabIndex = 139
        Me.DTPReminderSMS.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(50, 332)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 13)
        Me.Label11.TabIndex = 140
        Me.Label11.Text = "Reminder SMS Date/Time"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmEWM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(672, 373)
        Me.Controls.Add(Me.DTPReminderSMS)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.CmbStatus)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DTPAppointmentDate)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtWorkDesc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtAddress)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtCustMobNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtCustName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtMobileNo)
        Me.Controls.Add(Me.TxtAcName2)
        Me.Controls.Add(Me.BtnAcCode2)
        Me.Controls.Add(Me.TxtAcCode2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.TxtID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEWM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Work Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode2 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCustMobNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtWorkDesc As System.Windows.Forms.TextBox
    Friend WithEvents DTPAppointmentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DTPReminderSMS As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
