' Lets the user pick an asset from AssetMast rows shown in a grid, optionally narrowed by asset
' type. Load fills the type combo and lists every asset, picking a type reloads the grid, Enter
' stores the current row's code in ReturnValue and closes, and Escape closes without setting it.
Imports HPLib
Public Class FrmAssetSearch

    Private Sub FrmAssetSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmAssetSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DBHandel.AddCombo("Select AssetType from AssetTypeMast Order By AssetType", CmbAssetType, "")
        DGV1.DataSource = DBHandel.GridSet("Select AssetCode,AssetName, Description, AssetType, Qty, Valuation from AssetMast Order By AssetCode")
    End Sub

    Private Sub CmbAssetType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAssetType.SelectedIndexChanged
        If CmbAssetType.Text <> "" Then
            ' Quotes are doubled so that a type such as Men's Tools becomes Men''s Tools inside
            ' the SQL literal.
            DGV1.DataSource = DBHandel.GridSet("Select AssetCode,AssetName, Description, AssetType, Qty, Valuation from AssetMast where AssetType='" & Replace(CmbAssetType.Text, "'", "''") & "' Order By AssetCode")
        End If
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DGV1.RowCount < 1 Then
                Exit Sub
            End If
            ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
            ' Marking the key as handled keeps the grid from also acting on Enter.
            e.Handled = True
            Me.Close()
        End If
    End Sub
End Class
