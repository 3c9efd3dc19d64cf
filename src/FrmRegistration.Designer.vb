<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRegistration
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCmpCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCmpName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtAdd1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtAdd2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtAdd3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtMobileNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtShortName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtFullName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtPwd = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtRePwd = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtMachineCode = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Company Code"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCmpCode
        '
        Me.TxtCmpCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCmpCode.Location = New System.Drawing.Point(149, 20)
        Me.TxtCmpCode.MaxLength = 10
        Me.TxtCmpCode.Name = "TxtCmpCode"
        Me.TxtCmpCode.Size = New System.Drawing.Size(150, 20)
        Me.TxtCmpCode.TabIndex = 0
        Me.TxtCmpCode.Tag = "Company Code"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Company Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCmpName
        '
        Me.TxtCmpName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCmpName.Location = New System.Drawing.Point(149, 46)
        Me.TxtCmpName.MaxLength = 100
        Me.TxtCmpName.Name = "TxtCmpName"
        Me.TxtCmpName.Size = New System.Drawing.Size(300, 20)
        Me.TxtCmpName.TabIndex = 1
        Me.TxtCmpName.Tag = "Company Name"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Address 1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAdd1
        '
        Me.TxtAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdd1.Location = New System.Drawing.Point(149, 72)
        Me.TxtAdd1.MaxLength = 100
        Me.TxtAdd1.Name = "TxtAdd1"
        Me.TxtAdd1.Size = New System.Drawing.Size(300, 20)
        Me.TxtAdd1.TabIndex = 2
        Me.TxtAdd1.Tag = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 20)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Address 2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAdd2
        '
        Me.TxtAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdd2.Location = New System.Drawing.Point(149, 98)
        Me.TxtAdd2.MaxLength = 100
        Me.TxtAdd2.Name = "TxtAdd2"
        Me.TxtAdd2.Size = New System.Drawing.Size(300, 20)
        Me.TxtAdd2.TabIndex = 3
        Me.TxtAdd2.Tag = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(13, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Address 3"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAdd3
        '
        Me.TxtAdd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdd3.Location = New System.Drawing.Point(149, 124)
        Me.TxtAdd3.MaxLength = 100
        Me.TxtAdd3.Name = "TxtAdd3"
        Me.TxtAdd3.Size = New System.Drawing.Size(300, 20)
        Me.TxtAdd3.TabIndex = 4
        Me.TxtAdd3.Tag = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "Mobile No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMobileNo
        '
        Me.TxtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMobileNo.Location = New System.Drawing.Point(149, 150)
        Me.TxtMobileNo.MaxLength = 15
        Me.TxtMobileNo.Name = "TxtMobileNo"
        Me.TxtMobileNo.Size = New System.Drawing.Size(150, 20)
        Me.TxtMobileNo.TabIndex = 5
        Me.TxtMobileNo.Tag = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(13, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 20)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "Admin User Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtShortName
        '
        Me.TxtShortName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtShortName.Location = New System.Drawing.Point(149, 176)
        Me.TxtShortName.MaxLength = 20
        Me.TxtShortName.Name = "TxtShortName"
        Me.TxtShortName.Size = New System.Drawing.Size(150, 20)
        Me.TxtShortName.TabIndex = 6
        Me.TxtShortName.Tag = "User Name"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(13, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "Full Name"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtFullName
        '
        Me.TxtFullName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFullName.Location = New System.Drawing.Point(149, 202)
        Me.TxtFullName.MaxLength = 50
        Me.TxtFullName.Name = "TxtFullName"
        Me.TxtFullName.Size = New System.Drawing.Size(300, 20)
        Me.TxtFullName.TabIndex = 7
        Me.TxtFullName.Tag = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(13, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "Password"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPwd
        '
        Me.TxtPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPwd.Location = New System.Drawing.Point(149, 228)
        Me.TxtPwd.MaxLength = 20
        Me.TxtPwd.Name = "TxtPwd"
        Me.TxtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPwd.Size = New System.Drawing.Size(150, 20)
        Me.TxtPwd.TabIndex = 8
        Me.TxtPwd.Tag = "Password"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(13, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 20)
        Me.Label10.TabIndex = 109
        Me.Label10.Text = "Re-Password"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRePwd
        '
        Me.TxtRePwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRePwd.Location = New System.Drawing.Point(149, 254)
        Me.TxtRePwd.MaxLength = 20
        Me.TxtRePwd.Name = "TxtRePwd"
        Me.TxtRePwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtRePwd.Size = New System.Drawing.Size(150, 20)
        Me.TxtRePwd.TabIndex = 9
        Me.TxtRePwd.Tag = "Re-Password"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(13, 280)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 20)
        Me.Label11.TabIndex = 110
        Me.Label11.Text = "Machine Code"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMachineCode
        '
        Me.TxtMachineCode.BackColor = System.Drawing.SystemColors.Control
        Me.TxtMachineCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMachineCode.Location = New System.Drawing.Point(149, 280)
        Me.TxtMachineCode.Name = "TxtMachineCode"
        Me.TxtMachineCode.ReadOnly = True
        Me.TxtMachineCode.Size = New System.Drawing.Size(150, 20)
        Me.TxtMachineCode.TabIndex = 10
        Me.TxtMachineCode.TabStop = False
        Me.TxtMachineCode.Tag = ""
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(344, 312)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 27)
        Me.BtnSave.TabIndex = 11
        Me.BtnSave.Text = "&CREATE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmRegistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(480, 352)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtMachineCode)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtRePwd)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtPwd)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtFullName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtShortName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtMobileNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtAdd3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtAdd2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtAdd1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCmpName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCmpCode)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRegistration"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create New Company"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCmpCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCmpName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtShortName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtRePwd As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtMachineCode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
