' A lookup form for picking an account from AcMaster by name, area and group, which hands the
' chosen AC_ID back through ReturnValue. Load fills the area combo and the group lists, moves any
' groups preset in AcUnder into the chosen list, and then empties AcUnder, so a caller must fill
' it again before each opening. Editing the name, moving a group between lists or pressing the
' filter button all rerun ApplyFilter, which rebuilds the query and rebinds the grid. Enter on the
' grid stores the current row's first cell and closes the form, while Escape closes it without
' setting ReturnValue.
Imports HPLib
Public Class FrmAcSearch
    Private Sub FrmAcSearch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub FrmAcSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmAcSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only direct children of the form are visited, so controls inside panels or group boxes
        ' keep their own font and get no Enter handler. A label with a non-empty Tag keeps its
        ' designer font.
        For Each Ctrl As Control In Me.Controls
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Or TypeOf Ctrl Is MaskedTextBox Then
                AddHandler Ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Ctrl.Font = SysFnt
            End If
            If TypeOf Ctrl Is Label Then
                If Ctrl.Tag = "" Then Ctrl.Font = SysFnt
            End If
        Next

        TxtAcName.Text = ""
        LstUnder.Items.Clear()
        LstUnderMain.Items.Clear()
        AddCombo("Select Area from AreaMast order by Area", CmbArea, "-Select-")
        ' Whenever the combo text reads -Select-, ApplyFilter adds no area condition.
        If CmbArea.Items.Count > 0 Then CmbArea.SelectedIndex = 0
        Dim dt As DataTable = GridSet("Select Group_Name from AcGroupMaster order by Group_Name")
        For i = 0 To dt.Rows.Count - 1
            LstUnderMain.Items.Add(dt.Rows(i).Item(0).ToString)
        Next
        ' AcUnder is read from index 1 to its Count. Each preset group is removed from the
        ' available list so that it never appears in both lists. Clearing AcUnder afterwards
        ' limits the preset to this one load.
        For i = 1 To AcUnder.Count
            LstUnder.Items.Add(AcUnder(i).ToString)
            LstUnderMain.Items.Remove(AcUnder(i).ToString)
        Next
        AcUnder.Clear()
        ' The grid is filled before the group controls are shown or hidden, so results appear even
        ' when group selection is switched off.
        ApplyFilter()
        If AcGroupSelect = False Then
            Lbl2.Visible = False

            LstUnderMain.Visible = False
            LstUnder.Visible = False
            BtnUnderSelect.Visible = False
            BtnUnderUnLesect.Visible = False

            LnkAddNEw.Visible = False


        Else
            Lbl2.Visible = True
            LstUnderMain.Visible = True
            LstUnder.Visible = True
            BtnUnderSelect.Visible = True
            BtnUnderUnLesect.Visible = True
            LnkAddNEw.Visible = True


        End If
    End Sub

    Private Sub BtnUnderSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnderSelect.Click
        ' Empty Text means no group is selected, and returning here avoids adding a blank entry.
        If LstUnderMain.Text = "" Then Return
        LstUnder.Items.Add(LstUnderMain.Text)
        LstUnderMain.Items.Remove(LstUnderMain.Text)
        ApplyFilter()
    End Sub

    Private Sub BtnUnderUnLesect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnderUnLesect.Click
        If LstUnder.Text = "" Then Return
        LstUnderMain.Items.Add(LstUnder.Text)
        LstUnder.Items.Remove(LstUnder.Text)
        ApplyFilter()
    End Sub
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        ApplyFilter()
        DGV1.Focus()
    End Sub
    ''' <summary>
    ''' Every condition is appended after Ac_ID&gt;0 so that each one can begin with " and". Single
    ''' quotes in user text are doubled before they go into a literal.
    ''' </summary>
    Private Sub ApplyFilter()
        Dim qry As String
        Dim UnderStr As String

        qry = "Select AC_ID,Account_Name,Under,Area from AcMaster where Ac_ID>0"
        If Trim(TxtAcName.Text) <> "" Then
            qry = qry & " and Account_Name like '%" & Replace(TxtAcName.Text, "'", "''") & "%'"
        End If

        If CmbArea.Text <> "-Select-" Then
            qry = qry & " and Area='" & Replace(CmbArea.Text, "'", "''") & "'"
        End If


        UnderStr = ""
        ' For example, chosen groups A and B give 'A','B', and the trailing comma is then cut,
        ' giving Under IN ('A','B'). With no chosen groups UnderStr stays empty and no group
        ' condition is added.
        For k = 0 To LstUnder.Items.Count - 1
            UnderStr = UnderStr & "'" & Replace(LstUnder.Items(k).ToString, "'", "''") & "',"
        Next
        If Len(UnderStr) > 1 Then
            UnderStr = Microsoft.VisualBasic.Left(UnderStr, Len(UnderStr) - 1)
            qry = qry & " and Under IN (" & UnderStr & ")"
        End If
        qry = qry & " Order By AC_ID"
        DGV1.DataSource = GridSet(qry)
    End Sub
    Private Sub TxtAcName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAcName.TextChanged
        ' The query runs again on every keystroke.
        ApplyFilter()

    End Sub
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Cells(0) is AC_ID because the query selects it first.
            If DGV1.RowCount < 1 Then Return
            ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
            ' Marking the key handled stops the grid from moving to the next row before the form
            ' closes.
            e.Handled = True
            Me.Close()
        End If
    End Sub
    Private Sub LnkAddNEw_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkAddNEw.LinkClicked
        ContextMenuStrip1.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    Private Sub GenralAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenralAccountToolStripMenuItem.Click
        ' AcMastType must be set before the modal dialog opens. Once the dialog returns,
        ' ApplyFilter requeries so that a newly added account shows in the grid.
        AcMastType = "GENRAL"
        FrmAcMaster.ShowDialog()
        ApplyFilter()
    End Sub

    Private Sub CustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerToolStripMenuItem.Click
        AcMastType = "Customer"
        FrmAcMaster.ShowDialog()
        ApplyFilter()
    End Sub

    Private Sub SupplierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierToolStripMenuItem.Click
        AcMastType = "Supplier"
        FrmAcMaster.ShowDialog()
        ApplyFilter()
    End Sub

    Private Sub ExpenseAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpenseAccountToolStripMenuItem.Click
        AcMastType = "Expense"
        FrmAcMaster.ShowDialog()
        ApplyFilter()
    End Sub

    Private Sub BankAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankAccountToolStripMenuItem.Click
        AcMastType = "Bank"
        FrmAcMaster.ShowDialog()
        ApplyFilter()
    End Sub

    Private Sub BankLoanAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankLoanAccountToolStripMenuItem.Click
        AcMastType = "Bank Loan"
        FrmAcMaster.ShowDialog()
        ApplyFilter()
    End Sub

    Private Sub UnsecuredLoanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnsecuredLoanToolStripMenuItem.Click
        AcMastType = "Unsecured Loan"
        FrmAcMaster.ShowDialog()
        ApplyFilter()
    End Sub

    Private Sub EmployeeAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeAccountToolStripMenuItem.Click
        ' This follows the same pattern as the other add-new items, and only the AcMastType value
        ' differs.
        AcMastType = "Employee"
        FrmAcMaster.ShowDialog()
        ApplyFilter()
    End Sub


End Class
