<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBackUp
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtLocation = New System.Windows.Forms.TextBox()
        Me.LnkSelect = New System.Windows.Forms.LinkLabel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.BtnBackup = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnRestore = New System.Windows.Forms.Button()
        Me.LnkFileSelect = New System.Windows.Forms.LinkLabel()
        Me.TxtBackupFile = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Location"
        '
        'TxtLocation
        '
        Me.TxtLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLocation.Location = New System.Drawing.Point(139, 19)
        Me.TxtLocation.Name = "TxtLocation"
        Me.TxtLocation.ReadOnly = True
        Me.TxtLocation.Size = New System.Drawing.Size(456, 20)
        Me.TxtLocation.TabIndex = 1
        '
        'LnkSelect
        '
        Me.LnkSelect.AutoSize = True
        Me.LnkSelect.Location = New System.Drawing.Point(558, 42)
        Me.LnkSelect.Name = "LnkSelect"
        Me.LnkSelect.Size = New System.Drawing.Size(37, 13)
        Me.LnkSelect.TabIndex = 2
        Me.LnkSelect.TabStop = True
        Me.LnkSelect.Text = "Select"
        '
        'BtnBackup
        '
        Me.BtnBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackup.Location = New System.Drawing.Point(474, 73)
        Me.BtnBackup.Name = "BtnBackup"
        Me.BtnBackup.Size = New System.Drawing.Size(121, 27)
        Me.BtnBackup.TabIndex = 45
        Me.BtnBackup.Text = "Backup"
        Me.BtnBackup.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnRestore)
        Me.GroupBox1.Controls.Add(Me.LnkFileSelect)
        Me.GroupBox1.Controls.Add(Me.TxtBackupFile)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(29, 119)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(565, 140)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Restore Database"
        '
        'BtnRestore
        '
        Me.BtnRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRestore.Location = New System.Drawing.Point(423, 87)
        Me.BtnRestore.Name = "BtnRestore"
        Me.BtnRestore.Size = New System.Drawing.Size(121, 27)
        Me.BtnRestore.TabIndex = 46
        Me.BtnRestore.Text = "Restore"
        Me.BtnRestore.UseVisualStyleBackColor = True
        '
        'LnkFileSelect
        '
        Me.LnkFileSelect.AutoSize = True
        Me.LnkFileSelect.Location = New System.Drawing.Point(507, 57)
        Me.LnkFileSelect.Name = "LnkFileSelect"
        Me.LnkFileSelect.Size = New System.Drawing.Size(37, 13)
        Me.LnkFileSelect.TabIndex = 4
        Me.LnkFileSelect.TabStop = True
        Me.LnkFileSelect.Text = "Select"
        '
        'TxtBackupFile
        '
        Me.TxtBackupFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBackupFile.Location = New System.Drawing.Point(110, 34)
        Me.TxtBackupFile.Name = "TxtBackupFile"
        Me.TxtBackupFile.ReadOnly = True
        Me.TxtBackupFile.Size = New System.Drawing.Size(434, 20)
        Me.TxtBackupFile.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Backup File"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Access Files (*.accdb)|*.accdb"
        '
        'FrmBackUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(619, 285)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnBackup)
        Me.Controls.Add(Me.LnkSelect)
        Me.Controls.Add(Me.TxtLocation)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBackUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtLocation As System.Windows.Forms.TextBox
    Friend WithEvents LnkSelect As System.Windows.Forms.LinkLabel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BtnBackup As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LnkFileSelect As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtBackupFile As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnRestore As System.Windows.Forms.Button
End Class
