' Lets a user pick a transaction type, load the ordered list of accounts tied to it for tax, edit
' that list in a grid and save it back. Choosing a type in the combo box rebuilds the grid from
' AcForTaxQuery. Accounts are added through the search dialog and the Add button, and removed with
' the Delete key. Saving replaces every stored row for the type with the grid's rows, then clears
' the form.
Imports HPLib.DBHandel

Public Class FrmAcForTaxSetting

    ''' <summary>
    ''' Clears the rows before the columns, then re-adds both columns, so cell 0 holds the account
    ''' ID and cell 1 the name, as the load and save code expect.
    ''' </summary>
    Private Sub AddColumnsInGrid()
        With DGVTax
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("AcID", "Account ID")
            .Columns.Add("AcName", "Account Name")
        End With
    End Sub

    Private Sub FrmAcForTaxSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddColumnsInGrid()
    End Sub

    Private Sub CmbTaxesFor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTaxesFor.SelectedIndexChanged
        ' Save sets SelectedIndex to -1, which empties Text and raises this event; this check
        ' skips the reload in that case.
        If CmbTaxesFor.Text = "" Then
            Exit Sub
        End If

        AddColumnsInGrid()
        ' Doubling single quotes keeps a type name that contains an apostrophe valid inside the
        ' SQL literal.
        Dim sSql As String = "Select * from AcForTaxQuery where TrType='" & Replace(CmbTaxesFor.Text, "'", "''") & "' Order By SrNo"
        Dim dT As DataTable = GridSet(sSql)

        Dim i As Integer
        For i = 0 To dT.Rows.Count - 1
            With DGVTax
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = dT.Rows(i)("Ac_ID").ToString
                .Rows(.Rows.Count - 1).Cells(1).Value = dT.Rows(i)("Account_Name").ToString
            End With
        Next i

        dT = Nothing
    End Sub

    Private Sub BtnAcCode1_Click(sender As Object, e As EventArgs) Handles BtnAcCode1.Click
        FrmAcSearch.ShowDialog()

        ' ReturnValue is shared state filled by the search dialog; it is reset to empty afterwards
        ' so a later cancelled search is not taken as a selection.
        If Not ReturnValue = "" Then
            TxtAcCode1.Text = ReturnValue
            TxtAcName1.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode1.Text)
            SendKeys.Send("{tab}")
        Else
            BtnSave.Focus()
        End If

        ReturnValue = ""
    End Sub

    Private Sub BtnAdd1_Click(sender As Object, e As EventArgs) Handles BtnAdd1.Click
        If TxtAcCode1.Text = "" Then
            MsgBox("Select Account Code", MsgBoxStyle.Critical, Me.Text)
            BtnAcCode1.Focus()
        Else
            With DGVTax
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcCode1.Text
                .Rows(.Rows.Count - 1).Cells(1).Value = TxtAcName1.Text
            End With

            TxtAcCode1.Text = ""
            TxtAcName1.Text = ""
            BtnAcCode1.Focus()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If CmbTaxesFor.Text = "" Then
            MsgBox("Select 'Tax For'", MsgBoxStyle.Critical, Me.Text)
            CmbTaxesFor.Focus()
            Exit Sub
        End If

        ' Deleting every row for the type first makes the saved set and order match the grid
        ' exactly; SrNo is the grid position plus one, so three rows get 1, 2, 3.
        Dim q As String = "Delete from AcForTax where TrType='" & Replace(CmbTaxesFor.Text, "'", "''") & "'"
        ExecuteCmd(q)

        Dim i As Integer
        With DGVTax
            For i = 0 To .Rows.Count - 1
                q = "Insert into AcForTax(SrNo,Ac_ID,TrType)VALUES(" & i + 1 & "," & .Rows(i).Cells(0).Value.ToString & ",'" & Replace(CmbTaxesFor.Text, "'", "''") & "')"
                ExecuteCmd(q)
            Next i
        End With

        UpdateLog("UPDATE", "A/c For Tax Setting", 0)
        MsgBox("Record Sucessfullly Saved!", MsgBoxStyle.Information, Me.Text)
        AddColumnsInGrid()
        CmbTaxesFor.SelectedIndex = -1
    End Sub

    Private Sub DGVTax_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVTax.KeyDown
        If e.KeyCode = Keys.Delete Then
            If DGVTax.CurrentRow Is Nothing Then
                Exit Sub
            End If
            Dim i As Integer = MsgBox("Are you sure to Delete This Account", MsgBoxStyle.YesNo, Me.Text)
            If i = vbYes Then
                ' This changes only the grid; the table is updated when the user saves.
                DGVTax.Rows.RemoveAt(DGVTax.CurrentRow.Index)
            End If
        End If
    End Sub
End Class
