<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompanyInfo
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
    Me.Lbl1 = New System.Windows.Forms.Label()
    Me.TxtCmpCode = New System.Windows.Forms.TextBox()
    Me.BtnSave = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TxtCmpName = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.TxtAdd1 = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.TxtAdd2 = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.TxtAdd3 = New System.Windows.Forms.TextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.TxtLicenNos = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.TxtDeclearation = New System.Windows.Forms.TextBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.TxtForSign = New System.Windows.Forms.TextBox()
    Me.GBPhoto = New System.Windows.Forms.GroupBox()
    Me.LnkSelect = New System.Windows.Forms.LinkLabel()
    Me.PicPhoto = New System.Windows.Forms.PictureBox()
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.TxtMobileNo = New System.Windows.Forms.TextBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.TxtBillTopLine = New System.Windows.Forms.TextBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.TxtAdd4 = New System.Windows.Forms.TextBox()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.TxtAdd5 = New System.Windows.Forms.TextBox()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.txtTerms = New System.Windows.Forms.TextBox()
    Me.GBPhoto2 = New System.Windows.Forms.GroupBox()
    Me.Linkselect2 = New System.Windows.Forms.LinkLabel()
    Me.picphoto2 = New System.Windows.Forms.PictureBox()
    Me.GBPhoto.SuspendLayout()
    CType(Me.PicPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GBPhoto2.SuspendLayout()
    CType(Me.picphoto2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Lbl1
    '
    Me.Lbl1.Location = New System.Drawing.Point(19, 9)
    Me.Lbl1.Name = "Lbl1"
    Me.Lbl1.Size = New System.Drawing.Size(122, 20)
    Me.Lbl1.TabIndex = 4
    Me.Lbl1.Text = "Company Code"
    Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtCmpCode
    '
    Me.TxtCmpCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtCmpCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TxtCmpCode.Location = New System.Drawing.Point(147, 11)
    Me.TxtCmpCode.MaxLength = 20
    Me.TxtCmpCode.Name = "TxtCmpCode"
    Me.TxtCmpCode.ReadOnly = True
    Me.TxtCmpCode.Size = New System.Drawing.Size(136, 20)
    Me.TxtCmpCode.TabIndex = 3
    Me.TxtCmpCode.TabStop = False
    Me.TxtCmpCode.Tag = ""
    '
    'BtnSave
    '
    Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.BtnSave.Location = New System.Drawing.Point(680, 413)
    Me.BtnSave.Name = "BtnSave"
    Me.BtnSave.Size = New System.Drawing.Size(121, 27)
    Me.BtnSave.TabIndex = 8
    Me.BtnSave.Text = "SAVE"
    Me.BtnSave.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(19, 35)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(122, 20)
    Me.Label1.TabIndex = 7
    Me.Label1.Text = "Company Name"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtCmpName
    '
    Me.TxtCmpName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtCmpName.Location = New System.Drawing.Point(147, 37)
    Me.TxtCmpName.MaxLength = 50
    Me.TxtCmpName.Name = "TxtCmpName"
    Me.TxtCmpName.ReadOnly = True
    Me.TxtCmpName.Size = New System.Drawing.Size(357, 20)
    Me.TxtCmpName.TabIndex = 0
    Me.TxtCmpName.Tag = ""
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(19, 61)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(122, 20)
    Me.Label2.TabIndex = 9
    Me.Label2.Text = "Address Line #1"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtAdd1
    '
    Me.TxtAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtAdd1.Location = New System.Drawing.Point(147, 63)
    Me.TxtAdd1.MaxLength = 100
    Me.TxtAdd1.Name = "TxtAdd1"
    Me.TxtAdd1.Size = New System.Drawing.Size(357, 20)
    Me.TxtAdd1.TabIndex = 1
    Me.TxtAdd1.Tag = ""
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(19, 87)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(122, 20)
    Me.Label3.TabIndex = 11
    Me.Label3.Text = "Address Line #2"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtAdd2
    '
    Me.TxtAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtAdd2.Location = New System.Drawing.Point(147, 89)
    Me.TxtAdd2.MaxLength = 100
    Me.TxtAdd2.Name = "TxtAdd2"
    Me.TxtAdd2.Size = New System.Drawing.Size(357, 20)
    Me.TxtAdd2.TabIndex = 2
    Me.TxtAdd2.Tag = ""
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(19, 113)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(122, 20)
    Me.Label4.TabIndex = 13
    Me.Label4.Text = "Address Line #3"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtAdd3
    '
    Me.TxtAdd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtAdd3.Location = New System.Drawing.Point(147, 115)
    Me.TxtAdd3.MaxLength = 100
    Me.TxtAdd3.Name = "TxtAdd3"
    Me.TxtAdd3.Size = New System.Drawing.Size(357, 20)
    Me.TxtAdd3.TabIndex = 3
    Me.TxtAdd3.Tag = ""
    '
    'Label5
    '
    Me.Label5.Location = New System.Drawing.Point(19, 191)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(122, 20)
    Me.Label5.TabIndex = 15
    Me.Label5.Text = "Licen Nos"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtLicenNos
    '
    Me.TxtLicenNos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtLicenNos.Location = New System.Drawing.Point(147, 193)
    Me.TxtLicenNos.MaxLength = 3000
    Me.TxtLicenNos.Multiline = True
    Me.TxtLicenNos.Name = "TxtLicenNos"
    Me.TxtLicenNos.Size = New System.Drawing.Size(482, 43)
    Me.TxtLicenNos.TabIndex = 4
    Me.TxtLicenNos.Tag = ""
    '
    'Label6
    '
    Me.Label6.Location = New System.Drawing.Point(19, 291)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(122, 20)
    Me.Label6.TabIndex = 17
    Me.Label6.Text = "Declearation"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtDeclearation
    '
    Me.TxtDeclearation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtDeclearation.Location = New System.Drawing.Point(147, 293)
    Me.TxtDeclearation.MaxLength = 3000
    Me.TxtDeclearation.Multiline = True
    Me.TxtDeclearation.Name = "TxtDeclearation"
    Me.TxtDeclearation.Size = New System.Drawing.Size(482, 59)
    Me.TxtDeclearation.TabIndex = 5
    Me.TxtDeclearation.Tag = ""
    '
    'Label7
    '
    Me.Label7.Location = New System.Drawing.Point(19, 358)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(122, 20)
    Me.Label7.TabIndex = 19
    Me.Label7.Text = "For Sign"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtForSign
    '
    Me.TxtForSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtForSign.Location = New System.Drawing.Point(147, 360)
    Me.TxtForSign.MaxLength = 50
    Me.TxtForSign.Name = "TxtForSign"
    Me.TxtForSign.Size = New System.Drawing.Size(357, 20)
    Me.TxtForSign.TabIndex = 6
    Me.TxtForSign.Tag = ""
    '
    'GBPhoto
    '
    Me.GBPhoto.Controls.Add(Me.LnkSelect)
    Me.GBPhoto.Controls.Add(Me.PicPhoto)
    Me.GBPhoto.Location = New System.Drawing.Point(510, 25)
    Me.GBPhoto.Name = "GBPhoto"
    Me.GBPhoto.Size = New System.Drawing.Size(139, 160)
    Me.GBPhoto.TabIndex = 20
    Me.GBPhoto.TabStop = False
    Me.GBPhoto.Text = "Logo"
    '
    'LnkSelect
    '
    Me.LnkSelect.AutoSize = True
    Me.LnkSelect.Location = New System.Drawing.Point(87, 137)
    Me.LnkSelect.Name = "LnkSelect"
    Me.LnkSelect.Size = New System.Drawing.Size(37, 13)
    Me.LnkSelect.TabIndex = 0
    Me.LnkSelect.TabStop = True
    Me.LnkSelect.Text = "Select"
    '
    'PicPhoto
    '
    Me.PicPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PicPhoto.Location = New System.Drawing.Point(11, 22)
    Me.PicPhoto.Name = "PicPhoto"
    Me.PicPhoto.Size = New System.Drawing.Size(114, 112)
    Me.PicPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PicPhoto.TabIndex = 0
    Me.PicPhoto.TabStop = False
    '
    'OpenFileDialog1
    '
    Me.OpenFileDialog1.Filter = "JPG File (*.jpg)|*.jpg"
    '
    'Label8
    '
    Me.Label8.Location = New System.Drawing.Point(12, 388)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(129, 20)
    Me.Label8.TabIndex = 22
    Me.Label8.Text = "Owner Mobile Number"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtMobileNo
    '
    Me.TxtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtMobileNo.Location = New System.Drawing.Point(147, 390)
    Me.TxtMobileNo.MaxLength = 13
    Me.TxtMobileNo.Name = "TxtMobileNo"
    Me.TxtMobileNo.Size = New System.Drawing.Size(136, 20)
    Me.TxtMobileNo.TabIndex = 7
    Me.TxtMobileNo.Tag = ""
    '
    'Label9
    '
    Me.Label9.Location = New System.Drawing.Point(19, 414)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(122, 20)
    Me.Label9.TabIndex = 24
    Me.Label9.Text = "Receipt Bill Top Line"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtBillTopLine
    '
    Me.TxtBillTopLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtBillTopLine.Location = New System.Drawing.Point(147, 416)
    Me.TxtBillTopLine.MaxLength = 50
    Me.TxtBillTopLine.Name = "TxtBillTopLine"
    Me.TxtBillTopLine.Size = New System.Drawing.Size(268, 20)
    Me.TxtBillTopLine.TabIndex = 23
    Me.TxtBillTopLine.Tag = ""
    '
    'Label10
    '
    Me.Label10.ForeColor = System.Drawing.Color.Gray
    Me.Label10.Location = New System.Drawing.Point(421, 416)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(271, 20)
    Me.Label10.TabIndex = 25
    Me.Label10.Text = "This field Used in Only Barcode Module"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label11
    '
    Me.Label11.Location = New System.Drawing.Point(289, 390)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(157, 20)
    Me.Label11.TabIndex = 26
    Me.Label11.Text = "for SMS"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label12
    '
    Me.Label12.Location = New System.Drawing.Point(19, 139)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(122, 20)
    Me.Label12.TabIndex = 28
    Me.Label12.Text = "Address Line #4"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtAdd4
    '
    Me.TxtAdd4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtAdd4.Location = New System.Drawing.Point(147, 141)
    Me.TxtAdd4.MaxLength = 100
    Me.TxtAdd4.Name = "TxtAdd4"
    Me.TxtAdd4.Size = New System.Drawing.Size(357, 20)
    Me.TxtAdd4.TabIndex = 27
    Me.TxtAdd4.Tag = ""
    '
    'Label13
    '
    Me.Label13.Location = New System.Drawing.Point(19, 165)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(122, 20)
    Me.Label13.TabIndex = 30
    Me.Label13.Text = "Address Line #5"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TxtAdd5
    '
    Me.TxtAdd5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtAdd5.Location = New System.Drawing.Point(147, 167)
    Me.TxtAdd5.MaxLength = 100
    Me.TxtAdd5.Name = "TxtAdd5"
    Me.TxtAdd5.Size = New System.Drawing.Size(357, 20)
    Me.TxtAdd5.TabIndex = 29
    Me.TxtAdd5.Tag = ""
    '
    'Label14
    '
    Me.Label14.Location = New System.Drawing.Point(19, 239)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(122, 24)
    Me.Label14.TabIndex = 32
    Me.Label14.Text = "Terms && conditions"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtTerms
    '
    Me.txtTerms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtTerms.Location = New System.Drawing.Point(147, 241)
    Me.txtTerms.MaxLength = 3000
    Me.txtTerms.Multiline = True
    Me.txtTerms.Name = "txtTerms"
    Me.txtTerms.Size = New System.Drawing.Size(482, 47)
    Me.txtTerms.TabIndex = 31
    Me.txtTerms.Tag = ""
    '
    'GBPhoto2
    '
    Me.GBPhoto2.Controls.Add(Me.Linkselect2)
    Me.GBPhoto2.Controls.Add(Me.picphoto2)
    Me.GBPhoto2.Location = New System.Drawing.Point(655, 23)
    Me.GBPhoto2.Name = "GBPhoto2"
    Me.GBPhoto2.Size = New System.Drawing.Size(139, 160)
    Me.GBPhoto2.TabIndex = 21
    Me.GBPhoto2.TabStop = False
    Me.GBPhoto2.Text = "Logo"
    '
    'Linkselect2
    '
    Me.Linkselect2.AutoSize = True
    Me.Linkselect2.Location = New System.Drawing.Point(87, 137)
    Me.Linkselect2.Name = "Linkselect2"
    Me.Linkselect2.Size = New System.Drawing.Size(37, 13)
    Me.Linkselect2.TabIndex = 0
    Me.Linkselect2.TabStop = True
    Me.Linkselect2.Text = "Select"
    '
    'picphoto2
    '
    Me.picphoto2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.picphoto2.Location = New System.Drawing.Point(11, 22)
    Me.picphoto2.Name = "picphoto2"
    Me.picphoto2.Size = New System.Drawing.Size(114, 112)
    Me.picphoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picphoto2.TabIndex = 0
    Me.picphoto2.TabStop = False
    '
    'FrmCompanyInfo
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(813, 459)
    Me.Controls.Add(Me.GBPhoto2)
    Me.Controls.Add(Me.Label14)
    Me.Controls.Add(Me.txtTerms)
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.TxtAdd5)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.TxtAdd4)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.TxtBillTopLine)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.TxtMobileNo)
    Me.Controls.Add(Me.GBPhoto)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.TxtForSign)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.TxtDeclearation)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.TxtLicenNos)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.TxtAdd3)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.TxtAdd2)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.TxtAdd1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.TxtCmpName)
    Me.Controls.Add(Me.Lbl1)
    Me.Controls.Add(Me.TxtCmpCode)
    Me.Controls.Add(Me.BtnSave)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FrmCompanyInfo"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Company Info"
    Me.GBPhoto.ResumeLayout(False)
    Me.GBPhoto.PerformLayout()
    CType(Me.PicPhoto, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GBPhoto2.ResumeLayout(False)
    Me.GBPhoto2.PerformLayout()
    CType(Me.picphoto2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Lbl1 As System.Windows.Forms.Label
  Friend WithEvents TxtCmpCode As System.Windows.Forms.TextBox
  Friend WithEvents BtnSave As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents TxtCmpName As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents TxtAdd1 As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents TxtAdd2 As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents TxtAdd3 As System.Windows.Forms.TextBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents TxtLicenNos As System.Windows.Forms.TextBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents TxtDeclearation As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents TxtForSign As System.Windows.Forms.TextBox
  Friend WithEvents GBPhoto As System.Windows.Forms.GroupBox
  Friend WithEvents LnkSelect As System.Windows.Forms.LinkLabel
  Friend WithEvents PicPhoto As System.Windows.Forms.PictureBox
  Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents TxtMobileNo As System.Windows.Forms.TextBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents TxtBillTopLine As System.Windows.Forms.TextBox
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents TxtAdd4 As System.Windows.Forms.TextBox
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents TxtAdd5 As System.Windows.Forms.TextBox
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents txtTerms As System.Windows.Forms.TextBox
  Friend WithEvents GBPhoto2 As System.Windows.Forms.GroupBox
  Friend WithEvents Linkselect2 As System.Windows.Forms.LinkLabel
  Friend WithEvents picphoto2 As System.Windows.Forms.PictureBox
End Class
