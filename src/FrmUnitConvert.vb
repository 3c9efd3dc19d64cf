' Records a unit conversion in one godown: a quantity of a source item leaves stock and a quantity
' of a target item enters it. Pressing Enter in either item ID box opens FrmItemSearch, which
' hands back its pick through the shared ReturnValue. For the source item, a grid lists its batch
' stock in the chosen godown, and pressing Enter on a row fills rate, batch and expiry. BtnSave
' checks the inputs and then calls SaveRecord twice on ItemStock, with modes 1 and 2. SaveTable1
' fills the outward row for the source item, and SaveTable2 fills the inward row for the target
' item.
Imports HPLib.DBHandel

Public Class FrmUnitConvert

    Private Sub FrmUnitConvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DTPDate.Value = Now.Date

        SetFocusColor(Me)
        SetFocusColor(GBFrom)
        SetFocusColor(GBTo)

        ' Fills the godown list and preselects the first entry, so a godown is already chosen
        ' unless the table is empty.
        AddCombo("Select Godown from GodownMast Order By Godown", CmbGodown, "")
        If CmbGodown.Items.Count > 0 Then CmbGodown.SelectedIndex = 0

        ' The same loop runs for each of the two group boxes and for the form itself, because
        ' Controls only lists direct children. Every input gets the Enter-key handler and the
        ' system font. Labels get the font only when their Tag is empty, so labels with a Tag keep
        ' their own styling.
        For Each ctrl As Control In GBFrom.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Or TypeOf ctrl Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf ctrl Is Label Then
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next
        For Each ctrl As Control In GBTo.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Or TypeOf ctrl Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf ctrl Is Label Then
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next


        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Or TypeOf ctrl Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf ctrl Is Label Then
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next
    End Sub
    Private Sub TxtITemID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtITemID.KeyPress
        ' Only Enter triggers a search, and it needs a godown because the stock query filters on
        ' it.
        If e.KeyChar = Chr(13) Then
            If CmbGodown.Text = "" Then
                MsgBox("Select Godown!", MsgBoxStyle.Critical, Me.Text)
                CmbGodown.Focus()
                Exit Sub
            End If
            FrmItemSearch.ShowDialog()
            ' If the dialog is cancelled, ReturnValue stays empty, nothing changes and focus moves
            ' to Save.
            If ReturnValue <> "" Then
                Dim RW As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & Val(ReturnValue))

                If IsNothing(RW) = False Then
                    TxtITemID.Text = ReturnValue
                    TxtItemCode.Text = RW("Item_Code").ToString
                    TxtItemName.Text = RW("Item_Name").ToString
                    TxtItemDesc.Text = RW("Item_Description").ToString
                    TxtUnit.Text = RW("Unit").ToString
                End If
                RW = Nothing

                ' Val turns the returned ID into a number before it goes into the SQL. Single
                ' quotes in the godown name are doubled so the name stays a valid string literal.
                Dim SqlStr As String = "Select Transaction_Date,Qty,Rate,Narration,Batch_No,ExpiryDate,Godown,SysBatchNo from SysBatchWiseStock where Item_ID=" & Val(ReturnValue) & " and Godown='" & CmbGodown.Text.Replace("'", "''") & "' Order By SrNo"
                DGVStock.DataSource = GridSet(SqlStr)
                PanelStock.Visible = True

                ' Column indexes follow the SELECT list: 1 is Qty, 2 is Rate, 4 is Batch_No, 5 is
                ' ExpiryDate and 7 is SysBatchNo. The first row's SysBatchNo is taken as the
                ' default in case the user never picks a row.
                If DGVStock.RowCount > 0 Then
                    DGVStock.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    DGVStock.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    DGVStock.Columns(1).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    DGVStock.Columns(2).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    DGVStock.Columns(1).DefaultCellStyle.ForeColor = Color.Red
                    DGVStock.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
                    TxtSysBatchNo.Text = DGVStock.Rows(0).Cells(7).Value.ToString
                End If
                DGVStock.Focus()
            Else
                BtnSave.Focus()
            End If
            ' Clearing the shared ReturnValue keeps a later search from reusing this pick.
            ReturnValue = ""
        End If
    End Sub
    Private Sub DGVStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVStock.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DGVStock.RowCount < 1 Then Exit Sub
            ' Copies the chosen batch's rate, batch numbers and expiry into the source fields, and
            ' shows its quantity as current stock. Handled stops the grid from moving to the next
            ' row on Enter.
            TxtRate.Text = DGVStock.CurrentRow.Cells(2).Value.ToString
            TxtSysBatchNo.Text = DGVStock.CurrentRow.Cells(7).Value.ToString
            LblCrStock.Text = Val(DGVStock.CurrentRow.Cells(1).Value.ToString)
            TxtBatchNo.Text = DGVStock.CurrentRow.Cells(4).Value.ToString
            ' A blank expiry clears TxtExpDate.
            If DGVStock.CurrentRow.Cells(5).Value.ToString <> "" Then
                TxtExpDate.Text = DGVStock.CurrentRow.Cells(5).Value.ToString
            Else
                TxtExpDate.Text = ""
            End If
            TxtQty.Focus()
            e.Handled = True
            PanelStock.Visible = False
        End If
    End Sub
    Private Sub TxtItemIDTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtItemIDTo.KeyPress
        If e.KeyChar = Chr(13) Then
            If CmbGodown.Text = "" Then
                MsgBox("Select Godown!", MsgBoxStyle.Critical, Me.Text)
                CmbGodown.Focus()
                Exit Sub
            End If
            FrmItemSearch.ShowDialog()
            ' Unlike the source item, the target item gets no stock grid, because it receives a
            ' new batch on save.
            If ReturnValue <> "" Then
                Dim RW As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & Val(ReturnValue))

                If IsNothing(RW) = False Then
                    TxtItemIDTo.Text = ReturnValue
                    TxtItemCodeTo.Text = RW("Item_Code").ToString
                    TxtItemNameTo.Text = RW("Item_Name").ToString
                    TxtItemDescTo.Text = RW("Item_Description").ToString
                    TxtUnitTo.Text = RW("Unit").ToString
                End If
                RW = Nothing
                TxtQtyTo.Focus()
            Else
                BtnSave.Focus()
            End If
            ReturnValue = ""
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If CmbGodown.Text = "" Then
            MsgBox("Select Godown!", MsgBoxStyle.Critical, Me.Text)
            CmbGodown.Focus()
            Exit Sub
        ElseIf TxtITemID.Text = "" Then
            MsgBox("Select Item!", MsgBoxStyle.Critical, Me.Text)
            TxtITemID.Focus()
            Exit Sub
        ElseIf Val(TxtQty.Text) < 0.01 Then
            MsgBox("Enter Quantity!", MsgBoxStyle.Critical, Me.Text)
            TxtQty.Focus()
            Exit Sub
        ElseIf TxtItemIDTo.Text = "" Then
            MsgBox("Select Item!", MsgBoxStyle.Critical, Me.Text)
            TxtItemIDTo.Focus()
            Exit Sub
        ElseIf Val(TxtQtyTo.Text) < 0.01 Then
            MsgBox("Enter Quantity!", MsgBoxStyle.Critical, Me.Text)
            TxtQtyTo.Focus()
            Exit Sub
        End If
        ' Mode 1 writes the outward row and mode 2 writes the inward row, both into ItemStock.
        SaveRecord("Select * from ItemStock", False, 1, Me)
        SaveRecord("Select * from ItemStock", False, 2, Me)

        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
        ' Resets the form and both group boxes, then reselects the first godown for the next
        ' entry.
        ClearForm(Me)
        ClearForm(GBFrom)
        ClearForm(GBTo)
        If CmbGodown.Items.Count > 0 Then CmbGodown.SelectedIndex = 0
        DTPDate.Focus()
    End Sub
    ''' <summary>
    ''' Fills the outward half of the conversion. The source item's quantity leaves stock at its
    ''' batch rate under the selected SysBatchNo, and SubTrNo 1 marks it as the first leg.
    ''' </summary>
    Public Sub SaveTable1(ByVal RW As DataRow)
        ' One number from NextNo serves as both SrNo and TrEntryNo.
        Dim Pk As Integer = NextNo("Select Max(SrNo) from ItemStock")
        RW("SrNo") = Pk
        RW("TrEntryNo") = Pk
        RW("TrEntryType") = "Unit Convert"
        RW("SubTrNo") = 1
        RW("SysBatchNo") = TxtSysBatchNo.Text
        RW("InWard") = 0
        RW("OutWard") = Val(TxtQty.Text)
        RW("ITEM_ID") = TxtITemID.Text
        RW("TDate") = DTPDate.Value
        RW("Rate") = Val(TxtRate.Text)
        RW("Narration") = "Unit Convertion"
        RW("Godown") = CmbGodown.Text
        RW("Batch_No") = TxtBatchNo.Text
        If TxtExpDate.Text <> "" Then
            Dim MM As Integer
            Dim DD As Integer
            ' The first two characters become MM, characters four and five become DD and the last
            ' four become YY. For "12/05/2025" that gives MM 12, DD 5 and YY 2025, which is passed
            ' as New Date(2025, 5, 12). If the values form no valid date, the exception is
            ' swallowed and ExpiryDate is left unset.
            Dim D1 As String = Strings.Left(TxtExpDate.Text, 5)
            MM = Val(Strings.Left(D1, 2))
            DD = Val(Strings.Right(D1, 2))
            Dim YY As Integer = Val(Strings.Right(TxtExpDate.Text, 4))
            Try
                Dim D9 As New Date(YY, DD, MM)
                RW("ExpiryDate") = D9.Date
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills the inward half for the target item under SubTrNo 2. It draws a fresh SysBatchNo from
    ''' the series and stores the advanced series value before using it. It reuses the source batch
    ''' number and expiry.
    ''' </summary>
    Public Sub SaveTable2(ByVal RW As DataRow)
        Dim Pk As Integer = NextNo("Select Max(SrNo) from ItemStock")
        RW("SrNo") = Pk
        RW("TrEntryNo") = Pk
        RW("TrEntryType") = "Unit Convert"
        RW("SubTrNo") = 2
        Dim No As Integer = GetNextSeriesNo("SysBatchNo")
        UpdateSeriesNo("SysBatchNo", No)
        RW("SysBatchNo") = No
        RW("InWard") = Val(TxtQtyTo.Text)
        RW("OutWard") = 0
        RW("ITEM_ID") = TxtItemIDTo.Text
        RW("TDate") = DTPDate.Value
        ' Spreads the source value over the new quantity so the total value is kept. A rate of 50
        ' on 2 units is worth 100, so 10 target units get a rate of 10.
        RW("Rate") = Val(TxtRate.Text) * Val(TxtQty.Text) / Val(TxtQtyTo.Text)
        RW("Narration") = "Unit Convertion"
        RW("Godown") = CmbGodown.Text
        RW("Batch_No") = TxtBatchNo.Text
        ' Parses the expiry the same way as SaveTable1, so both rows get the same date or both
        ' leave it unset.
        If TxtExpDate.Text <> "" Then
            Dim MM As Integer
            Dim DD As Integer
            Dim D1 As String = Strings.Left(TxtExpDate.Text, 5)
            MM = Val(Strings.Left(D1, 2))
            DD = Val(Strings.Right(D1, 2))
            Dim YY As Integer = Val(Strings.Right(TxtExpDate.Text, 4))
            Try
                Dim D9 As New Date(YY, DD, MM)
                RW("ExpiryDate") = D9.Date
            Catch ex As Exception
            End Try
        End If
    End Sub


    Private Sub TxtITemID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtITemID.TextChanged

    End Sub
End Class
