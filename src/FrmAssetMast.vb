' Maintains the asset master table: a grid lists every asset, an entry panel edits one asset, and
' the type combo is filled from the asset type table. Pressing Enter on a grid row loads that
' asset into the panel and sets UPD, so the next save updates it. Without that, saving takes a
' fresh code and adds a record. Delete on a grid row removes the asset after a confirmation. After
' each save or delete, the code box gets the next number and the grid is reloaded, so both match
' the table.
Imports HPLib.DBHandel

Public Class FrmAssetMast
    ''' <summary>
    ''' True only while the panel holds an asset loaded from the grid; BtnSave_Click uses it to
    ''' choose update over insert, and it is reset after each save or delete.
    ''' </summary>
    Dim UPD As Boolean = False
    Private Sub FrmAssetMast_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        TxtAssetName.Focus()

    End Sub

    Private Sub FrmAssetMast_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmAssetMast_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmAssetMast_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        TxtAssetCode.Text = NextNo("Select MAx(AssetCode) from AssetMast")
        DGV1.DataSource = GridSet("Select AssetCode,AssetName, AssetType, Qty, Valuation from AssetMast Order By AssetCode")
        AddCombo("Select AssetType from AssetTypeMast Order By AssetType", CmbAssetType, "")

        '==========================================================================================

        SetFocusColor(Me)
        ' Me.Controls holds only the form's direct children, so boxes inside panels or group boxes
        ' get neither the Enter handler nor the font.
        For Each ctl As Control In Me.Controls
            If (TypeOf ctl Is TextBox) = True Or (TypeOf ctl Is ComboBox) = True Or (TypeOf ctl Is MaskedTextBox) = True Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If (TypeOf ctl Is Label) = True Then
                ' Labels given a Tag keep their designer font.
                If ctl.Tag = "" Then
                    ctl.Font = SysFnt
                End If
            End If
        Next
        '==========================================================================================
        AddHandler TxtQty.KeyPress, AddressOf OnlyNumeric
        AddHandler TxtValuation.KeyPress, AddressOf OnlyNumeric

    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        If CheckError(ErrorProvider1, Me) = True Then
            Exit Sub
        End If

        ' The code shown when the form opened may be out of date if records were added since, so
        ' it is read again just before a new record is saved.
        If UPD = False Then
            TxtAssetCode.Text = NextNo("Select Max(AssetCode) from AssetMast")
        End If

        SaveRecord("Select * from AssetMast where AssetCode=" & Val(TxtAssetCode.Text), UPD, 1, Me)
        UpdateLog("UPDATE", "Asset Master", CInt(TxtAssetCode.Text))
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        ClearForm(Me)
        UPD = False
        TxtAssetCode.Text = NextNo("Select MAx(AssetCode) from AssetMast")
        DGV1.DataSource = GridSet("Select AssetCode,AssetName, AssetType, Qty, Valuation from AssetMast Order By AssetCode")
        TxtAssetName.Focus()
    End Sub

    ''' <summary>
    ''' Copies the entry panel into a table row. Val turns non-numeric text into a number by reading
    ''' leading digits, so "12abc" becomes 12 and text with no leading digits becomes 0.
    ''' </summary>
    Public Sub SaveTable1(RW As DataRow)
        RW.Item("AssetCode") = TxtAssetCode.Text
        RW.Item("AssetName") = TxtAssetName.Text
        RW.Item("AssetType") = CmbAssetType.Text
        RW.Item("Description") = TxtDescription.Text
        RW.Item("Qty") = Val(TxtQty.Text)
        RW.Item("Valuation") = Val(TxtValuation.Text)

    End Sub


    Private Sub DGV1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Dim Dr As DataRow
        ' This local named Val hides the Val function inside this method, which is why the queries
        ' below call Conversion.Val instead.
        Dim Val As Integer
        Dim Qry As String
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 is AssetCode, following the column order of the grid query.
        Dim Msg As String = DGV1.CurrentRow.Cells(0).Value.ToString
        If e.KeyCode = Keys.Enter Then
            Dr = ViewRecord("Select * from AssetMast where AssetCode=" & Conversion.Val(Msg))
            ' If no row matches, the panel and UPD are left as they were.
            If Not IsNothing(Dr) Then
                UPD = True
                TxtAssetCode.Text = Dr.Item("AssetCode").ToString
                TxtAssetName.Text = Dr.Item("AssetName").ToString
                CmbAssetType.Text = Dr.Item("AssetType").ToString
                TxtDescription.Text = Dr.Item("Description").ToString
                TxtQty.Text = Dr.Item("Qty").ToString
                TxtValuation.Text = Dr.Item("Valuation").ToString
            End If
        End If

        If e.KeyCode = Keys.Delete Then
            Val = MsgBox("Are you sure to Delete this Record!", MsgBoxStyle.YesNo, Me.Text)
            If Val = vbYes Then
                Qry = "Delete from AssetMast where AssetCode=" & Conversion.Val(Msg)
                ExecuteCmd(Qry)
                UpdateLog("DELETE", "Asset Master", CInt(Msg))
                MsgBox("Asset Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                UPD = False
                TxtAssetCode.Text = NextNo("Select MAx(AssetCode) from AssetMast")
                DGV1.DataSource = GridSet("Select AssetCode,AssetName, AssetType, Qty, Valuation from AssetMast Order By AssetCode")
            End If
        End If
    End Sub

    Private Sub TxtAssetName_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAssetName.KeyPress
        ' Upper-cases a key typed into an empty box or right after a space, so typing "office
        ' desk" gives "Office Desk". The test looks at the last character of the whole text, not
        ' at the caret position.
        Dim tb = DirectCast(sender, TextBox)
        If Len(tb.Text) < 1 Then
            e.KeyChar = UCase(e.KeyChar)
        ElseIf Mid(tb.Text, Len(tb.Text), 1) = " " Then
            e.KeyChar = UCase(e.KeyChar)
        End If
    End Sub

    Private Sub TxtAssetName_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtAssetName.TextChanged

    End Sub
End Class
