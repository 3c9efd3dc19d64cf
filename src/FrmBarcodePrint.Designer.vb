<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBarcodePrint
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnShowbarcode = New System.Windows.Forms.Button()
        Me.GBFrom = New System.Windows.Forms.GroupBox()
        Me.LblRate = New System.Windows.Forms.Label()
        Me.TxtRate = New System.Windows.Forms.TextBox()
        Me.TxtQty = New System.Windows.Forms.TextBox()
        Me.LblToBy1 = New System.Windows.Forms.Label()
        Me.LblQty = New System.Windows.Forms.Label()
        Me.TxtITemID = New System.Windows.Forms.TextBox()
        Me.LblUnit = New System.Windows.Forms.Label()
        Me.TxtUnit = New System.Windows.Forms.TextBox()
        Me.TxtItemCode = New System.Windows.Forms.TextBox()
        Me.TxtItemName = New System.Windows.Forms.TextBox()
        Me.LblItemName = New System.Windows.Forms.Label()
        Me.LblItemCode = New System.Windows.Forms.Label()
        Me.LblItemID = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GBFrom.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnShowbarcode
        '
        Me.BtnShowbarcode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShowbarcode.Location = New System.Drawing.Point(488, 310)
        Me.BtnShowbarcode.Name = "BtnShowbarcode"
        Me.BtnShowbarcode.Size = New System.Drawing.Size(121, 27)
        Me.BtnShowbarcode.TabIndex = 1
        Me.BtnShowbarcode.Text = "&Show Barcode"
        Me.BtnShowbarcode.UseVisualStyleBackColor = True
        '
        'GBFrom
        '
        Me.GBFrom.Controls.Add(Me.LblRate)
        Me.GBFrom.Controls.Add(Me.TxtRate)
        Me.GBFrom.Controls.Add(Me.TxtQty)
        Me.GBFrom.Controls.Add(Me.LblToBy1)
        Me.GBFrom.Controls.Add(Me.LblQty)
        Me.GBFrom.Controls.Add(Me.TxtITemID)
        Me.GBFrom.Controls.Add(Me.LblUnit)
        Me.GBFrom.Controls.Add(Me.TxtUnit)
        Me.GBFrom.Controls.Add(Me.TxtItemCode)
        Me.GBFrom.Controls.Add(Me.TxtItemName)
        Me.GBFrom.Controls.Add(Me.LblItemName)
        Me.GBFrom.Controls.Add(Me.LblItemCode)
        Me.GBFrom.Controls.Add(Me.LblItemID)
        Me.GBFrom.Location = New System.Drawing.Point(12, 12)
        Me.GBFrom.Name = "GBFrom"
        Me.GBFrom.Size = New System.Drawing.Size(597, 82)
        Me.GBFrom.TabIndex = 0
        Me.GBFrom.TabStop = False
        '
        'LblRate
        '
        Me.LblRate.Location = New System.Drawing.Point(401, 21)
        Me.LblRate.Name = "LblRate"
        Me.LblRate.Size = New System.Drawing.Size(70, 20)
        Me.LblRate.TabIndex = 222
        Me.LblRate.Text = "Rate"
        Me.LblRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRate
        '
        Me.TxtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRate.Location = New System.Drawing.Point(401, 44)
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.ReadOnly = True
        Me.TxtRate.Size = New System.Drawing.Size(70, 20)
        Me.TxtRate.TabIndex = 221
        Me.TxtRate.TabStop = False
        Me.TxtRate.Tag = ""
        Me.TxtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtQty
        '
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQty.Location = New System.Drawing.Point(477, 44)
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(97, 20)
        Me.TxtQty.TabIndex = 1
        Me.TxtQty.Tag = ""
        Me.TxtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblToBy1
        '
        Me.LblToBy1.AutoSize = True
        Me.LblToBy1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblToBy1.ForeColor = System.Drawing.Color.Red
        Me.LblToBy1.Location = New System.Drawing.Point(6, -2)
        Me.LblToBy1.Name = "LblToBy1"
        Me.LblToBy1.Size = New System.Drawing.Size(101, 20)
        Me.LblToBy1.TabIndex = 220
        Me.LblToBy1.Tag = "From Item"
        Me.LblToBy1.Text = "Select Item"
        Me.LblToBy1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblQty
        '
        Me.LblQty.Location = New System.Drawing.Point(477, 21)
        Me.LblQty.Name = "LblQty"
        Me.LblQty.Size = New System.Drawing.Size(97, 20)
        Me.LblQty.TabIndex = 36
        Me.LblQty.Text = "Label Qty"
        Me.LblQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtITemID
        '
        Me.TxtITemID.BackColor = System.Drawing.Color.White
        Me.TxtITemID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtITemID.Location = New System.Drawing.Point(17, 44)
        Me.TxtITemID.Name = "TxtITemID"
        Me.TxtITemID.ReadOnly = True
        Me.TxtITemID.Size = New System.Drawing.Size(70, 20)
        Me.TxtITemID.TabIndex = 0
        Me.TxtITemID.Tag = ""
        '
        'LblUnit
        '
        Me.LblUnit.Location = New System.Drawing.Point(325, 21)
        Me.LblUnit.Name = "LblUnit"
        Me.LblUnit.Size = New System.Drawing.Size(70, 20)
        Me.LblUnit.TabIndex = 37
        Me.LblUnit.Text = "Unit"
        Me.LblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUnit
        '
        Me.TxtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUnit.Location = New System.Drawing.Point(325, 44)
        Me.TxtUnit.Name = "TxtUnit"
        Me.TxtUnit.ReadOnly = True
        Me.TxtUnit.Size = New System.Drawing.Size(70, 20)
        Me.TxtUnit.TabIndex = 11
        Me.TxtUnit.TabStop = False
        Me.TxtUnit.Tag = ""
        '
        'TxtItemCode
        '
        Me.TxtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemCode.Location = New System.Drawing.Point(93, 44)
        Me.TxtItemCode.Name = "TxtItemCode"
        Me.TxtItemCode.ReadOnly = True
        Me.TxtItemCode.Size = New System.Drawing.Size(70, 20)
        Me.TxtItemCode.TabIndex = 1
        Me.TxtItemCode.TabStop = False
        Me.TxtItemCode.Tag = ""
        '
        'TxtItemName
        '
        Me.TxtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemName.Location = New System.Drawing.Point(169, 44)
        Me.TxtItemName.Name = "TxtItemName"
        Me.TxtItemName.ReadOnly = True
        Me.TxtItemName.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemName.TabIndex = 3
        Me.TxtItemName.TabStop = False
        Me.TxtItemName.Tag = "ID"
        '
        'LblItemName
        '
        Me.LblItemName.Location = New System.Drawing.Point(169, 21)
        Me.LblItemName.Name = "LblItemName"
        Me.LblItemName.Size = New System.Drawing.Size(150, 20)
        Me.LblItemName.TabIndex = 28
        Me.LblItemName.Text = "Item Name"
        Me.LblItemName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemCode
        '
        Me.LblItemCode.Location = New System.Drawing.Point(93, 21)
        Me.LblItemCode.Name = "LblItemCode"
        Me.LblItemCode.Size = New System.Drawing.Size(70, 20)
        Me.LblItemCode.TabIndex = 26
        Me.LblItemCode.Text = "Item Code"
        Me.LblItemCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemID
        '
        Me.LblItemID.Location = New System.Drawing.Point(17, 21)
        Me.LblItemID.Name = "LblItemID"
        Me.LblItemID.Size = New System.Drawing.Size(70, 20)
        Me.LblItemID.TabIndex = 25
        Me.LblItemID.Text = "Item ID"
        Me.LblItemID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(12, 100)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(597, 204)
        Me.DGV1.StandardTab = True
        Me.DGV1.TabIndex = 2
        '
        'FrmBarcodePrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(627, 356)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.GBFrom)
        Me.Controls.Add(Me.BtnShowbarcode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBarcodePrint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Barcode"
        Me.GBFrom.ResumeLayout(False)
        Me.GBFrom.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnShowbarcode As System.Windows.Forms.Button
    Friend WithEvents GBFrom As System.Windows.Forms.GroupBox
    Friend WithEvents LblRate As System.Windows.Forms.Label
    Friend WithEvents TxtRate As System.Windows.Forms.TextBox
    Friend WithEvents LblToBy1 As System.Windows.Forms.Label
    Friend WithEvents TxtITemID As System.Windows.Forms.TextBox
    Friend WithEvents LblUnit As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents TxtUnit As System.Windows.Forms.TextBox
    Friend WithEvents LblQty As System.Windows.Forms.Label
    Friend WithEvents TxtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemName As System.Windows.Forms.TextBox
    Friend WithEvents LblItemName As System.Windows.Forms.Label
    Friend WithEvents LblItemCode As System.Windows.Forms.Label
    Friend WithEvents LblItemID As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
End Class
