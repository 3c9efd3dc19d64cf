' Records petty cash expenses: lines of particular and amount are collected in a grid, totalled,
' and saved to the PettyCash table and the Ledger table. On load the form starts a new entry or,
' when GlobalData.ReturnValue holds an entry number, reloads that entry for editing and sets UPD.
' Saving deletes any existing PettyCash and ledger rows for the entry number and rewrites them
' all, so an edit replaces the whole entry. SaveTable1 fills a row from the grid line at RWNo,
' which the save loop sets before each SaveRecord call made with this form.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports HPLib.DBHandel
Public Class FrmPettyCash
    ''' <summary>
    ''' True only while editing an entry loaded at startup; while false, Save takes a fresh entry
    ''' number.
    ''' </summary>
    Private UPD As Boolean = False
    ''' <summary>
    ''' Index of the grid line SaveTable1 copies; it must be set before each SaveRecord call.
    ''' </summary>
    Private RWNo As Integer = 0
    ''' <summary>
    ''' Clearing the columns also removes every line, so this resets the grid both on load and after
    ''' a save.
    ''' </summary>
    Private Sub AddCOlumnsInGrid()
        With DGV1
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("Particular", "Particular")
            .Columns.Add("Amount", "Amount")
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub
    Private Sub FrmPettyCash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmPettyCash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmPettyCash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim C As Control
        For Each C In Me.Controls
            ' Labels whose Tag is non-empty keep their designer font.
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Or TypeOf C Is MaskedTextBox Or TypeOf C Is DateTimePicker Then
                AddHandler C.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                C.Font = GlobalData.SysFnt
            End If
            If TypeOf C Is Label Then
                If C.Tag = "" Then
                    C.Font = GlobalData.SysFnt
                End If
            End If
        Next
        DTPDate.Value = Now.Date
        TxtEntryNo.Text = NextNo("Select MAX(EntryNo) from PettyCash")
        AddCombo("Select distinct Particular From PettyCash", CmbParticular, "")
        AddCOlumnsInGrid()
        ' A non-empty ReturnValue is taken as the entry to edit, and it is cleared so the next
        ' opening starts blank; Val turns non-numeric text into 0.
        If GlobalData.ReturnValue <> "" Then
            Dim Qry As String = "Select * from PettyCash where EntryNo=" & Val(GlobalData.ReturnValue)
            Dim Dt1 As DataTable = GridSet(Qry)
            GlobalData.ReturnValue = ""
            If Dt1.Rows.Count > 0 Then
                UPD = True
                TxtEntryNo.Text = Dt1.Rows(0)("EntryNo").ToString
                DTPDate.Value = CDate(Dt1.Rows(0)("EntryDate"))
                TxtTotal.Text = ""
                ' Each stored line for the entry becomes a grid line, and the total is rebuilt
                ' from them; amounts 50 and 25.5 give 75.5.
                For ix As Integer = 0 To Dt1.Rows.Count - 1
                    With DGV1
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = Dt1.Rows(ix)("Particular").ToString
                        .Rows(.Rows.Count - 1).Cells(1).Value = Dt1.Rows(ix)("Amount").ToString
                        TxtTotal.Text = Val(TxtTotal.Text) + Val(Dt1.Rows(ix)("Amount").ToString)
                    End With
                Next
            End If
        End If
    End Sub

    Private Sub BtnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd1.Click
        If Trim(CmbParticular.Text) = "" Then
            MsgBox("Enter Particukar", MsgBoxStyle.Critical, Me.Text)
            CmbParticular.Focus()
            Exit Sub
        End If
        ' Val rejects blank, zero, negative and fractional amounts below 1 such as 0.5, while
        ' "12abc" passes as 12.
        If Val(TxtAmount1.Text) < 1 Then
            MsgBox("Enter Amount", MsgBoxStyle.Critical, Me.Text)
            TxtAmount1.Focus()
            Exit Sub
        End If
        With DGV1
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(0).Value = CmbParticular.Text
            .Rows(.Rows.Count - 1).Cells(1).Value = Val(TxtAmount1.Text)
            TxtTotal.Text = ""
            ' The total is recomputed from every grid line, not incremented, so it always matches
            ' the grid; lines of 100 and 40 show 140.
            For I As Integer = 0 To .Rows.Count - 1
                TxtTotal.Text = Val(TxtTotal.Text) + Val(.Rows(I).Cells(1).Value.ToString)
            Next

            CmbParticular.Text = ""
            TxtAmount1.Text = ""
            CmbParticular.Focus()
        End With
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If DGV1.Rows.Count < 1 Then
            MsgBox("Enter Particular and amount!", MsgBoxStyle.Critical, Me.Text)
            CmbParticular.Focus()
            Exit Sub
        End If
        ' A new entry takes its number again at save time rather than trusting the number shown at
        ' load.
        If UPD = False Then TxtEntryNo.Text = NextNo("Select MAX(EntryNo) from PettyCash")
        ' Deleting first lets the same entry number be saved repeatedly without duplicates; ledger
        ' rows are matched by RefNo and the PETTY CASH type.
        Dim Str As String = "Delete from PettyCash where EntryNo=" & Val(TxtEntryNo.Text) & ""
        ExecuteCmd(Str)
        Str = "Delete from Ledger where RefNo=" & Val(TxtEntryNo.Text) & " and EntryType='PETTY CASH'"
        ExecuteCmd(Str)
        Dim iX As Integer
        For iX = 0 To DGV1.Rows.Count - 1
            RWNo = iX
            SaveRecord("Select * from PettyCash", False, 1, Me)
        Next
        ' All ledger rows from one save share this ledger EntryNo; each grid line becomes a debit
        ' to GlobalData.MissExp with SrNo 1 to n.
        Dim LedgNo As Integer = NextNo("Select Max(EntryNo) from Ledger")
        Str = "Select * from Ledger"
        Dim DaLedger As OleDbDataAdapter = New OleDbDataAdapter(Str, HPLib.DBHandel.Cnstr)
        Dim LedgCmd As OleDbCommandBuilder = New OleDbCommandBuilder(DaLedger)
        Dim DsLedger As DataSet = New DataSet
        Dim Rw5 As DataRow
        ' The whole Ledger table is filled so the command builder can insert the new rows.
        DaLedger.Fill(DsLedger, "Tbl1")
        With DGV1
            For iX = 0 To .Rows.Count - 1
                Rw5 = DsLedger.Tables("Tbl1").NewRow
                Rw5("EntryNo") = LedgNo
                Rw5("ManualNo") = LedgNo
                Rw5("SrNo") = iX + 1
                Rw5("EntryType") = "PETTY CASH"
                Rw5("EntryDate") = DTPDate.Value
                Rw5("RefNo") = TxtEntryNo.Text
                Rw5("Ac_ID") = GlobalData.MissExp
                Rw5("DR") = Val(.Rows(iX).Cells(1).Value.ToString)
                Rw5("CR") = 0
                Rw5("Narration") = .Rows(iX).Cells(0).Value.ToString
                Rw5("IsClere") = "YES"
                DsLedger.Tables("Tbl1").Rows.Add(Rw5)
            Next
        End With
        ' After the loop iX equals the line count, so with three lines the debits get SrNo 1 to 3
        ' and this cash credit gets 4.
        Rw5 = DsLedger.Tables("Tbl1").NewRow
        Rw5("EntryNo") = LedgNo
        Rw5("SrNo") = iX + 1
        Rw5("ManualNo") = LedgNo
        Rw5("EntryType") = "PETTY CASH"
        Rw5("EntryDate") = DTPDate.Value
        Rw5("RefNo") = TxtEntryNo.Text
        Rw5("Ac_ID") = GlobalData.CashAc
        Rw5("DR") = 0
        ' The credit equals the grid total, so it balances the debits above.
        Rw5("CR") = Val(TxtTotal.Text)
        Rw5("Narration") = "Petty Cash Entry No:" & TxtEntryNo.Text
        Rw5("IsClere") = "YES"
        DsLedger.Tables("Tbl1").Rows.Add(Rw5)
        ' Only the rows added above are sent, as inserts.
        DaLedger.Update(DsLedger, "Tbl1")
        GlobalData.UpdateLog("UPDATE", "Petty Cash", TxtEntryNo.Text)

        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
        ClearForm(Me)
        AddCOlumnsInGrid()
        UPD = False
        TxtEntryNo.Text = NextNo("Select MAX(EntryNo) from PettyCash")
        AddCombo("Select distinct Particular From PettyCash", CmbParticular, "")
        DTPDate.Focus()
    End Sub
    ''' <summary>
    ''' Entry number and date come from the form, shared by all lines; particular and amount come
    ''' from grid line RWNo.
    ''' </summary>
    Public Sub SaveTable1(ByVal RW As DataRow)
        RW("EntryNo") = TxtEntryNo.Text
        RW("EntryDate") = DTPDate.Value
        RW("Particular") = DGV1.Rows(RWNo).Cells(0).Value.ToString
        RW("Amount") = Val(DGV1.Rows(RWNo).Cells(1).Value.ToString)
    End Sub

    Private Sub CmbParticular_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbParticular.Leave
        ' Leaving the particular box empty moves focus to Save, ending line entry.
        If Trim(CmbParticular.Text) = "" Then BtnSave.Focus()
    End Sub

    Private Sub CmbParticular_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbParticular.SelectedIndexChanged

    End Sub
End Class
