' Builds a twelve-month sales and purchases chart when the show button is clicked. For each month,
' the handler runs two sum queries through ViewRecord and stores both totals in one row of an
' in-memory table. The sales query sums OutWard times Rate over the sale entry types. The purchase
' query sums InWard times Rate over the purchase entry types. The finished table feeds an
' RptSalePurc report shown in CRV1.
Imports System.Windows
Imports System.Windows.Forms
Imports HPLib.DBHandel

Public Class FrmRptSalePurcChart
    ''' <summary>
    ''' Indexed by calendar month minus one, so month 1 gives "Jan".
    ''' </summary>
    Dim MonName() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ' Only the first four characters of CurrentYear are used as the starting year.
        Dim CurYear As String = Strings.Left(CurrentYear, 4)
        Dim dtChart As New DataTable
        dtChart.Columns.Add("MonthName")
        dtChart.Columns.Add("Sale", GetType(Double))
        dtChart.Columns.Add("Purchase", GetType(Double))
        For I As Integer = 1 To 12
            ' Months run April to March: I=1 gives 4 (April of the starting year), and I=10 gives
            ' 13, which becomes 1 (January of the next year).
            Dim Month As Integer = I + 3
            Dim DaysInMonth As Integer
            Dim StartDate, EndDate As Date
            If Month < 13 Then
                ' Using the real day count puts EndDate on the month's last day, for example 29
                ' for February in a leap year.
                DaysInMonth = DateTime.DaysInMonth(Val(CurYear), Month)
                StartDate = New Date(Val(CurYear), Month, 1)
                EndDate = New Date(Val(CurYear), Month, DaysInMonth)
            Else
                Month = Month - 12
                DaysInMonth = DateTime.DaysInMonth(Val(CurYear) + 1, Month)
                StartDate = New Date(Val(CurYear) + 1, Month, 1)
                EndDate = New Date(Val(CurYear) + 1, Month, DaysInMonth)
            End If
            Dim SqlStr As String
            SqlStr = "Select sum(A.OutWard*A.Rate)as Amount from ItemStock A where A.TDate>=#" & Format(StartDate, "dd-MMM-yyyy") & "# and A.TDate<=#" & Format(EndDate, "dd-MMM-yyyy") + "# and A.TrEntryType In ('Sale Delivery Challan','Cash Sale','Credit Sale')"
            Dim dtSale As DataRow = ViewRecord(SqlStr)
            SqlStr = "Select sum(A.InWard*A.Rate)as Amount from ItemStock A where A.TDate>=#" & Format(StartDate, "dd-MMM-yyyy") & "# and A.TDate<=#" & Format(EndDate, "dd-MMM-yyyy") + "# and A.TrEntryType In ('Purchase Delivery Challan','Cash Purchase','Credit Purchase')"
            Dim dtPurchase As DataRow = ViewRecord(SqlStr)
            Dim dr As DataRow = dtChart.NewRow
            dr("MonthName") = MonName(Month - 1)
            ' When ViewRecord returns no row, the month is charted as zero.
            If Not IsNothing(dtSale) Then
                dr("Sale") = dtSale("Amount")
            Else
                dr("Sale") = 0
            End If
            If Not IsNothing(dtPurchase) Then
                dr("Purchase") = dtPurchase("Amount")
            Else
                dr("Purchase") = 0
            End If
            dtChart.Rows.Add(dr)
        Next
        Dim RptChart As New RptSalePurc
        RptChart.SetDataSource(dtChart)
        Dim OldRpt As Object = CRV1.ReportSource
        CRV1.ReportSource = RptChart
        ' The old report source is disposed only after CRV1 points at the new one.
        If TypeOf OldRpt Is IDisposable Then DirectCast(OldRpt, IDisposable).Dispose()
        CRV1.DisplayGroupTree = False
    End Sub
    Private Sub FrmRptSalePurcChart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FrmRptSalePurcChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
