<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSystemAc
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
        Me.TxtAcName1 = New System.Windows.Forms.TextBox
        Me.Btn1 = New System.Windows.Forms.Button
        Me.TxtAc1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtAcName2 = New System.Windows.Forms.TextBox
        Me.Btn2 = New System.Windows.Forms.Button
        Me.TxtAc2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtAcName3 = New System.Windows.Forms.TextBox
        Me.Btn3 = New System.Windows.Forms.Button
        Me.TxtAc3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtAcName4 = New System.Windows.Forms.TextBox
        Me.Btn4 = New System.Windows.Forms.Button
        Me.TxtAc4 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtAcName6 = New System.Windows.Forms.TextBox
        Me.Btn6 = New System.Windows.Forms.Button
        Me.TxtAc6 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtAcName7 = New System.Windows.Forms.TextBox
        Me.Btn7 = New System.Windows.Forms.Button
        Me.TxtAc7 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtAcName8 = New System.Windows.Forms.TextBox
        Me.Btn8 = New System.Windows.Forms.Button
        Me.TxtAc8 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtAcName9 = New System.Windows.Forms.TextBox
        Me.Btn9 = New System.Windows.Forms.Button
        Me.TxtAc9 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtAcName10 = New System.Windows.Forms.TextBox
        Me.Btn10 = New System.Windows.Forms.Button
        Me.TxtAc10 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtAcName11 = New System.Windows.Forms.TextBox
        Me.Btn11 = New System.Windows.Forms.Button
        Me.TxtAc11 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtAcName12 = New System.Windows.Forms.TextBox
        Me.Btn12 = New System.Windows.Forms.Button
        Me.TxtAc12 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtAcName5 = New System.Windows.Forms.TextBox
        Me.Btn5 = New System.Windows.Forms.Button
        Me.TxtAc5 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.BtnSave = New System.Windows.Forms.Button
        Me.TxtAcName13 = New System.Windows.Forms.TextBox
        Me.Btn13 = New System.Windows.Forms.Button
        Me.TxtAc13 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TxtAcName1
        '
        Me.TxtAcName1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName1.Location = New System.Drawing.Point(326, 24)
        Me.TxtAcName1.Name = "TxtAcName1"
        Me.TxtAcName1.ReadOnly = True
        Me.TxtAcName1.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName1.TabIndex = 221
        Me.TxtAcName1.TabStop = False
        Me.TxtAcName1.Tag = ""
        '
        'Btn1
        '
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn1.Location = New System.Drawing.Point(282, 24)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(38, 24)
        Me.Btn1.TabIndex = 0
        Me.Btn1.Text = "---"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'TxtAc1
        '
        Me.TxtAc1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc1.Location = New System.Drawing.Point(204, 24)
        Me.TxtAc1.Name = "TxtAc1"
        Me.TxtAc1.ReadOnly = True
        Me.TxtAc1.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc1.TabIndex = 220
        Me.TxtAc1.TabStop = False
        Me.TxtAc1.Tag = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(41, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.TabIndex = 219
        Me.Label5.Tag = "Ac"
        Me.Label5.Text = "Purchase A/c"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName2
        '
        Me.TxtAcName2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName2.Location = New System.Drawing.Point(326, 54)
        Me.TxtAcName2.Name = "TxtAcName2"
        Me.TxtAcName2.ReadOnly = True
        Me.TxtAcName2.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName2.TabIndex = 225
        Me.TxtAcName2.TabStop = False
        Me.TxtAcName2.Tag = ""
        '
        'Btn2
        '
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn2.Location = New System.Drawing.Point(282, 54)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(38, 24)
        Me.Btn2.TabIndex = 1
        Me.Btn2.Text = "---"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'TxtAc2
        '
        Me.TxtAc2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc2.Location = New System.Drawing.Point(204, 54)
        Me.TxtAc2.Name = "TxtAc2"
        Me.TxtAc2.ReadOnly = True
        Me.TxtAc2.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc2.TabIndex = 224
        Me.TxtAc2.TabStop = False
        Me.TxtAc2.Tag = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(41, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 223
        Me.Label1.Tag = "Ac"
        Me.Label1.Text = "Other Expences"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName3
        '
        Me.TxtAcName3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName3.Location = New System.Drawing.Point(326, 84)
        Me.TxtAcName3.Name = "TxtAcName3"
        Me.TxtAcName3.ReadOnly = True
        Me.TxtAcName3.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName3.TabIndex = 229
        Me.TxtAcName3.TabStop = False
        Me.TxtAcName3.Tag = ""
        '
        'Btn3
        '
        Me.Btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn3.Location = New System.Drawing.Point(282, 84)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(38, 24)
        Me.Btn3.TabIndex = 2
        Me.Btn3.Text = "---"
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'TxtAc3
        '
        Me.TxtAc3.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc3.Location = New System.Drawing.Point(204, 84)
        Me.TxtAc3.Name = "TxtAc3"
        Me.TxtAc3.ReadOnly = True
        Me.TxtAc3.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc3.TabIndex = 228
        Me.TxtAc3.TabStop = False
        Me.TxtAc3.Tag = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(41, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.TabIndex = 227
        Me.Label2.Tag = "Ac"
        Me.Label2.Text = "VAT Paid"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName4
        '
        Me.TxtAcName4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName4.Location = New System.Drawing.Point(326, 114)
        Me.TxtAcName4.Name = "TxtAcName4"
        Me.TxtAcName4.ReadOnly = True
        Me.TxtAcName4.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName4.TabIndex = 233
        Me.TxtAcName4.TabStop = False
        Me.TxtAcName4.Tag = ""
        '
        'Btn4
        '
        Me.Btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn4.Location = New System.Drawing.Point(282, 114)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(38, 24)
        Me.Btn4.TabIndex = 3
        Me.Btn4.Text = "---"
        Me.Btn4.UseVisualStyleBackColor = True
        '
        'TxtAc4
        '
        Me.TxtAc4.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc4.Location = New System.Drawing.Point(204, 114)
        Me.TxtAc4.Name = "TxtAc4"
        Me.TxtAc4.ReadOnly = True
        Me.TxtAc4.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc4.TabIndex = 232
        Me.TxtAc4.TabStop = False
        Me.TxtAc4.Tag = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(41, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 231
        Me.Label3.Tag = "Ac"
        Me.Label3.Text = "Discount Received"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName6
        '
        Me.TxtAcName6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName6.Location = New System.Drawing.Point(326, 174)
        Me.TxtAcName6.Name = "TxtAcName6"
        Me.TxtAcName6.ReadOnly = True
        Me.TxtAcName6.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName6.TabIndex = 237
        Me.TxtAcName6.TabStop = False
        Me.TxtAcName6.Tag = ""
        '
        'Btn6
        '
        Me.Btn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn6.Location = New System.Drawing.Point(282, 174)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(38, 24)
        Me.Btn6.TabIndex = 5
        Me.Btn6.Text = "---"
        Me.Btn6.UseVisualStyleBackColor = True
        '
        'TxtAc6
        '
        Me.TxtAc6.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc6.Location = New System.Drawing.Point(204, 174)
        Me.TxtAc6.Name = "TxtAc6"
        Me.TxtAc6.ReadOnly = True
        Me.TxtAc6.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc6.TabIndex = 236
        Me.TxtAc6.TabStop = False
        Me.TxtAc6.Tag = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(41, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 235
        Me.Label4.Tag = "Ac"
        Me.Label4.Text = "Sale A/c"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName7
        '
        Me.TxtAcName7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName7.Location = New System.Drawing.Point(326, 204)
        Me.TxtAcName7.Name = "TxtAcName7"
        Me.TxtAcName7.ReadOnly = True
        Me.TxtAcName7.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName7.TabIndex = 241
        Me.TxtAcName7.TabStop = False
        Me.TxtAcName7.Tag = ""
        '
        'Btn7
        '
        Me.Btn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn7.Location = New System.Drawing.Point(282, 204)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(38, 24)
        Me.Btn7.TabIndex = 6
        Me.Btn7.Text = "---"
        Me.Btn7.UseVisualStyleBackColor = True
        '
        'TxtAc7
        '
        Me.TxtAc7.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc7.Location = New System.Drawing.Point(204, 204)
        Me.TxtAc7.Name = "TxtAc7"
        Me.TxtAc7.ReadOnly = True
        Me.TxtAc7.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc7.TabIndex = 240
        Me.TxtAc7.TabStop = False
        Me.TxtAc7.Tag = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(41, 206)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.TabIndex = 239
        Me.Label6.Tag = "Ac"
        Me.Label6.Text = "Other Income"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName8
        '
        Me.TxtAcName8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName8.Location = New System.Drawing.Point(326, 234)
        Me.TxtAcName8.Name = "TxtAcName8"
        Me.TxtAcName8.ReadOnly = True
        Me.TxtAcName8.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName8.TabIndex = 245
        Me.TxtAcName8.TabStop = False
        Me.TxtAcName8.Tag = ""
        '
        'Btn8
        '
        Me.Btn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn8.Location = New System.Drawing.Point(282, 234)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(38, 24)
        Me.Btn8.TabIndex = 7
        Me.Btn8.Text = "---"
        Me.Btn8.UseVisualStyleBackColor = True
        '
        'TxtAc8
        '
        Me.TxtAc8.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc8.Location = New System.Drawing.Point(204, 234)
        Me.TxtAc8.Name = "TxtAc8"
        Me.TxtAc8.ReadOnly = True
        Me.TxtAc8.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc8.TabIndex = 244
        Me.TxtAc8.TabStop = False
        Me.TxtAc8.Tag = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(41, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.TabIndex = 243
        Me.Label7.Tag = "Ac"
        Me.Label7.Text = "VAT Received"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName9
        '
        Me.TxtAcName9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName9.Location = New System.Drawing.Point(326, 264)
        Me.TxtAcName9.Name = "TxtAcName9"
        Me.TxtAcName9.ReadOnly = True
        Me.TxtAcName9.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName9.TabIndex = 249
        Me.TxtAcName9.TabStop = False
        Me.TxtAcName9.Tag = ""
        '
        'Btn9
        '
        Me.Btn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn9.Location = New System.Drawing.Point(282, 264)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(38, 24)
        Me.Btn9.TabIndex = 8
        Me.Btn9.Text = "---"
        Me.Btn9.UseVisualStyleBackColor = True
        '
        'TxtAc9
        '
        Me.TxtAc9.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc9.Location = New System.Drawing.Point(204, 264)
        Me.TxtAc9.Name = "TxtAc9"
        Me.TxtAc9.ReadOnly = True
        Me.TxtAc9.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc9.TabIndex = 248
        Me.TxtAc9.TabStop = False
        Me.TxtAc9.Tag = ""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(41, 266)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.TabIndex = 247
        Me.Label8.Tag = "Ac"
        Me.Label8.Text = "Discount Give"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName10
        '
        Me.TxtAcName10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName10.Location = New System.Drawing.Point(326, 294)
        Me.TxtAcName10.Name = "TxtAcName10"
        Me.TxtAcName10.ReadOnly = True
        Me.TxtAcName10.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName10.TabIndex = 253
        Me.TxtAcName10.TabStop = False
        Me.TxtAcName10.Tag = ""
        '
        'Btn10
        '
        Me.Btn10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn10.Location = New System.Drawing.Point(282, 294)
        Me.Btn10.Name = "Btn10"
        Me.Btn10.Size = New System.Drawing.Size(38, 24)
        Me.Btn10.TabIndex = 9
        Me.Btn10.Text = "---"
        Me.Btn10.UseVisualStyleBackColor = True
        '
        'TxtAc10
        '
        Me.TxtAc10.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc10.Location = New System.Drawing.Point(204, 294)
        Me.TxtAc10.Name = "TxtAc10"
        Me.TxtAc10.ReadOnly = True
        Me.TxtAc10.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc10.TabIndex = 252
        Me.TxtAc10.TabStop = False
        Me.TxtAc10.Tag = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(41, 296)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.TabIndex = 251
        Me.Label9.Tag = "Ac"
        Me.Label9.Text = "Rond Off"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName11
        '
        Me.TxtAcName11.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName11.Location = New System.Drawing.Point(326, 324)
        Me.TxtAcName11.Name = "TxtAcName11"
        Me.TxtAcName11.ReadOnly = True
        Me.TxtAcName11.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName11.TabIndex = 257
        Me.TxtAcName11.TabStop = False
        Me.TxtAcName11.Tag = ""
        '
        'Btn11
        '
        Me.Btn11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn11.Location = New System.Drawing.Point(282, 324)
        Me.Btn11.Name = "Btn11"
        Me.Btn11.Size = New System.Drawing.Size(38, 24)
        Me.Btn11.TabIndex = 10
        Me.Btn11.Text = "---"
        Me.Btn11.UseVisualStyleBackColor = True
        '
        'TxtAc11
        '
        Me.TxtAc11.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc11.Location = New System.Drawing.Point(204, 324)
        Me.TxtAc11.Name = "TxtAc11"
        Me.TxtAc11.ReadOnly = True
        Me.TxtAc11.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc11.TabIndex = 256
        Me.TxtAc11.TabStop = False
        Me.TxtAc11.Tag = ""
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(41, 326)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.TabIndex = 255
        Me.Label10.Tag = "Ac"
        Me.Label10.Text = "Mis. Expences"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName12
        '
        Me.TxtAcName12.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName12.Location = New System.Drawing.Point(326, 354)
        Me.TxtAcName12.Name = "TxtAcName12"
        Me.TxtAcName12.ReadOnly = True
        Me.TxtAcName12.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName12.TabIndex = 261
        Me.TxtAcName12.TabStop = False
        Me.TxtAcName12.Tag = ""
        '
        'Btn12
        '
        Me.Btn12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn12.Location = New System.Drawing.Point(282, 354)
        Me.Btn12.Name = "Btn12"
        Me.Btn12.Size = New System.Drawing.Size(38, 24)
        Me.Btn12.TabIndex = 11
        Me.Btn12.Text = "---"
        Me.Btn12.UseVisualStyleBackColor = True
        '
        'TxtAc12
        '
        Me.TxtAc12.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc12.Location = New System.Drawing.Point(204, 354)
        Me.TxtAc12.Name = "TxtAc12"
        Me.TxtAc12.ReadOnly = True
        Me.TxtAc12.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc12.TabIndex = 260
        Me.TxtAc12.TabStop = False
        Me.TxtAc12.Tag = ""
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(41, 356)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.TabIndex = 259
        Me.Label11.Tag = "Ac"
        Me.Label11.Text = "Bank Account"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName5
        '
        Me.TxtAcName5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName5.Location = New System.Drawing.Point(326, 144)
        Me.TxtAcName5.Name = "TxtAcName5"
        Me.TxtAcName5.ReadOnly = True
        Me.TxtAcName5.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName5.TabIndex = 265
        Me.TxtAcName5.TabStop = False
        Me.TxtAcName5.Tag = ""
        '
        'Btn5
        '
        Me.Btn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn5.Location = New System.Drawing.Point(282, 144)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(38, 24)
        Me.Btn5.TabIndex = 4
        Me.Btn5.Text = "---"
        Me.Btn5.UseVisualStyleBackColor = True
        '
        'TxtAc5
        '
        Me.TxtAc5.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc5.Location = New System.Drawing.Point(204, 144)
        Me.TxtAc5.Name = "TxtAc5"
        Me.TxtAc5.ReadOnly = True
        Me.TxtAc5.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc5.TabIndex = 264
        Me.TxtAc5.TabStop = False
        Me.TxtAc5.Tag = ""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(41, 146)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 20)
        Me.Label12.TabIndex = 263
        Me.Label12.Tag = "Ac"
        Me.Label12.Text = "Cash A/c"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(622, 441)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 32)
        Me.BtnSave.TabIndex = 13
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TxtAcName13
        '
        Me.TxtAcName13.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcName13.Location = New System.Drawing.Point(326, 384)
        Me.TxtAcName13.Name = "TxtAcName13"
        Me.TxtAcName13.ReadOnly = True
        Me.TxtAcName13.Size = New System.Drawing.Size(390, 24)
        Me.TxtAcName13.TabIndex = 269
        Me.TxtAcName13.TabStop = False
        Me.TxtAcName13.Tag = ""
        '
        'Btn13
        '
        Me.Btn13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn13.Location = New System.Drawing.Point(282, 384)
        Me.Btn13.Name = "Btn13"
        Me.Btn13.Size = New System.Drawing.Size(38, 24)
        Me.Btn13.TabIndex = 12
        Me.Btn13.Text = "---"
        Me.Btn13.UseVisualStyleBackColor = True
        '
        'TxtAc13
        '
        Me.TxtAc13.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAc13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAc13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAc13.Location = New System.Drawing.Point(204, 384)
        Me.TxtAc13.Name = "TxtAc13"
        Me.TxtAc13.ReadOnly = True
        Me.TxtAc13.Size = New System.Drawing.Size(72, 24)
        Me.TxtAc13.TabIndex = 268
        Me.TxtAc13.TabStop = False
        Me.TxtAc13.Tag = ""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(41, 386)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 20)
        Me.Label13.TabIndex = 267
        Me.Label13.Tag = "Ac"
        Me.Label13.Text = "Interest Received"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmSystemAc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(813, 485)
        Me.Controls.Add(Me.TxtAcName13)
        Me.Controls.Add(Me.Btn13)
        Me.Controls.Add(Me.TxtAc13)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtAcName5)
        Me.Controls.Add(Me.Btn5)
        Me.Controls.Add(Me.TxtAc5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtAcName12)
        Me.Controls.Add(Me.Btn12)
        Me.Controls.Add(Me.TxtAc12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtAcName11)
        Me.Controls.Add(Me.Btn11)
        Me.Controls.Add(Me.TxtAc11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtAcName10)
        Me.Controls.Add(Me.Btn10)
        Me.Controls.Add(Me.TxtAc10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtAcName9)
        Me.Controls.Add(Me.Btn9)
        Me.Controls.Add(Me.TxtAc9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtAcName8)
        Me.Controls.Add(Me.Btn8)
        Me.Controls.Add(Me.TxtAc8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtAcName7)
        Me.Controls.Add(Me.Btn7)
        Me.Controls.Add(Me.TxtAc7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtAcName6)
        Me.Controls.Add(Me.Btn6)
        Me.Controls.Add(Me.TxtAc6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtAcName4)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.TxtAc4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtAcName3)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.TxtAc3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtAcName2)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.TxtAc2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtAcName1)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.TxtAc1)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSystemAc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Account"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtAcName1 As System.Windows.Forms.TextBox
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents TxtAc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName2 As System.Windows.Forms.TextBox
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Friend WithEvents TxtAc2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName3 As System.Windows.Forms.TextBox
    Friend WithEvents Btn3 As System.Windows.Forms.Button
    Friend WithEvents TxtAc3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName4 As System.Windows.Forms.TextBox
    Friend WithEvents Btn4 As System.Windows.Forms.Button
    Friend WithEvents TxtAc4 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName6 As System.Windows.Forms.TextBox
    Friend WithEvents Btn6 As System.Windows.Forms.Button
    Friend WithEvents TxtAc6 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName7 As System.Windows.Forms.TextBox
    Friend WithEvents Btn7 As System.Windows.Forms.Button
    Friend WithEvents TxtAc7 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName8 As System.Windows.Forms.TextBox
    Friend WithEvents Btn8 As System.Windows.Forms.Button
    Friend WithEvents TxtAc8 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName9 As System.Windows.Forms.TextBox
    Friend WithEvents Btn9 As System.Windows.Forms.Button
    Friend WithEvents TxtAc9 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName10 As System.Windows.Forms.TextBox
    Friend WithEvents Btn10 As System.Windows.Forms.Button
    Friend WithEvents TxtAc10 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName11 As System.Windows.Forms.TextBox
    Friend WithEvents Btn11 As System.Windows.Forms.Button
    Friend WithEvents TxtAc11 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName12 As System.Windows.Forms.TextBox
    Friend WithEvents Btn12 As System.Windows.Forms.Button
    Friend WithEvents TxtAc12 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName5 As System.Windows.Forms.TextBox
    Friend WithEvents Btn5 As System.Windows.Forms.Button
    Friend WithEvents TxtAc5 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtAcName13 As System.Windows.Forms.TextBox
    Friend WithEvents Btn13 As System.Windows.Forms.Button
    Friend WithEvents TxtAc13 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
