''' <summary>
''' Works out the licence state when the form loads, then closes itself. It reads the company's
''' stored machine code, serial key and registration date, and builds five candidate keys from the
''' first 20 characters of the hyphen-stripped machine code. Each candidate uses a different lookup
''' string. Each candidate that equals the serial key sets IsDemo and UseBarcode and shows its own
''' FrmMain menus. More than one candidate can match, and later matches add menus without hiding
''' earlier ones.
''' </summary>
Public Class FrmSecurity
    Dim MC As String = ""
    Dim SK As String = ""
    Dim S1 As String = ""
    Dim S2 As String = ""
    Dim S3 As String = ""
    Dim S4 As String = ""
    Dim S5 As String = ""

    Private Sub FrmSecurity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Single quotes in CmpName are doubled so the value stays inside the SQL literal.
        Dim Str As String = "Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'"
        Dim DR As DataRow = ViewRecordFromOtherDB(Str, MainDBCnStr)
        Dim UpDt As Date
        If Not IsNothing(DR) Then
            TxtMachineCode.Text = DR!MachineCode.ToString
            TxtSerialKey.Text = DR!SerialKey.ToString
            ' If no row is found, UpDt keeps its default date, so a demo-key match falls past the
            ' 30-day window.
            UpDt = DR!RegDate
            CmpFullName = DR!CmpName.ToString
        End If
        DR = Nothing
        ' Hyphens are removed before indexing, and MC must then hold at least 20 characters or
        ' ElementAt throws.
        MC = TxtMachineCode.Text.ToString.Replace("-", "")
        SK = TxtSerialKey.Text.ToString.Replace("-", "")
        Dim STR1 As String = ""
        Dim M = MainString
        For i As Integer = 0 To 19
            ' Val turns each machine-code character into a digit, which picks that position in M.
            ' For example, a leading "3" takes M's fourth character.
            STR1 += M.ElementAt(Val(MC.ElementAt(i)))
        Next
        S1 = STR1
        STR1 = ""
        M = DemoString
        For i As Integer = 0 To 19
            STR1 += M.ElementAt(Val(MC.ElementAt(i)))
        Next
        S2 = STR1
        STR1 = ""
        M = BarcodeString
        For i As Integer = 0 To 19
            STR1 += M.ElementAt(Val(MC.ElementAt(i)))
        Next
        S3 = STR1
        STR1 = ""
        M = ProductionString
        For i As Integer = 0 To 19
            STR1 += M.ElementAt(Val(MC.ElementAt(i)))
        Next
        S4 = STR1
        STR1 = ""
        M = BarProdString
        For i As Integer = 0 To 19
            STR1 += M.ElementAt(Val(MC.ElementAt(i)))
        Next
        S5 = STR1

        ' All optional menus are hidden first, and each matching key below shows its own set.
        FrmMain.MnuRptBarcode.Visible = False
        FrmMain.MnuBOM.Visible = False
        FrmMain.MnuProduction.Visible = False
        FrmMain.MnuProductionRpt.Visible = False
        ' Calling Close inside Load does not end this method, so the checks after it still run.
        If S1 = SK Then
            IsDemo = False
            Me.Close()
        End If

        If S2 = SK Then
            ' For example, a registration 31 days ago gives 31 > 30, so the demo-key case turns
            ' demo mode on.
            If DateDiff(DateInterval.Day, UpDt, Now.Date) > 30 Then
                IsDemo = True
            Else
                IsDemo = False
            End If

        End If

        If S3 = SK Then
            IsDemo = False
            FrmMain.MnuRptBarcode.Visible = True
            UseBarcode = True
            Me.Close()
        End If

        If S4 = SK Then
            IsDemo = False
            FrmMain.MnuBOM.Visible = True
            FrmMain.MnuProduction.Visible = True
            FrmMain.MnuProductionRpt.Visible = True
            Me.Close()
        End If
        ' This key enables both the barcode menu and the production menus.
        If S5 = SK Then
            IsDemo = False
            UseBarcode = True
            FrmMain.MnuRptBarcode.Visible = True
            FrmMain.MnuBOM.Visible = True
            FrmMain.MnuProduction.Visible = True
            FrmMain.MnuProductionRpt.Visible = True
            Me.Close()
        End If
        ' If no candidate matched, IsDemo and UseBarcode keep whatever values they already had.
        Me.Close()
    End Sub

End Class
