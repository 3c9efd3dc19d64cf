<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUserMaster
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
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtShortName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtPwd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtRePwd = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtFullName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtMobileNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbUserRole = New System.Windows.Forms.ComboBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.LnkUserRights = New System.Windows.Forms.LinkLabel()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(13, 21)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(150, 20)
        Me.Lbl1.TabIndex = 2
        Me.Lbl1.Text = "User Short Name"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtShortName
        '
        Me.TxtShortName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtShortName.Location = New System.Drawing.Point(169, 24)
        Me.TxtShortName.MaxLength = 20
        Me.TxtShortName.Name = "TxtShortName"
        Me.TxtShortName.Size = New System.Drawing.Size(200, 20)
        Me.TxtShortName.TabIndex = 1
        Me.TxtShortName.Tag = "User Short Name"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Password"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPwd
        '
        Me.TxtPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPwd.Location = New System.Drawing.Point(169, 50)
        Me.TxtPwd.MaxLength = 20
        Me.TxtPwd.Name = "TxtPwd"
        Me.TxtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPwd.Size = New System.Drawing.Size(200, 20)
        Me.TxtPwd.TabIndex = 3
        Me.TxtPwd.Tag = "Password"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Re Password"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRePwd
        '
        Me.TxtRePwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRePwd.Location = New System.Drawing.Point(169, 76)
        Me.TxtRePwd.MaxLength = 20
        Me.TxtRePwd.Name = "TxtRePwd"
        Me.TxtRePwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtRePwd.Size = New System.Drawing.Size(200, 20)
        Me.TxtRePwd.TabIndex = 5
        Me.TxtRePwd.Tag = "Re-Password"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "User Full Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtFullName
        '
        Me.TxtFullName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFullName.Location = New System.Drawing.Point(169, 102)
        Me.TxtFullName.MaxLength = 20
        Me.TxtFullName.Name = "TxtFullName"
        Me.TxtFullName.Size = New System.Drawing.Size(200, 20)
        Me.TxtFullName.TabIndex = 7
        Me.TxtFullName.Tag = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Mobile Number"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMobileNo
        '
        Me.TxtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMobileNo.Location = New System.Drawing.Point(169, 128)
        Me.TxtMobileNo.MaxLength = 20
        Me.TxtMobileNo.Name = "TxtMobileNo"
        Me.TxtMobileNo.Size = New System.Drawing.Size(200, 20)
        Me.TxtMobileNo.TabIndex = 9
        Me.TxtMobileNo.Tag = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(13, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "User Role"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbUserRole
        '
        Me.CmbUserRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUserRole.FormattingEnabled = True
        Me.CmbUserRole.Items.AddRange(New Object() {"ADMIN", "USER"})
        Me.CmbUserRole.Location = New System.Drawing.Point(169, 152)
        Me.CmbUserRole.Name = "CmbUserRole"
        Me.CmbUserRole.Size = New System.Drawing.Size(200, 21)
        Me.CmbUserRole.TabIndex = 13
        Me.CmbUserRole.Tag = "User Role"
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(315, 197)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 46
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(1, 239)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(462, 204)
        Me.DGV1.TabIndex = 47
        '
        'LnkUserRights
        '
        Me.LnkUserRights.AutoSize = True
        Me.LnkUserRights.Location = New System.Drawing.Point(6, 219)
        Me.LnkUserRights.Name = "LnkUserRights"
        Me.LnkUserRights.Size = New System.Drawing.Size(93, 13)
        Me.LnkUserRights.TabIndex = 48
        Me.LnkUserRights.TabStop = True
        Me.LnkUserRights.Text = "Set Rights to User"
        '
        'FrmUserMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(463, 447)
        Me.Controls.Add(Me.LnkUserRights)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.CmbUserRole)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtMobileNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtFullName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtRePwd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtPwd)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.TxtShortName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUserMaster"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Master"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtShortName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtRePwd As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbUserRole As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents LnkUserRights As System.Windows.Forms.LinkLabel
End Class
