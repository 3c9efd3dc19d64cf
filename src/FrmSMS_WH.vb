Imports HPLib

Public Class FrmSMS_WH

    Private Sub FrmTermsMast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmTermsMast_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFocusColor(Me)


        ' Only top-level controls get SysFnt; labels with a non-empty Tag keep their designer
        ' font.
        For Each c As Control In Me.Controls
            With c
                If TypeOf c Is TextBox Or TypeOf c Is ComboBox Or TypeOf c Is MaskedTextBox Then
                    .Font = SysFnt
                End If
                If TypeOf c Is Label Then
                    If .Tag = "" Then .Font = SysFnt
                End If
            End With
        Next

        Dim RW As DataRow = DBHandel.ViewRecord("Select * from GenralSetting")

        If Not IsNothing(RW) Then
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Saves against the single GenralSetting row with ID 1.
        Call DBHandel.SaveRecord("Select * from GenralSetting where ID=1", True, 1, Me)

        Call UpdateLog("UPDATE", "Terms and Condition", 0)

        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
    End Sub
    Sub SaveTable1(ByVal RW As DataRow)

    End Sub

End Class
