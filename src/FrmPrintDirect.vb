' Stores the print layout chosen for the current transaction type. The form is titled with
' GlobalData.TransactionType and uses it as the ObjName key into ReportPrintingSettingNew. On
' load, the saved flags select one of four radio buttons. Saving replaces that key's row with the
' current selection.
Imports HPLib.DBHandel

Public Class FrmPrintDirect
    ''' <summary>
    ''' Pressing Escape closes the form without saving.
    ''' </summary>
    Private Sub FrmPrintDirect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmPrintDirect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = GlobalData.TransactionType

            Dim rbtnFooter As Integer = 0
            Dim rbtnHeader As Integer = 0
            Dim rbtnRptHeader As Integer = 0
            Dim LogoReport As Integer = 0

            ' Apostrophes are doubled so that a transaction type such as Cash'Sale becomes
            ' 'Cash''Sale' and stays inside the SQL string literal.
            Dim SQL As String = "Select * from ReportPrintingSettingNew where ObjName = '" & Replace(GlobalData.TransactionType, "'", "''") & "'"
            Dim drPrint As DataRow = ViewRecord(SQL)

            ' When no row exists, the radio buttons keep their designer defaults.
            If IsNothing(drPrint) = False Then
                ' Each flag column checks its button only when it equals 1; any other value
                ' unchecks it.
                If drPrint("printA4") = 1 Then
                    rbtnA4Page.Checked = True
                Else
                    rbtnA4Page.Checked = False
                End If

                If drPrint("printA4Half") = 1 Then
                    rbtnHA4Page.Checked = True
                Else
                    rbtnHA4Page.Checked = False
                End If

                If drPrint("ReceiptSize") = 1 Then
                    rbtnRA4Page.Checked = True
                Else
                    rbtnRA4Page.Checked = False
                End If

                If drPrint("None") = 1 Then
                    rbtnNA4Page.Checked = True
                Else
                    rbtnNA4Page.Checked = False
                End If

            End If
        Catch ex As Exception
            ' Any load error, such as a failed query or missing column, is shown in a message and
            ' the form stays open.
            MsgBox(ex.Message, vbCritical + vbOKOnly, Me.Text)

        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Deleting and then inserting keeps at most one row per ObjName.
        Dim SQL As String = "delete from ReportPrintingSettingNew where ObjName = '" & Replace(GlobalData.TransactionType, "'", "''") & "'"
        ExecuteCmd(SQL)

        ' ObjType receives the same value as ObjName. Each button is written as 1 if checked and 0
        ' otherwise, so selecting half-A4 stores 0,1,0,0.
        SQL = "Insert into ReportPrintingSettingNew (ObjName,ObjType,PrintA4,PrintA4Half,ReceiptSize,None)  " & _
                        "VALUES('" & Replace(GlobalData.TransactionType, "'", "''") & "','" & Replace(GlobalData.TransactionType, "'", "''") & "'," & IIf(rbtnA4Page.Checked = True, 1, 0) & "," _
                                   & IIf(rbtnHA4Page.Checked = True, 1, 0) & "," & IIf(rbtnRA4Page.Checked = True, 1, 0) & "," _
                                   & IIf(rbtnNA4Page.Checked = True, 1, 0) & ")"

        ExecuteCmd(SQL)
        MsgBox("Record Sucessfully Updated!", vbInformation + vbOKOnly, Me.Text)
    End Sub

End Class
