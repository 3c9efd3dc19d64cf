' Edits the terms text and profit-analysis switch kept in GenralSetting. Load restyles the form's
' controls and fills both fields from the returned settings row. Save hands the ID 1 query and
' this form to DBHandel.SaveRecord, then logs the update. SaveTable1 writes both values into a
' given row.
Imports HPLib

Public Class FrmTermsMast

    Private Sub FrmTermsMast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmTermsMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GlobalData.SetFocusColor(Me)

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or _
                TypeOf ctrl Is ComboBox Or _
                TypeOf ctrl Is MaskedTextBox _
                Then ctrl.Font = GlobalData.SysFnt

            If TypeOf ctrl Is Label Then
                ' Labels carrying any Tag keep their designer font.
                If ctrl.Tag = "" Then ctrl.Font = GlobalData.SysFnt
            End If
        Next

        Dim RW As DataRow = DBHandel.ViewRecord("Select * from GenralSetting")
        ' With no settings row the fields keep their designer defaults.
        If IsNothing(RW) = False Then
            TxtTerms.Text = RW("Terms").ToString
            ' Only the exact text YES ticks the box, so any other value unticks it.
            If RW("UseProfitAnalysis").ToString = "YES" Then
                ChkProfitAnalysis.Checked = True
            Else
                ChkProfitAnalysis.Checked = False
            End If
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        DBHandel.SaveRecord("Select * from GenralSetting where ID=" & 1, True, 1, Me)
        GlobalData.UpdateLog("UPDATE", "Terms and Condition", 0)
        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
    End Sub

    Public Sub SaveTable1(ByVal RW As DataRow)
        RW("Terms") = TxtTerms.Text
        If ChkProfitAnalysis.Checked Then
            RW("UseProfitAnalysis") = "YES"
            ' The global flag is set here as well, alongside the row value.
            GlobalData.ProfitAnalisysFromDB = True
        Else
            RW("UseProfitAnalysis") = "NO"
            GlobalData.ProfitAnalisysFromDB = False
        End If
    End Sub
End Class
