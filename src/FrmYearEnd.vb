' Builds the next financial year's Access database by copying the current one, emptying its
' transaction tables, moving balance-sheet closing balances into opening balances and writing
' opening stock rows from batch-wise stock. The button handler does all of this in a fixed order,
' advancing PB1 one step per stage. Writes to the new file go through NewCnStr, while reads use
' HPLib.DBHandel.GridSet, which is not given that connection string. If any stage after the copy
' throws, the partly built file is deleted and the error is raised again.
Imports System.Data.OleDb
Imports System.IO

Public Class FrmYearEnd
    ''' <summary>
    ''' Connection string for the new year's file; it is set inside the click handler before any
    ''' write uses it.
    ''' </summary>
    Dim NewCnStr As String

    Private Sub BtnYearEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYearEnd.Click
        Dim Answer As Integer
        Answer = MsgBox("Are you sure to Start Year End Process?", MsgBoxStyle.YesNo, Me.Text)
        If Answer = vbYes Then
            PB1.Visible = True
            PB1.Minimum = 0
            ' Twelve matches the number of increments made between the copy and the end of the Try
            ' block.
            PB1.Maximum = 12
            PB1.Value = 0
            BtnYearEnd.Enabled = False
            ' For CurrentYear "2023-24", Left gives 2023 and Right gives 24, so NewYear becomes
            ' "2024-25".
            Dim intStartYear As Integer = CInt(Microsoft.VisualBasic.Left(CurrentYear, 4))
            Dim intEndYear As Integer = CInt(Microsoft.VisualBasic.Right(CurrentYear, 2))
            Dim NewYear As String = CStr(intStartYear + 1) & "-" & CStr(intEndYear + 1)
            Dim NewDBPath As String = DBFolderPath & "\" & CmpName & "\" & NewYear & ".accdb"
            ' File.Copy below does not overwrite, so an existing target is treated as a year end
            ' already done.
            If File.Exists(NewDBPath) = True Then
                MsgBox("Year End Process Is Alredy Completed!", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' The copy sits before the Try, so a failed copy does not reach the cleanup that
            ' deletes the new file.
            File.Copy(DatabasePath, NewDBPath)
            Try
            PB1.Value = PB1.Value + 1

            NewCnStr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & NewDBPath & "; Jet OLEDB:Database Password=<DB_PASSWORD>;"

            Dim CmdStr As String = ""

            'Delete Ledger, Bank Entry and Petty Cash Tables
            CmdStr = "Delete from Ledger"
            ' These deletes run only against the copy; master tables such as AcMaster and ItemMast
            ' keep their rows.
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            OtherDBModule.ExecuteCMDfromOtherDB("Delete from BankEntry", NewCnStr)
            OtherDBModule.ExecuteCMDfromOtherDB("Delete from PettyCash", NewCnStr)
            PB1.Value = PB1.Value + 1

            'Delete Item Stock
            CmdStr = "Delete from ItemStock"
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            PB1.Value = PB1.Value + 1

            'Delete Item Transfer Detail
            CmdStr = "Delete from ItemTranferDetail"
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            PB1.Value = PB1.Value + 1

            'Delete Item Stock Transfer
            CmdStr = "Delete from ItemTransfer"
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            PB1.Value = PB1.Value + 1

            'Delete Item TransactionDetail
            CmdStr = "Delete from TransactionDetail"
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            PB1.Value = PB1.Value + 1

            'Delete Item Transaction Master
            CmdStr = "Delete from TransactionMast"
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            PB1.Value = PB1.Value + 1

            'Delete Item Transaction Taxes
            CmdStr = "Delete from TransactionTaxes"
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            PB1.Value = PB1.Value + 1

            'Delete Production Detail
            CmdStr = "Delete from ProdDetail"
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            PB1.Value = PB1.Value + 1

            'Delete Production Master
            CmdStr = "Delete from ProdMast"
            OtherDBModule.ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            PB1.Value = PB1.Value + 1

            'Update Current Year Balance to New Year Opening Balance
            Dim RsAcMast As DataTable
            ' Only accounts whose group is listed for the Balance Sheet report are updated, so
            ' other accounts keep the opening balance copied from the current year.
            RsAcMast = HPLib.DBHandel.GridSet("Select * from AcClBalQuery where Ac_ID in (Select Ac_ID From AcMaster where Under In (Select GroupName from AcRptSetting where RptName='Balance Sheet')) Order By Ac_ID")
            Dim i As Integer
            Dim ClBal As Double
            Dim CRDR As String
            For i = 0 To RsAcMast.Rows.Count - 1
                ClBal = 0
                CRDR = ""
                ClBal = CDbl(RsAcMast.Rows(i)("Balance"))
                ' A negative balance is a credit: -1500.5 is stored as 1500.5 with CRDR 'CR', and
                ' zero is stored as 'DR'.
                If ClBal < 0 Then
                    CRDR = "CR"
                    ClBal = Math.Abs(ClBal)
                Else
                    CRDR = "DR"
                End If
                ' The invariant culture keeps a '.' decimal separator in the SQL text whatever the
                ' machine's locale.
                CmdStr = "Update AcMaster set Opening_Balance=" & ClBal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", CRDR='" & CRDR & "' where Ac_ID=" & RsAcMast.Rows(i)("Ac_ID") & ""
                ExecuteCMDfromOtherDB(CmdStr, NewCnStr)
            Next
            PB1.Value = PB1.Value + 1

            'Insert Opening Stock In New Year
            RsAcMast = HPLib.DBHandel.GridSet("Select * from ItemMast Order By Item_ID")
            Dim z, sr As Integer
            sr = 1
            ' ItemStock in the new file is empty after the earlier delete, and the command builder
            ' supplies the INSERT that Update uses.
            Dim adpt As New OleDbDataAdapter("Select * from ItemStock", NewCnStr)
            Dim bld As New OleDbCommandBuilder(adpt)
            Dim ds As New DataSet
            adpt.Fill(ds, "Tbl1")

            Dim rs1 As DataTable

            For i = 0 To RsAcMast.Rows.Count - 1

                rs1 = HPLib.DBHandel.GridSet("Select * from SysBatchWiseStock where Item_ID=" & RsAcMast.Rows(i)("Item_ID") & " Order By SysBatchNo")
                For z = 0 To rs1.Rows.Count - 1
                    Dim R1 As DataRow
                    R1 = ds.Tables("Tbl1").NewRow
                    ' sr runs across all items, starting at 1, so each opening row gets its own
                    ' SrNo and SubTrNo.
                    R1("SrNo") = sr
                    R1("Item_ID") = RsAcMast.Rows(i)("Item_ID")
                    ' Opening stock is dated 1 April of the new start year, for example 2024-04-01
                    ' for "2024-25".
                    R1("TDate") = New Date(intStartYear + 1, 4, 1)
                    R1("InWard") = rs1.Rows(z)("QTY")
                    R1("OutWard") = 0
                    R1("Rate") = rs1.Rows(z)("Rate")
                    R1("Narration") = "Opening Stock"
                    R1("Godown") = rs1.Rows(z)("Godown")
                    R1("Batch_No") = rs1.Rows(z)("Batch_No")
                    R1("ExpiryDate") = rs1.Rows(z)("ExpiryDate")
                    ' The item's own ID with type ITEM_MASTER links the row to the item rather
                    ' than to a transaction.
                    R1("TrEntryNo") = RsAcMast.Rows(i)("Item_ID")
                    R1("TrEntryType") = "ITEM_MASTER"
                    R1("SubTrNo") = sr
                    R1("SysBatchNo") = rs1.Rows(z)("SysBatchNo")
                    ds.Tables("Tbl1").Rows.Add(R1)
                    ' Updating inside the loop saves each row as it is added, because rows already
                    ' saved are no longer pending.
                    adpt.Update(ds, "Tbl1")
                    sr = sr + 1
                Next
            Next
            PB1.Value = PB1.Value + 1
            Catch
                ' An unfinished new-year file is removed so the process can be run again.
                OleDbConnection.ReleaseObjectPool()
                If File.Exists(NewDBPath) Then File.Delete(NewDBPath)
                ' Rethrowing skips the log entry and the success message.
                Throw
            End Try

            PB1.Visible = True
            PB1.Value = 0
            BtnYearEnd.Enabled = False

            ' The log records the year being closed, not the new one.
            UpdateLog("UPDATE", "Year End-" & CurrentYear, 0)

            MsgBox("Year end Process Sucessfully Completed!", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' When a child control has focus, this handler sees Escape only if the form's KeyPreview is
    ''' on.
    ''' </summary>
    Private Sub FrmYearEnd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmYearEnd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
