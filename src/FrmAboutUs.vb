''' <summary>
''' About box: the program's name, version and copyright, read from the assembly.
''' </summary>
Public Class FrmAboutUs
    Private Sub FrmAboutUs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the box just as the OK button does.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmAboutUs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblName.Text = My.Application.Info.AssemblyName
        ' Version.ToString gives all four parts, major.minor.build.revision.
        LblVersion.Text = "Version " & My.Application.Info.Version.ToString
        LblCopyright.Text = My.Application.Info.Copyright
        ' The title bar repeats the assembly name already shown in LblName.
        Me.Text = "About " & My.Application.Info.AssemblyName
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
End Class
