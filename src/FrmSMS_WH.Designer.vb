<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSMS_WH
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
        Me.BtnSave = New System.Windows.Forms.Button
        Me.LblObjName = New System.Windows.Forms.Label
        Me.CmbObjName = New System.Windows.Forms.ComboBox
        Me.LblMsgType = New System.Windows.Forms.Label
        Me.CmbMsgType = New System.Windows.Forms.ComboBox
        Me.ChkIsReq = New System.Windows.Forms.CheckBox
        Me.LblMessage = New System.Windows.Forms.Label
        Me.TxtMessage = New System.Windows.Forms.TextBox
        Me.LblFields = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LblObjName
        '
        Me.LblObjName.AutoSize = True
        Me.LblObjName.Location = New System.Drawing.Point(12, 15)
        Me.LblObjName.Name = "LblObjName"
        Me.LblObjName.Text = "Message For"
        '
        'CmbObjName
        '
        Me.CmbObjName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbObjName.Items.AddRange(New Object() {"Purchase Order", "Purchase Delivery Challan", "Credit Purchase", "Cash Purchase", "Purchase Return", "Quotation", "Sale Order", "Sale Delivery Challan", "Cash Sale", "Credit Sale", "Sale Return", "WholeSale", "PAYMENT", "RECEIPT", "OutStandingReport"})
        Me.CmbObjName.Location = New System.Drawing.Point(110, 12)
        Me.CmbObjName.Name = "CmbObjName"
        Me.CmbObjName.Size = New System.Drawing.Size(277, 21)
        Me.CmbObjName.TabIndex = 0
        '
        'LblMsgType
        '
        Me.LblMsgType.AutoSize = True
        Me.LblMsgType.Location = New System.Drawing.Point(12, 45)
        Me.LblMsgType.Name = "LblMsgType"
        Me.LblMsgType.Text = "Message Type"
        '
        'CmbMsgType
        '
        Me.CmbMsgType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMsgType.Items.AddRange(New Object() {"WH", "SMS"})
        Me.CmbMsgType.Location = New System.Drawing.Point(110, 42)
        Me.CmbMsgType.Name = "CmbMsgType"
        Me.CmbMsgType.Size = New System.Drawing.Size(80, 21)
        Me.CmbMsgType.TabIndex = 1
        '
        'ChkIsReq
        '
        Me.ChkIsReq.AutoSize = True
        Me.ChkIsReq.Location = New System.Drawing.Point(210, 44)
        Me.ChkIsReq.Name = "ChkIsReq"
        Me.ChkIsReq.TabIndex = 3
        Me.ChkIsReq.Text = "Send this message"
        '
        'LblMessage
        '
        Me.LblMessage.AutoSize = True
        Me.LblMessage.Location = New System.Drawing.Point(12, 75)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Text = "Message"
        '
        'TxtMessage
        '
        Me.TxtMessage.Location = New System.Drawing.Point(110, 72)
        Me.TxtMessage.Multiline = True
        Me.TxtMessage.Name = "TxtMessage"
        Me.TxtMessage.Size = New System.Drawing.Size(277, 76)
        Me.TxtMessage.TabIndex = 2
        '
        'LblFields
        '
        Me.LblFields.Location = New System.Drawing.Point(12, 152)
        Me.LblFields.Name = "LblFields"
        Me.LblFields.Size = New System.Drawing.Size(250, 45)
        Me.LblFields.Tag = "F"
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(266, 154)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 2
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FrmSMS_WH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(421, 202)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.LblObjName)
        Me.Controls.Add(Me.CmbObjName)
        Me.Controls.Add(Me.LblMsgType)
        Me.Controls.Add(Me.CmbMsgType)
        Me.Controls.Add(Me.ChkIsReq)
        Me.Controls.Add(Me.LblMessage)
        Me.Controls.Add(Me.TxtMessage)
        Me.Controls.Add(Me.LblFields)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSMS_WH"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS / WhatsApp Message Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents LblObjName As System.Windows.Forms.Label
    Friend WithEvents CmbObjName As System.Windows.Forms.ComboBox
    Friend WithEvents LblMsgType As System.Windows.Forms.Label
    Friend WithEvents CmbMsgType As System.Windows.Forms.ComboBox
    Friend WithEvents ChkIsReq As System.Windows.Forms.CheckBox
    Friend WithEvents LblMessage As System.Windows.Forms.Label
    Friend WithEvents TxtMessage As System.Windows.Forms.TextBox
    Friend WithEvents LblFields As System.Windows.Forms.Label
End Class
