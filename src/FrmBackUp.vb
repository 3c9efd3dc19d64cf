''' <summary>
''' Copies the file at DatabasePath into a chosen folder as a backup, and copies a chosen backup
''' file back over it. The backup name holds the company and the year, separated by underscores.
''' Restore parses that name and asks before going on when either part differs from CmpName or
''' CurrentYear, or when the name cannot be parsed. Every prompt lets the user continue, so the
''' restore overwrites DatabasePath whenever the user answers Yes.
''' </summary>
Public Class FrmBackUp

    Private Sub LnkSelect_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkSelect.LinkClicked
        FolderBrowserDialog1.ShowDialog()
        TxtLocation.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub BtnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackup.Click
        If TxtLocation.Text = "" Then
            MsgBox("Select Location", MsgBoxStyle.Critical, Me.Text)
            LnkSelect.Focus()
            Exit Sub
        End If
        ' With company ABC and year Y1, the name is ABC_Y1_ followed by a minute-precision stamp
        ' and .accdb, and restore splits on the first two underscores to get ABC and Y1 back.
        Dim BackupFileName As String = CmpName & "_" & CurrentYear & "_" & Format(Now, "yyyyMMdd-HHmm") & ".accdb"
        ' Two backups made in the same minute share a name, so the older one is deleted first,
        ' because File.Copy without overwrite throws when the target exists.
        If IO.File.Exists(TxtLocation.Text & "\" & BackupFileName) Then
            IO.File.Delete(TxtLocation.Text & "\" & BackupFileName)
        End If
        IO.File.Copy(DatabasePath, TxtLocation.Text & "\" & BackupFileName)
        MsgBox("Backup Process Sucessfully Completed!", MsgBoxStyle.Information, Me.Text)
        TxtLocation.Text = ""
    End Sub

    Private Sub LnkFileSelect_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkFileSelect.LinkClicked
        OpenFileDialog1.ShowDialog()
        TxtBackupFile.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub BtnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRestore.Click
        If TxtBackupFile.Text = "" Then
            MsgBox("Select Backup File", MsgBoxStyle.Critical, Me.Text)
            LnkFileSelect.Focus()
            Exit Sub
        End If

        Try
            Dim FN, CName, YName As String
            Dim Bk, Ans1, Ans2 As Integer
            FN = IO.Path.GetFileName(TxtBackupFile.Text)
            ' For ABC_Y1_stamp.accdb the first underscore is at 4, giving CName ABC and leaving
            ' Y1_stamp.accdb, whose next underscore yields YName Y1.
            Bk = InStr(FN, "_")
            ' With no underscore Bk is zero and Mid throws; the Catch then asks before the copy
            ' below runs.
            CName = Mid(FN, 1, Bk - 1)
            FN = Mid(FN, Bk + 1)
            Bk = InStr(FN, "_")
            YName = Mid(FN, 1, Bk - 1)

            If CName <> CmpName Then
                Ans1 = MsgBox("Backup File Company Name and Login Company Is Missmatch! Do you want to continue?", MsgBoxStyle.YesNo, Me.Text)
                If Ans1 = vbNo Then Exit Sub
            End If

            If YName <> CurrentYear Then
                Ans2 = MsgBox("Backup File Year Name and Login Year Is Missmatch! Do you want to continue?", MsgBoxStyle.YesNo, Me.Text)
                If Ans2 = vbNo Then Exit Sub
            End If
        Catch ex As Exception
            ' Answering Yes falls through to the copy below even though the name was not parsed.
            If MsgBox("Backup File Name Is Not Valid! Do you want to continue?", MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
        End Try


        ' Overwrite is true, so the file at DatabasePath is replaced in place by the chosen
        ' backup.
        IO.File.Copy(TxtBackupFile.Text, DatabasePath, True)
        MsgBox("Restore Process Sucessfully Completed!", MsgBoxStyle.Information, Me.Text)
        TxtBackupFile.Text = ""
    End Sub

    Private Sub FrmBackUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmBackUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
