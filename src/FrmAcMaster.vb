''' <summary>
''' Edits the accounts of one account type, read from AcMastType when the form loads. The type can
''' fix the group that every saved account goes under, and that group also limits the grid; a type
''' with no fixed group lets the user choose Under and lists all accounts. The AcMastSetting rows
''' for the type set captions, visibility and required fields before NewEntry blanks the form. F2 on
''' a grid row loads that account and sets UPD, which BtnSave hands to SaveRecordParam with the
''' Ac_ID while SaveTable1 supplies the values; Delete removes the account, and each save or delete
''' is logged and ends in NewEntry.
''' </summary>
Public Class FrmAcMaster
    ''' <summary>
    ''' True while an account loaded by F2 is on screen, so a save rewrites that Ac_ID instead of
    ''' taking a new number; NewEntry sets it back to False.
    ''' </summary>
    Dim UPD As Boolean = False
    ' The account type is kept from load, since AcMastType is set again by the next menu click.
    Dim AcType As String = ""
    ' The group every account of this type goes under; empty for GENRAL, where Under is chosen.
    Dim AcGroup As String = ""

    Private Sub FrmAcMaster_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmAcMaster_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmAcMaster_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        AcType = AcMastType
        Me.Text = "Account Master - " & AcType
        ' Only these seven types have a fixed group; any other type leaves AcGroup empty.
        Select Case AcType
            Case "Customer" : AcGroup = "Sundry Debtors"
            Case "Supplier" : AcGroup = "Sundry Creditors"
            Case "Expense" : AcGroup = "Direct Expenses"
            Case "Bank" : AcGroup = "Bank Accounts"
            Case "Bank Loan" : AcGroup = "Bank Loan Account"
            Case "Unsecured Loan" : AcGroup = "Unsecured Loan"
            Case "Employee" : AcGroup = "Employee Account"
        End Select
        AddCombo("Select Group_Name from AcGroupMaster Order By Group_Name", CmbUnder, "")
        AddCombo("Select Area from AreaMast Order By Area", CmbArea, "")
        ' With a fixed group the Under box is disabled, and NewEntry fills it with AcGroup.
        CmbUnder.Enabled = (AcGroup = "")

        ' Captions, visibility and required fields of this account type. A field is required
        ' (non-empty Tag, as CheckError reads it) when AllowNull is N and it is shown. FieldName is
        ' the AcMaster column; its control and label are named Txt/Cmb and Lbl plus that name
        ' without underscores (Account_Name: TxtAccountName, LblAccountName).
        Dim DT As DataTable = GridSetParam("Select * from AcMastSetting where ACType=? Order By IndexNo", AcType)
        For i As Integer = 0 To DT.Rows.Count - 1
            ' Underscores and spaces are dropped, so FieldName Credit_Limit_Amount finds
            ' TxtCreditLimitAmount and LblCreditLimitAmount; a row with neither a Txt nor a Cmb
            ' control is skipped.
            Dim Key As String = DT.Rows(i)("FieldName").ToString.Replace("_", "").Replace(" ", "")
            Dim Ctl As Control = Me.Controls("Txt" & Key)
            If Ctl Is Nothing Then Ctl = Me.Controls("Cmb" & Key)
            If Ctl Is Nothing Then Continue For
            Dim Vis As Boolean = DT.Rows(i)("IsVisible").ToString <> "N"
            Ctl.Visible = Vis
            ' A hidden field gets an empty Tag even when AllowNull is N, so CheckError never stops
            ' a save on a field the user cannot see.
            Ctl.Tag = IIf(Vis And DT.Rows(i)("AllowNull").ToString = "N", DT.Rows(i)("AlliesName").ToString, "")
            If Not IsNothing(Me.Controls("Lbl" & Key)) Then
                Me.Controls("Lbl" & Key).Text = DT.Rows(i)("AlliesName").ToString
                Me.Controls("Lbl" & Key).Visible = Vis
            End If
        Next

        SetFocusColor(Me)
        ' Each entry control moves focus on with Enter and takes the system font.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If TypeOf ctl Is Label Then
                ' Labels carrying a Tag keep the font set in the designer.
                If ctl.Tag = "" Then ctl.Font = SysFnt
            End If
        Next
        AddHandler TxtOpeningBalance.KeyPress, AddressOf OnlyNumeric
        AddHandler TxtCreditLimitAmount.KeyPress, AddressOf OnlyNumeric
        AddHandler TxtCreditLimitDays.KeyPress, AddressOf OnlyNumeric
        NewEntry()
    End Sub

    ''' <summary>
    ''' Blank entry for the next new account, with the grid refreshed.
    ''' </summary>
    Private Sub NewEntry()
        ClearForm(Me)
        UPD = False
        ' The number shown is only a preview; BtnSave takes it again for a new account.
        TxtAcID.Text = NextNo("Select Max(Ac_ID) from AcMaster")
        CmbUnder.Text = AcGroup
        CmbCRDR.Text = "DR"
        ' AcGroup is passed twice: when it is empty the first test holds and every account is
        ' listed, otherwise only accounts whose Under equals it, such as Sundry Debtors for
        ' Customer.
        DGV1.DataSource = GridSetParam("Select Ac_ID,Account_Name,Under,Area,Opening_Balance,CRDR,Mobile from AcMaster where (?='' or Under=?) Order By Ac_ID", AcGroup, AcGroup)
        TxtAccountName.Focus()
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        ErrorProvider1.Clear()
        If CheckError(ErrorProvider1, Me) = True Then Exit Sub
        ' Taken again here so that a number used by another save since NewEntry is not reused.
        If UPD = False Then TxtAcID.Text = NextNo("Select Max(Ac_ID) from AcMaster")
        ' UPD and the Ac_ID pick the row to rewrite or ask for a new one; SaveTable1 supplies the
        ' column values.
        SaveRecordParam("Select * from AcMaster where Ac_ID=?", UPD, 1, Me, Val(TxtAcID.Text))
        UpdateLog("UPDATE", "Account Master", CInt(TxtAcID.Text))
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        NewEntry()
    End Sub

    ''' <summary>
    ''' Val turns empty or non-numeric text into 0 for the balance, limit amount and limit days.
    ''' </summary>
    Public Sub SaveTable1(RW As DataRow)
        RW("Ac_ID") = Val(TxtAcID.Text)
        RW("Account_Name") = TxtAccountName.Text
        RW("Under") = CmbUnder.Text
        RW("Area") = CmbArea.Text
        RW("Opening_Balance") = Val(TxtOpeningBalance.Text)
        ' An empty Dr/Cr box is stored as DR, the same default NewEntry sets.
        RW("CRDR") = IIf(CmbCRDR.Text = "", "DR", CmbCRDR.Text)
        RW("Mobile") = TxtMobile.Text
        RW("Phone") = TxtPhone.Text
        RW("Detailed_Address") = TxtDetailedAddress.Text
        RW("Credit_Limit_Amount") = Val(TxtCreditLimitAmount.Text)
        RW("Credit_Limit_Days") = Val(TxtCreditLimitDays.Text)
        RW("Department") = CmbDepartment.Text
        RW("ST_Reg_No") = TxtSTRegNo.Text
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' Cell 0 is Ac_ID, the first column of the grid query.
        Dim AcID As Integer = Val(DGV1.CurrentRow.Cells(0).Value.ToString)
        ' F2 loads the same columns SaveTable1 writes, so a field added to one must be added to
        ' the other, or an edit would save whatever that control last held.
        If e.KeyCode = Keys.F2 Then
            Dim DT As DataTable = GridSetParam("Select * from AcMaster where Ac_ID=?", AcID)
            ' An Ac_ID that matches no row loads nothing and leaves the form as it was.
            If DT.Rows.Count > 0 Then
                Dim Dr As DataRow = DT.Rows(0)
                UPD = True
                TxtAcID.Text = Dr("Ac_ID").ToString
                TxtAccountName.Text = Dr("Account_Name").ToString
                CmbUnder.Text = Dr("Under").ToString
                CmbArea.Text = Dr("Area").ToString
                TxtOpeningBalance.Text = Dr("Opening_Balance").ToString
                CmbCRDR.Text = Dr("CRDR").ToString
                TxtMobile.Text = Dr("Mobile").ToString
                TxtPhone.Text = Dr("Phone").ToString
                TxtDetailedAddress.Text = Dr("Detailed_Address").ToString
                TxtCreditLimitAmount.Text = Dr("Credit_Limit_Amount").ToString
                TxtCreditLimitDays.Text = Dr("Credit_Limit_Days").ToString
                CmbDepartment.Text = Dr("Department").ToString
                TxtSTRegNo.Text = Dr("ST_Reg_No").ToString
                TxtAccountName.Focus()
            End If
        End If
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Are you sure to Delete this Record!", MsgBoxStyle.YesNo, Me.Text) = vbYes Then
                ExecuteCmdParam("Delete from AcMaster where Ac_ID=?", AcID)
                UpdateLog("DELETE", "Account Master", AcID)
                MsgBox("Record Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                NewEntry()
            End If
        End If
    End Sub
End Class
