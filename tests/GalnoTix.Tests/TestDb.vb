Imports System.IO
Imports System.Reflection
Imports System.Threading
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives each test a fresh copy of the databases the build made beside the program, and logs in to
''' DEMO the way FrmLogin and FrmMain's Load do.
''' </summary>
Public Module TestDb

    Public ReadOnly Property BuiltDatabase As String
        Get
            Dim Here As String = Path.GetDirectoryName(New Uri(GetType(TestDb).Assembly.CodeBase).LocalPath)
            Return Path.GetFullPath(Path.Combine(Here, "..", "..", "..", "..", "..", "src", "bin", "Debug", "net48", "Database"))
        End Get
    End Property

    ''' <summary>Copies the built Database folder to a temp folder, writes DBPath.ini for it and
    ''' returns the base folder.</summary>
    Public Function FreshCopy() As String
        Dim Base As String = Path.Combine(Path.GetTempPath(), "galnotix-" & Guid.NewGuid.ToString("N"))
        CopyDir(BuiltDatabase, Path.Combine(Base, "Database"))
        File.WriteAllText(Path.Combine(Application.StartupPath, "DBPath.ini"), Base)
        Return Base
    End Function

    Private Sub CopyDir(Src As String, Dst As String)
        Directory.CreateDirectory(Dst)
        For Each F In Directory.GetFiles(Src)
            File.Copy(F, Path.Combine(Dst, Path.GetFileName(F)))
        Next
        For Each D In Directory.GetDirectories(Src)
            CopyDir(D, Path.Combine(Dst, Path.GetFileName(D)))
        Next
    End Sub

    ''' <summary>A fresh copy, logged in to DEMO as admin for the current year, licence check passed
    ''' only where the test asks.</summary>
    Public Sub LogInDemo(Optional Licensed As Boolean = False)
        Dim Base As String = FreshCopy()
        Dim Year As String = Path.GetFileNameWithoutExtension(Directory.GetFiles(Path.Combine(Base, "Database", "DEMO"))(0))
        GalnoTix.GlobalData.DBFolderPath = Path.Combine(Base, "Database")
        GalnoTix.GlobalData.MainDBCnStr = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & Path.Combine(Base, "Database", "MainDB.accdb")
        GalnoTix.GlobalData.DatabasePath = Path.Combine(Base, "Database", "DEMO", Year & ".accdb")
        HPLib.DBHandel.Cnstr = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & GalnoTix.GlobalData.DatabasePath
        GalnoTix.GlobalData.CmpName = "DEMO"
        GalnoTix.GlobalData.CurrentYear = Year
        GalnoTix.GlobalData.LoginUser = "admin"
        GalnoTix.GlobalData.IsDemo = Not Licensed
        GalnoTix.GlobalData.ReturnValue = ""
        GalnoTix.GlobalData.GetSystemAc()
    End Sub

    ''' <summary>Runs Act while a timer answers every message box that it shows with the button
    ''' Answer (or closes it, when Answer is empty or absent) and saves through any file dialog;
    ''' returns the messages' texts.</summary>
    Public Function DismissingMessages(Act As Action, Optional Answer As String = "") As List(Of String)
        Dim Seen As New List(Of String)
        Dim T As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If F.GetType.Name = "DialogForm" Then Descendants(F).OfType(Of Button).First(Function(C) C.Text.Replace("&", "") = "Save").PerformClick()
                                   If F.GetType.Name.Contains("MessageBox") Then
                                       Seen.Add(F.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F).ToString)
                                       Dim B = F.Controls.OfType(Of Button).FirstOrDefault(Function(C) C.Text.Replace("&", "") = Answer)
                                       If B IsNot Nothing Then B.PerformClick() Else F.Close()
                                   End If
                               Next
                           End Sub
        T.Start()
        Try
            Act()
        Finally
            T.Stop()
        End Try
        Return Seen
    End Function

    Private Function Descendants(C As Control) As IEnumerable(Of Control)
        Return C.Controls.Cast(Of Control).SelectMany(Function(K) {K}.Concat(Descendants(K)))
    End Function

    ''' <summary>Calls a form's private handler or method by name, as its event would.</summary>
    Public Function CallPrivate(Target As Object, Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Target, Args)
    End Function
End Module
