<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPettyCash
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
        Me.TxtEntryNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnAdd1 = New System.Windows.Forms.Button()
        Me.TxtAmount1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbParticular = New System.Windows.Forms.ComboBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(359, 27)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(97, 20)
        Me.DTPDate.TabIndex = 0
        Me.DTPDate.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'TxtEntryNo
        '
        Me.TxtEntryNo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtEntryNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEntryNo.Location = New System.Drawing.Point(110, 25)
        Me.TxtEntryNo.Name = "TxtEntryNo"
        Me.TxtEntryNo.ReadOnly = True
        Me.TxtEntryNo.Size = New System.Drawing.Size(71, 20)
        Me.TxtEntryNo.TabIndex = 128
        Me.TxtEntryNo.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(263, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(46, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Entry No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(46, 110)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(410, 191)
        Me.DGV1.TabIndex = 227
        '
        'BtnAdd1
        '
        Me.BtnAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd1.Location = New System.Drawing.Point(416, 67)
        Me.BtnAdd1.Name = "BtnAdd1"
        Me.BtnAdd1.Size = New System.Drawing.Size(40, 36)
        Me.BtnAdd1.TabIndex = 3
        Me.BtnAdd1.Text = "&Add"
        Me.BtnAdd1.UseVisualStyleBackColor = True
        '
        'TxtAmount1
        '
        Me.TxtAmount1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmount1.Location = New System.Drawing.Point(338, 83)
        Me.TxtAmount1.MaxLength = 8
        Me.TxtAmount1.Name = "TxtAmount1"
        Me.TxtAmount1.Size = New System.Drawing.Size(69, 20)
        Me.TxtAmount1.TabIndex = 2
        Me.TxtAmount1.Tag = ""
        Me.TxtAmount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(335, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 226
        Me.Label6.Text = "Amount"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(43, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 225
        Me.Label5.Text = "Particular"
        '
        'CmbParticular
        '
        Me.CmbParticular.FormattingEnabled = True
        Me.CmbParticular.Location = New System.Drawing.Point(46, 83)
        Me.CmbParticular.Name = "CmbParticular"
        Me.CmbParticular.Size = New System.Drawing.Size(286, 21)
        Me.CmbParticular.TabIndex = 1
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(351, 335)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TxtTotal
        '
        Me.TxtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.ForeColor = System.Drawing.Color.Red
        Me.TxtTotal.Location = New System.Drawing.Point(329, 307)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(127, 22)
        Me.TxtTotal.TabIndex = 231
        Me.TxtTotal.TabStop = False
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(233, 304)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 25)
        Me.Label10.TabIndex = 230
        Me.Label10.Tag = "Total"
        Me.Label10.Text = "Total"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmPettyCash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(499, 383)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.CmbParticular)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnAdd1)
        Me.Controls.Add(Me.TxtAmount1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.TxtEntryNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPettyCash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Petty Cash Entry"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtEntryNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd1 As System.Windows.Forms.Button
    Friend WithEvents TxtAmount1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbParticular As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
