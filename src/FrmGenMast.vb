' Maintains a small lookup table chosen by the shared GenMaster caption, letting the user add,
' rename and delete its values through one text box and a grid. Load maps the caption to a table
' and key column via GetTableName, then fills the grid. F2 on a grid row copies its first cell
' into TxtSearch and TxtFieldValue and sets UPD, so the next Save becomes an update keyed on the
' old value kept in TxtSearch. Item Type alone also shows GST rate and HSN code boxes, whose
' values go into its insert and update. After each save or delete the form resets UPD and reloads
' the grid sorted by the key column.
Imports HPLib.DBHandel

Public Class FrmGenMast
    ''' <summary>
    ''' True only between an F2 pick and the next successful save or delete; BtnSave_Click reads it
    ''' to choose an update over an insert.
    ''' </summary>
    Dim UPD As Boolean = False
    ''' <summary>
    ''' Table and key column resolved from GenMaster. Every query here is built from these two, so
    ''' they must be set before any grid load or save.
    ''' </summary>
    Dim TblName As String
    Dim FieldName As String

    ''' <summary>
    ''' Maps each known GenMaster caption to a table and key column, and an unknown caption leaves
    ''' both unset. The rate and HSN controls are hidden and Save is moved up first, so only Item
    ''' Type ends with them shown and the button placed below them.
    ''' </summary>
    Private Sub GetTableName()


        Me.Lbl2.Visible = False
        Me.Lbl3.Visible = False
        Me.Lbl4.Visible = False
        Me.Lbl5.Visible = False
        Me.TxtCGST.Visible = False
        Me.TxtSGST.Visible = False
        Me.TxtIGST.Visible = False
        Me.TxtHSNCODE.Visible = False
        Me.BtnSave.Location = New Point(140, 92)
        If GenMaster = "Area" Then
            TblName = "AreaMast"
            FieldName = "Area"
        End If
        If GenMaster = "Brand Name" Then
            TblName = "BrandMast"
            FieldName = "BrandName"
        End If
        If GenMaster = "Company Name" Then
            TblName = "CompanyNameMast"
            FieldName = "CompanyName"
        End If
        If GenMaster = "Godown" Then
            TblName = "GodownMast"
            FieldName = "Godown"
        End If
        If GenMaster = "Item Type" Then
            TblName = "ItemTypeMast"
            FieldName = "ItemType"
            Me.Lbl2.Visible = True
            Me.Lbl3.Visible = True
            Me.Lbl4.Visible = True
            Me.Lbl5.Visible = True
            Me.TxtCGST.Visible = True
            Me.TxtSGST.Visible = True
            Me.TxtIGST.Visible = True
            Me.TxtHSNCODE.Visible = True
            Me.BtnSave.Location = New Point(140, 199)
        End If
        If GenMaster = "Unit" Then
            TblName = "UnitMast"
            FieldName = "Unit"
        End If

        If GenMaster = "Asset Type" Then
            TblName = "AssetTypeMast"
            FieldName = "AssetType"
        End If

        ' Here the table and its column share one name.
        If GenMaster = "CustomerType" Then
            TblName = "CustomerType"
            FieldName = "CustomerType"
        End If

    End Sub

   
    Private Sub FrmGenMast_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TxtFieldValue.Focus()
    End Sub

    Private Sub FrmGenMast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        

    End Sub

    Private Sub FrmGenMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearForm(Me)
      
        Me.LblTransactionType.Text = GenMaster
        Me.Text = "Add/Update/Delete " & GenMaster
        GetTableName()
        ' An unmatched caption leaves these blank, and the form is asked to close.
        If TblName = "" Then
            Me.Close()
        End If
        If FieldName = "" Then
            Me.Close()
        End If
        ' Both names are placed straight into the query text, so they must be real table and
        ' column names, as GetTableName supplies.
        DGV1.DataSource = GridSet("Select * from " & TblName & " Order By " & FieldName & "")
        TxtFieldValue.Font = SysFnt
        Lbl1.Font = SysFnt
        UPD = False
        TxtFieldValue.Text = ""
        Me.TxtSearch.Text = ""
        TxtFieldValue.Focus()

        If GenMaster = "Item Type" Then
            ' The key filter is attached only for Item Type, the one case where the three rate
            ' boxes are visible.
            AddHandler Me.TxtCGST.KeyPress, AddressOf OnlyNumeric
            AddHandler Me.TxtIGST.KeyPress, AddressOf OnlyNumeric
            AddHandler Me.TxtSGST.KeyPress, AddressOf OnlyNumeric
        End If

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim Sql As String
        ' Blank or whitespace-only entries are refused before any query runs.
        If Trim(TxtFieldValue.Text) = "" Then
            MsgBox("Enter Value", MsgBoxStyle.Critical, Me.Text)
            TxtFieldValue.Focus()
            Exit Sub
        End If

        If UPD = False Then
            ' Single quotes are doubled so a value such as Men's stays one SQL literal. A True
            ' from RowStatus is taken to mean the value already exists.
            Sql = "Select * from " & TblName & " where " & FieldName & "='" & TxtFieldValue.Text.Replace("'", "''") & "'"
            If RowStatus(Sql) = True Then
                MsgBox("This Value is alredy Exists!", MsgBoxStyle.Critical, Me.Text)
                TxtFieldValue.Focus()
                Exit Sub
            End If
        Else

            ' An item type kept under its own name skips the duplicate check so its rates can be
            ' changed, as that name would otherwise match its own row.
            If GenMaster = "Item Type" And UCase(TxtFieldValue.Text) = UCase(Me.TxtSearch.Text) Then
            Else
                ' Apart from the item type case above, a renamed value must not match any existing
                ' row, the edited row included.
                Sql = "Select * from " & TblName & " where " & FieldName & "='" & TxtFieldValue.Text.Replace("'", "''") & "'"
                If RowStatus(Sql) = True Then
                    MsgBox("This Value is alredy Exists!", MsgBoxStyle.Critical, Me.Text)
                    TxtFieldValue.Focus()
                    Exit Sub
                End If
            End If
        End If


        If UPD = False Then
            If GenMaster = "Item Type" Then
                ' Val turns rate text into a number and gives 0 for blank or non-numeric text, so
                ' "18" gives 18 and "" gives 0. The HSN code is trimmed and quoted as text.
                Sql = "Insert into ItemTypeMast (ItemType,IGSTRate,SGSTRate,CGSTRate,HSNCode) " & _
                    " VALUES('" & Me.TxtFieldValue.Text.Replace("'", "''") & "'," & Val(TxtIGST.Text) & "," & Val(TxtSGST.Text) & "," & Val(TxtCGST.Text) & ",'" & Trim(Me.TxtHSNCODE.Text).Replace("'", "''") & "')"
            Else
                ' No column list is given, so the table must take exactly this one value per row.
                Sql = "Insert into " & TblName & " VALUES('" & Me.TxtFieldValue.Text.Replace("'", "''") & "')"
            End If
        Else

            If GenMaster = "Item Type" Then
                ' The WHERE clause uses TxtSearch, the value as it was when picked with F2, so the
                ' key itself can be changed.
                Sql = "Update " & TblName & " Set " & FieldName & "='" & TxtFieldValue.Text.Replace("'", "''") & "', IGSTRate = " & Val(TxtIGST.Text) & _
                ", SGSTRate = " & Val(TxtSGST.Text) & ", CGSTRate = " & Val(TxtCGST.Text) & ", HSNCode = '" & Trim(TxtHSNCODE.Text).Replace("'", "''") & _
                "' where " & FieldName & "='" & Me.TxtSearch.Text.Replace("'", "''") & "'"
            Else
                Sql = "Update " & TblName & " Set " & FieldName & "='" & TxtFieldValue.Text.Replace("'", "''") & "' where " & FieldName & "='" & Me.TxtSearch.Text.Replace("'", "''") & "'"
            End If
        End If
        ExecuteCmd(Sql)
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        ' Resetting UPD and both text boxes returns the form to add mode. Clearing TxtSearch
        ' matters because the Item Type check above compares against it.
        UPD = False
        TxtFieldValue.Text = ""
        Me.TxtSearch.Text = ""
        If GenMaster = "Item Type" Then
            Me.TxtIGST.Text = ""
            Me.TxtCGST.Text = ""
            Me.TxtSGST.Text = ""
            Me.TxtHSNCODE.Text = ""
        End If
        DGV1.DataSource = GridSet("Select * from " & TblName & " Order By " & FieldName & "")
        TxtFieldValue.Focus()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown

        ' Keys are ignored when the grid has no current row, for example when the table is empty.
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        If e.KeyCode = Keys.F2 Then
            ' Cell 0 must hold the key column. For Item Type, cells 1 to 4 are read as IGST, SGST,
            ' CGST and HSN code, the same order the insert uses.
            Me.TxtSearch.Text = DGV1.CurrentRow.Cells(0).Value.ToString
            TxtFieldValue.Text = DGV1.CurrentRow.Cells(0).Value.ToString
            UPD = True
            TxtFieldValue.Focus()
            If GenMaster = "Item Type" Then
                Me.TxtIGST.Text = DGV1.CurrentRow.Cells(1).Value.ToString
                Me.TxtSGST.Text = DGV1.CurrentRow.Cells(2).Value.ToString
                Me.TxtCGST.Text = DGV1.CurrentRow.Cells(3).Value.ToString
                Me.TxtHSNCODE.Text = DGV1.CurrentRow.Cells(4).Value.ToString

            End If
        End If

        If e.KeyCode = Keys.Delete Then

            Dim Ch As Integer = MsgBox("Are you sure to delete this Record?", MsgBoxStyle.YesNo, Me.Text)
            ' 6 is the Yes result of MsgBox.
            If Ch = 6 Then
                Dim Sql As String
                ' Deletes every row whose key equals the current row's first cell, regardless of
                ' any value being edited in the text boxes.
                Sql = "Delete from " & TblName & " where " & FieldName & "='" & DGV1.CurrentRow.Cells(0).Value.ToString.Replace("'", "''") & "'"
                ExecuteCmd(Sql)
                MsgBox("Record Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                UPD = False
                DGV1.DataSource = GridSet("Select * from " & TblName & " Order By " & FieldName & "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus on, to the rate boxes for Item Type and to Save otherwise. Any other key
    ''' is uppercased when it is the first character or follows a space, so typing "new area" yields
    ''' "New Area".
    ''' </summary>
    Private Sub SetCapsOn(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFieldValue.KeyPress
        Dim S As TextBox = CType(sender, TextBox)
        If e.KeyChar = ChrW(Keys.Enter) Then
            If GenMaster = "Item Type" Then
                TxtCGST.Focus()
            Else
                BtnSave.Focus()
            End If

        ElseIf Len(S.Text) < 1 Then
            e.KeyChar = UCase(e.KeyChar)
        Else
            Dim LastChr As Char = Mid(S.Text, Len(S.Text), 1)
            If LastChr = " " Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        End If
    End Sub

    Private Sub TxtFieldValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFieldValue.TextChanged

    End Sub

    ''' <summary>
    ''' Enter walks the Item Type boxes in the order CGST, SGST, IGST, HSN code, and then Save.
    ''' </summary>
    Private Sub TxtCGST_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCGST.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then

            TxtSGST.Focus()

        End If
    End Sub

    Private Sub TxtSGST_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSGST.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then

            TxtIGST.Focus()

        End If
    End Sub

    Private Sub TxtIGST_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtIGST.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then

            TxtHSNCODE.Focus()

        End If
    End Sub

    Private Sub TxtHSNCODE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtHSNCODE.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then

            BtnSave.Focus()

        End If
    End Sub
End Class
