' Shows the current company's XML user log in a grid, exports it to Excel on Ctrl+X, deletes the
' log file from a link, and closes on Escape.
Imports HPLib

Public Class FrmUserLog

    Private Sub FrmUserLog_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmUserLog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim filename As String = GlobalData.DBFolderPath & "\" & GlobalData.CmpName & "_Log.xml"
        If IO.File.Exists(filename) Then
            Dim ds As New DataSet
            ds.ReadXml(filename)
            ' Only the first table read from the XML is bound; with no file, the grid stays empty.
            DGV1.DataSource = ds.Tables(0)
        End If
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.Control And e.KeyCode = Keys.X Then
            DBHandel.DGVToExcel(DGV1, "User Log", 1)
        End If
    End Sub

    Private Sub LnkClearLog_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkClearLog.LinkClicked
        Dim filename As String = GlobalData.DBFolderPath & "\" & GlobalData.CmpName & "_Log.xml"
        If IO.File.Exists(filename) Then
            ' Only the file is removed; the grid keeps showing the rows already loaded, and no
            ' message appears if no file existed.
            IO.File.Delete(filename)
            MsgBox("Log Sucessfully Cleared!", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub
End Class
