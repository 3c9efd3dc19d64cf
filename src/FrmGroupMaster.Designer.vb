<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGroupMaster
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
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtGroupName = New System.Windows.Forms.TextBox()
        Me.CmbUnder = New System.Windows.Forms.ComboBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(20, 217)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(99, 20)
        Me.Lbl2.TabIndex = 7
        Me.Lbl2.Text = "Main Group Name"
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtGroupName
        '
        Me.TxtGroupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGroupName.Location = New System.Drawing.Point(125, 185)
        Me.TxtGroupName.MaxLength = 20
        Me.TxtGroupName.Name = "TxtGroupName"
        Me.TxtGroupName.Size = New System.Drawing.Size(200, 20)
        Me.TxtGroupName.TabIndex = 5
        Me.TxtGroupName.Tag = "Group Name"
        '
        'CmbUnder
        '
        Me.CmbUnder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUnder.FormattingEnabled = True
        Me.CmbUnder.Location = New System.Drawing.Point(125, 220)
        Me.CmbUnder.Name = "CmbUnder"
        Me.CmbUnder.Size = New System.Drawing.Size(200, 21)
        Me.CmbUnder.TabIndex = 6
        Me.CmbUnder.Tag = "Main Group Name"
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(20, 182)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(99, 20)
        Me.Lbl1.TabIndex = 4
        Me.Lbl1.Text = "Group Name"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(232, 272)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 8
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'TxtSearch
        '
        Me.TxtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSearch.Location = New System.Drawing.Point(125, 159)
        Me.TxtSearch.MaxLength = 20
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(200, 20)
        Me.TxtSearch.TabIndex = 9
        Me.TxtSearch.Tag = ""
        Me.TxtSearch.Visible = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(366, -1)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(331, 462)
        Me.DGV1.TabIndex = 46
        '
        'FrmGroupMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(693, 460)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TxtGroupName)
        Me.Controls.Add(Me.CmbUnder)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.BtnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGroupMaster"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Group Master"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents CmbUnder As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
End Class
