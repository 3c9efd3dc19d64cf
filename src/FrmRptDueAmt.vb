' Builds a due-amount report of every 'Sundry Debtors' account, showing its closing balance as of
' the picked date next to its credit limit. Loading sets the date to today, fills the grid and
' styles the input controls. The Show button refills the grid for the current date. Each fill and
' each activation marks balances above the limit in bold red. Ctrl+X exports, Ctrl+P or the Print
' button prints with the date in the header, and Escape closes.
Imports HPLib

Public Class FrmRptDueAmt
    ''' <summary>
    ''' Shared bold font reused by every highlighted balance cell.
    ''' </summary>
    Private Shared ReadOnly AlertFnt As New Font("Arial", 12, FontStyle.Bold)
    Private Sub FrmRptDueAmt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetAlertColor()
    End Sub

    Private Sub FrmRptDueAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Here = binds tighter than And, so this reads as Control held and the key being X.
        If e.Control And e.KeyCode = Keys.X Then DBHandel.DGVToExcel(DGV1, "Amount wise Due Report ", 2)
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, GlobalData.CmpFullName, "Amount wise Due Report", "Date=" + Format(DTPDate1.Value, "dd-MMM-yyyy"))
    End Sub

    Private Sub FrmRptDueAmt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The date must be set before the first fill, because each balance is computed as of this
        ' value.
        DTPDate1.Value = Now.Date
        ShowInGrid()
        'Setting Font and Colors
        Dim Ctrl As Control
        For Each Ctrl In Me.Controls
            ' Only controls placed directly on the form are covered, since Me.Controls does not
            ' include controls nested in containers.
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Or TypeOf Ctrl Is MaskedTextBox Or TypeOf Ctrl Is DateTimePicker Then
                AddHandler Ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Ctrl.Font = SysFnt
            End If
            If TypeOf Ctrl Is Label Then
                ' A label with no Tag also matches, because VB treats Nothing as equal to "", so
                ' only labels with a non-empty Tag keep their own font.
                If Ctrl.Tag = "" Then
                    Ctrl.Font = SysFnt
                End If
            End If
        Next
    End Sub

    Private Sub ShowInGrid()
        Dim DT1 As New DataTable
        ' The columns have no declared type, so values are kept as text and compared later through
        ' Val.
        DT1.Columns.Add("Ac_ID")
        DT1.Columns.Add("Ac_Name")
        DT1.Columns.Add("Credit_Limit")
        DT1.Columns.Add("Balance")
        DT1.Columns.Add("Area")
        DT1.Columns.Add("Phone_No")
        DT1.Columns.Add("Mobile")
        Dim sql As String
        sql = "SELECT Ac_ID, Account_Name, Credit_Limit_Amount, Area, Phone,Mobile FROM AcMaster Where Under='Sundry Debtors'"
        Dim DT As DataTable = DBHandel.GridSet(sql)
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim DR As DataRow = DT1.NewRow
            DR("Ac_ID") = DT.Rows(I)("Ac_ID")
            DR("Ac_Name") = DT.Rows(I)("Account_Name")
            DR("Credit_Limit") = DT.Rows(I)("Credit_Limit_Amount")
            ' Each row makes its own closing-balance call for the selected date.
            DR("Balance") = GetAcClBal(DT.Rows(I)("Ac_ID"), DTPDate1.Value)
            DR("Area") = DT.Rows(I)("Area")
            DR("Phone_No") = DT.Rows(I)("Phone")
            DR("Mobile") = DT.Rows(I)("Mobile")
            DT1.Rows.Add(DR)
        Next
        DGV1.DataSource = DT1
        ' Columns 2 and 3 are Credit_Limit and Balance, following the order in which the columns
        ' were added.
        DGV1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        SetAlertColor()
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowInGrid()
    End Sub

    Private Sub SetAlertColor()
        With DGV1
            For I As Integer = 0 To .RowCount - 1
                ' Val parses the leading number in each cell. For example, a limit of "5000" and a
                ' balance of "7250.50" give 5000 < 7250.5, so that balance is highlighted. An
                ' empty limit parses as 0, so any positive balance is highlighted.
                If Val(.Rows(I).Cells(2).Value.ToString) < Val(.Rows(I).Cells(3).Value.ToString) Then
                    .Rows(I).Cells(3).Style.Font = AlertFnt
                    .Rows(I).Cells(3).Style.ForeColor = Color.Red
                End If
            Next
        End With
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, GlobalData.CmpFullName, "Amount wise Due Report", "Date=" + Format(DTPDate1.Value, "dd-MMM-yyyy"))
    End Sub
End Class
