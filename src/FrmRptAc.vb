Imports HPLib
Public Class FrmRptAc
    Dim DT As New DataTable
    Private Sub FrmRptAc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'In any case you Press Esc This Form Should be Closged.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.Control And e.KeyCode = Keys.X Then
            DBHandel.DGVToExcel(DGV1, "List of " & CmbAcType.Text, 2)
        End If

        If e.Control And e.KeyCode = Keys.P Then
            PrintDGV.Print_DataGridView(Me.DGV1, GlobalData.CmpFullName, "List of " & CmbAcType.Text, "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
        End If
    End Sub
    Private Sub FrmRptAc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CurrentYear is read as a financial-year string: its first four characters give the start
        ' year and its last two, prefixed with "20", give the end year. For example, "2023-24"
        ' gives a range of 1 Apr 2023 to 31 Mar 2024.
        Dim V As String = Microsoft.VisualBasic.Left(GlobalData.CurrentYear, 4)
        Dim V1 As String = Microsoft.VisualBasic.Right(GlobalData.CurrentYear, 2)
        V1 = "20" & V1
        Me.DTPDate1.Value = New Date(CInt(V), 4, 1)
        Me.DTPDate2.Value = New Date(CInt(V1), 3, 31)
        CmbAcType.SelectedIndex = 0
        ' Only the form's top-level controls are visited, so controls inside containers don't get
        ' the Enter handler or the system font. Labels with a non-empty Tag keep their designed
        ' font.
        For Each Ctrl As Control In Me.Controls
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Or TypeOf Ctrl Is MaskedTextBox Or TypeOf Ctrl Is DateTimePicker Then
                AddHandler Ctrl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                Ctrl.Font = GlobalData.SysFnt
            End If
            If TypeOf Ctrl Is Label Then
                If Ctrl.Tag = "" Then
                    Ctrl.Font = GlobalData.SysFnt
                End If
            End If
        Next
        ' "-Select-" is added to the area list and selected by default; ShowRecordInGrid treats
        ' that text as "no area filter".
        DBHandel.AddCombo("Select Area from AreaMast order by Area", Me.CmbArea, "-Select-")
        If CmbArea.Items.Count > 0 Then CmbArea.SelectedIndex = 0
    End Sub
    Private Sub ShowRecordInGrid()
        Dim Sql As String = ""
        Dim dr As DataRow
        ' DT is the grid's data source and keeps its field across calls, so both its rows and its
        ' columns are cleared and the grid is unbound before the table is rebuilt. Each refresh
        ' then starts from the same column layout, which the index-based styling further down
        ' depends on.
        DT.Rows.Clear()
        DT.Columns.Clear()
        Me.DGV1.DataSource = Nothing
        DT.Columns.Add("AC_ID")
        DT.Columns.Add("Account_Name")
        DT.Columns.Add("Op_Balance", GetType(System.Double))
        DT.Columns.Add("Dr_Amount", GetType(System.Double))
        DT.Columns.Add("Cr_Amount", GetType(System.Double))
        DT.Columns.Add("Balance_Amount", GetType(System.Double))
        DT.Columns.Add("Days", GetType(System.Int32))
        DT.Columns.Add("Area")
        DT.Columns.Add("Phone_Number")
        DT.Columns.Add("Mobile_Number")
        DT.Columns.Add("Address")
        ' Each display name in the combo is mapped to the group name stored in AcMaster.Under.
        ' Only the exact text "All Accounts" skips the Under filter, so text with no match here
        ' filters on an empty Under.
        If CmbAcType.Text = "Customer Accounts" Then Sql = "Sundry Debtors"
        If CmbAcType.Text = "Supplier Accounts" Then Sql = "Sundry Creditors"
        If CmbAcType.Text = "Bank Accounts" Then Sql = "Bank Accounts"
        If CmbAcType.Text = "Bank Loan Accounts" Then Sql = "Bank Loan Account"
        If CmbAcType.Text = "Unsecured Loan Accounts" Then Sql = "Unsecured Loan"
        If CmbAcType.Text = "Expences Accounts" Then Sql = "Direct Expenses"
        If CmbAcType.Text = "Employee Accounts" Then Sql = "Employee Account"
        If CmbAcType.Text = "Cash Accounts" Then Sql = "Cash-in-hand"
        Dim V1 As String = "Select * from AcMaster where Ac_ID>0"
        If CmbAcType.Text <> "All Accounts" Then V1 = V1 & " and Under='" & Sql & "'"
        ' Single quotes in the area name are doubled so that a name with an apostrophe stays
        ' inside the SQL string literal.
        If CmbArea.Text <> "-Select-" Then V1 = V1 & " and Area='" & Replace(Me.CmbArea.Text, "'", "''") & "'"
        V1 = V1 & " Order By Ac_ID"
        Dim DTAc As DataTable = DBHandel.GridSet(V1)
        Dim OpBal As Double
        Dim DR_bal As Double
        Dim CR_bal As Double
        Dim Cl_Bal As Double
        Dim OpBal1 As Double
        Dim DR_bal1 As Double
        Dim CR_bal1 As Double
        Dim Cl_Bal1 As Double
        Dim DT1 As DataRow
        ' For each account, the opening balance is the value GetAcClBal returns for the start
        ' date. Debits and credits are summed from Ledger between both dates inclusive, and
        ' closing = opening + Dr - Cr. For example, opening 1000, Dr 500 and Cr 300 give 1200. Val
        ' turns an empty or non-numeric sum into 0.
        For i As Integer = 0 To DTAc.Rows.Count - 1
            OpBal = 0
            DR_bal = 0
            CR_bal = 0
            Cl_Bal = 0
            dr = DT.NewRow
            dr.Item("AC_ID") = DTAc.Rows(i).Item("Ac_ID")
            dr.Item("Account_Name") = DTAc.Rows(i).Item("Account_Name")
            OpBal = GetAcClBal(CInt(DTAc.Rows(i).Item("Ac_ID")), Me.DTPDate1.Value)
            ' Format gives a string rounded to two decimals, which the Double column converts back
            ' to a number.
            dr.Item("Op_Balance") = Format(OpBal, "0.00")
            V1 = "Select Sum(DR) from Ledger where Ac_ID=" & DTAc.Rows(i).Item("Ac_ID") & " and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            DR_bal = Val(DBHandel.ViewSingleRecord(V1))
            V1 = "Select Sum(CR) from Ledger where Ac_ID=" & DTAc.Rows(i).Item("Ac_ID") & " and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            CR_bal = Val(DBHandel.ViewSingleRecord(V1))
            Cl_Bal = OpBal + DR_bal - CR_bal
            ' These running totals are declared outside the loop and are never reset inside it, so
            ' they accumulate over every account and feed the Total row.
            OpBal1 += OpBal
            DR_bal1 += DR_bal
            CR_bal1 += CR_bal
            Cl_Bal1 += Cl_Bal
            dr.Item("Dr_Amount") = Format(DR_bal, "0.00")
            dr.Item("Cr_Amount") = Format(CR_bal, "0.00")
            dr.Item("Balance_Amount") = Format(Cl_Bal, "0.00")
            ' Days counts from the account's latest ledger entry to today, not to the report end
            ' date. It stays 0 when ViewRecord returns Nothing.
            DT1 = DBHandel.ViewRecord("Select top 1 EntryDate from Ledger where Ac_ID=" & DTAc.Rows(i).Item("Ac_ID") & " Order By EntryDate Desc")
            Dim TotDays As Integer = 0
            If Not IsNothing(DT1) Then
                Dim MyDate As Date = CDate(DT1("EntryDate"))
                TotDays = CInt(DateDiff(DateInterval.Day, MyDate, Now.Date))
            End If
            dr.Item("Days") = TotDays
            dr.Item("Area") = DTAc.Rows(i).Item("Area")
            dr.Item("Phone_Number") = DTAc.Rows(i).Item("Phone")
            dr.Item("Mobile_Number") = DTAc.Rows(i).Item("Mobile")
            dr.Item("Address") = DTAc.Rows(i).Item("Detailed_Address")
            DT.Rows.Add(dr)
        Next
        ' The Total row has no AC_ID, so its first cell converts to an empty string. The Enter
        ' handler relies on this to skip it.
        dr = DT.NewRow
        dr.Item("Account_Name") = "Total"
        dr.Item("Op_Balance") = OpBal1
        dr.Item("Dr_Amount") = DR_bal1
        dr.Item("Cr_Amount") = CR_bal1
        dr.Item("Balance_Amount") = Cl_Bal1
        DT.Rows.Add(dr)
        Me.DGV1.DataSource = DT
        ' Columns 2 to 6 (Op_Balance through Days) hold numbers and are right-aligned. These
        ' indexes assume the grid columns follow DT's column order.
        Me.DGV1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Sorting is disabled on every column so the Total row stays last, which the styling below
        ' depends on.
        For k As Integer = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(k).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The last grid row is styled as the total: cells 1 to 5, from the name through
        ' Balance_Amount, get bold 12pt red text.
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(1).Style.Font = New Font("Arial", 12, FontStyle.Bold)
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(1).Style.ForeColor = Color.Red
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(2).Style.Font = New Font("Arial", 12, FontStyle.Bold)
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(2).Style.ForeColor = Color.Red
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(3).Style.Font = New Font("Arial", 12, FontStyle.Bold)
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(3).Style.ForeColor = Color.Red
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(4).Style.Font = New Font("Arial", 12, FontStyle.Bold)
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(4).Style.ForeColor = Color.Red
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(5).Style.Font = New Font("Arial", 12, FontStyle.Bold)
        Me.DGV1.Rows(DGV1.Rows.Count - 1).Cells(5).Style.ForeColor = Color.Red
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ' Nothing loads until an account type has been chosen.
        If CmbAcType.Text = "" Then Exit Sub
        ShowRecordInGrid()
    End Sub
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Ctrl+S passes the grid to GetSelectedTotal.
        If e.Control And e.KeyCode = Keys.S Then
            DBHandel.GetSelectedTotal(Me.DGV1)
        End If
        ' Enter puts the row's AC_ID in GlobalData.ReturnValue and opens the ledger form modally.
        ' After the dialog closes, the grid is rebuilt, and e.Handled stops the grid from also
        ' acting on the Enter key.
        If e.KeyCode = Keys.Enter Then
            If Me.DGV1.CurrentRow IsNot Nothing AndAlso Me.DGV1.CurrentRow.Cells(0).Value.ToString <> "" Then
                GlobalData.ReturnValue = Me.DGV1.CurrentRow.Cells(0).Value.ToString
                My.Forms.FrmRptLedger.ShowDialog()
                Call ShowRecordInGrid()
                e.Handled = True
            End If
        End If
        ' Ctrl+R removes the current column from the grid's view only; DT keeps the column. Column
        ' 0 (AC_ID) can't be removed because the Enter handler reads it.
        If e.Control And e.KeyCode = Keys.R Then
            If Me.DGV1.CurrentCell.ColumnIndex > 0 Then
                Me.DGV1.Columns.RemoveAt(Me.DGV1.CurrentCell.ColumnIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This prints the same report as the Ctrl+P shortcut.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PrintDGV.Print_DataGridView(Me.DGV1, GlobalData.CmpFullName, "List of " & CmbAcType.Text, "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub
End Class
