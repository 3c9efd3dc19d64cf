' Lets the user view and reassign the thirteen system account slots in the SystemAc table, where
' slot SrNo n is shown in the boxes TxtAcn (the Ac_ID) and TxtAcNamen (its AcMaster name). Load
' reads every SystemAc row and fills the boxes by SrNo. Each numbered button opens FrmAcSearch
' modally, reads the pick back through the shared ReturnValue and then clears it. Save walks boxes
' 1 to 13 by name, writes each numeric Ac_ID back to the row with that SrNo, and then calls
' GetSystemAc.
Imports HPLib.DBHandel
Imports System.Data.SqlClient
''' <summary>
''' Load and Save find boxes by names built at run time, such as "TxtAc7", so renaming a box in the
''' designer breaks them at run time rather than at compile time.
''' </summary>
Public Class FrmSystemAc
    Private Sub FrmSystemAc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without saving, so edits made since the last Save are not
        ' written.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmSystemAc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ordering by SrNo only sets the fill order, because each row goes to its box by number
        ' rather than by position.
        Const Query = "SELECT SystemAc.SrNo, SystemAc.Account_For, SystemAc.Ac_ID, AcMaster.Account_Name FROM SystemAc LEFT JOIN AcMaster ON SystemAc.Ac_ID = AcMaster.Ac_ID Order By SrNo"
        Dim Dt As DataTable = GridSet(Query)
        ' Each row fills the box numbered by its SrNo, matching how saving writes box i to SrNo=i.
        ' The left join keeps a row whose Ac_ID has no AcMaster entry, with an empty name.
        For i As Integer = 0 To Dt.Rows.Count - 1
            ' With a SrNo above 13, Find returns an empty array for that box and indexing it
            ' throws.
            Controls.Find("TxtAc" & Dt.Rows(i).Item("SrNo").ToString, True)(0).Text = Dt.Rows(i).Item("Ac_ID").ToString
            Controls.Find("TxtAcName" & Dt.Rows(i).Item("SrNo").ToString, True)(0).Text = Dt.Rows(i).Item("Account_Name").ToString
        Next
    End Sub

    ''' <summary>
    ''' This is the picker for slot 1, and the handlers for Btn2 to Btn13 repeat it, each writing
    ''' only its own numbered pair of boxes. ShowDialog blocks until the search form closes, so
    ''' ReturnValue is read only after the user has chosen or cancelled.
    ''' </summary>
    Private Sub Btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1.Click
        FrmAcSearch.ShowDialog()
        ' An empty or non-numeric ReturnValue leaves both boxes unchanged. For example, a pick of
        ' "12" puts 12 in TxtAc1 and looks up the name for Ac_ID 12.
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc1.Text = ReturnValue
            ' The name is re-read from AcMaster using the picked ID, so it matches what Load's
            ' join would show for the same Ac_ID.
            TxtAcName1.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            ' After a successful pick, focus moves on to the next control, as if the user had
            ' pressed Tab.
            SendKeys.Send("{tab}")
        End If
        ' ReturnValue is cleared whether or not the pick was used, so this selection is not
        ' carried into the next read of the shared value.
        ReturnValue = ""
    End Sub

    Private Sub Btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc2.Text = ReturnValue
            TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc3.Text = ReturnValue
            TxtAcName3.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc4.Text = ReturnValue
            TxtAcName4.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc5.Text = ReturnValue
            TxtAcName5.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn6.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc6.Text = ReturnValue
            TxtAcName6.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn7.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc7.Text = ReturnValue
            TxtAcName7.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn8.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc8.Text = ReturnValue
            TxtAcName8.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn9.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc9.Text = ReturnValue
            TxtAcName9.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn10.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc10.Text = ReturnValue
            TxtAcName10.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn11.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc11.Text = ReturnValue
            TxtAcName11.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub Btn12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn12.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc12.Text = ReturnValue
            TxtAcName12.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim C As Control
        ' The loop covers slots 1 to 13, the same boxes Load can fill, so a SystemAc row with a
        ' higher SrNo is never updated here.
        For i As Integer = 1 To 13
            C = Controls.Find("TxtAc" & i, True)(0)
            ' For box 3 holding "105", this builds "Update SystemAc set Ac_ID=105 where SrNo=3".
            ' The string is always built, but it is only run when the box is numeric.
            Dim S As String = "Update SystemAc set Ac_ID=" & C.Text & " where SrNo=" & i & ""
            ' A blank or non-numeric box is skipped, so clearing a box keeps the row's previous
            ' Ac_ID. Because this is an UPDATE, nothing is inserted when no row has that SrNo.
            If IsNumeric(C.Text) Then ExecuteCmd(S)
            C = Nothing
        Next
        ' This call runs only after every slot has been written.
        GetSystemAc()
        ' The success message appears whenever the loop finishes, even when every box was skipped.
        MsgBox("Record Sucessfully Updated!", vbInformation, Text)
    End Sub

    ''' <summary>
    ''' This is the picker for slot 13, the last slot that Save writes, and it follows the same
    ''' pattern as Btn1.
    ''' </summary>
    Private Sub Btn13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn13.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" AndAlso IsNumeric(ReturnValue) Then
            TxtAc13.Text = ReturnValue
            TxtAcName13.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & ReturnValue)
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub


End Class
