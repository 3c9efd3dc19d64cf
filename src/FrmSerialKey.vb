Imports System.Data.OleDb

Public Class FrmSerialKey
    ''' <summary>
    ''' MC holds the dash-free machine code set in Load and read by BtnSave_Click, so Load must run
    ''' before a save. SK1 to SK5 hold the five candidate keys derived from it on each save.
    ''' </summary>
    Dim MC As String = "", SK1 As String = "", SK2 As String = "", SK3 As String = "", SK4 As String = "", SK5 As String = ""
    Private Sub FrmSerialKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Sql As String, DR As DataRow, RegDate As DateTime
        ' Single quotes in CmpName are doubled so the literal stays well-formed. This is the same
        ' CompanyInfo row that BtnSave_Click later updates.
        Sql = "Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'"
        DR = ViewRecordFromOtherDB(Sql, MainDBCnStr)
        ' When no row is found, the text boxes keep their designer values and MC is built from
        ' whatever TxtMachineCode holds.
        If IsNothing(DR) = False Then
            TxtMachineCode.Text = DR("MachineCode").ToString
            TxtSerialKey.Text = DR("SerialKey").ToString
            RegDate = DR("RegDate")
        End If
        DR = Nothing
        ' Dashes are removed so the key loops can read MC characters by position 0 to 19. MC
        ' therefore needs at least 20 characters after the dashes are stripped.
        MC = TxtMachineCode.Text.ToString.Replace("-", "")
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim Da1 As OleDbDataAdapter, Da2 As OleDbCommandBuilder, Ds1 As DataSet, Dr1 As DataRow, Sql As String
        Dim SK1String As String, SK2String As String, SK3String As String, SK4String As String, SK5String As String
        Dim TmpMC As String
        If Trim(TxtSerialKey.Text) = "" Then
            MsgBox("Enter Serial Key", MsgBoxStyle.Critical, Text) : TxtSerialKey.Focus() : Exit Sub
        End If

        ' Each MC character goes through Val to become a number, which picks the character at that
        ' index in the table string. For example, MC character "7" gives index 7, which is the
        ' eighth character of MainString. A non-digit gives 0, so the tables need at least ten
        ' characters.
        TmpMC = "" : SK1String = MainString
        For J As Integer = 0 To 19
            TmpMC += SK1String.ElementAt(Val(MC.ElementAt(J)))
        Next
        SK1 = TmpMC

        ' The same digit-to-character mapping runs against each of the other table strings, giving
        ' one 20-character candidate per table.
        TmpMC = "" : SK2String = DemoString
        For J As Integer = 0 To 19
            TmpMC += SK2String.ElementAt(Val(MC.ElementAt(J)))
        Next
        SK2 = TmpMC

        TmpMC = "" : SK3String = BarcodeString
        For J As Integer = 0 To 19
            TmpMC += SK3String.ElementAt(Val(MC.ElementAt(J)))
        Next
        SK3 = TmpMC

        TmpMC = "" : SK4String = ProductionString
        For J As Integer = 0 To 19
            TmpMC += SK4String.ElementAt(Val(MC.ElementAt(J)))
        Next
        SK4 = TmpMC

        TmpMC = "" : SK5String = BarProdString
        For J As Integer = 0 To 19
            TmpMC += SK5String.ElementAt(Val(MC.ElementAt(J)))
        Next
        SK5 = TmpMC

        Dim SK1_1 As String = "", SK2_2 As String = "", SK3_3 As String = "", SK4_4 As String = "", SK5_5 As String = ""

        ' A dash follows every fifth character. For 20 characters that gives four groups of five
        ' plus a trailing dash, 24 characters in all.
        For I As Integer = 1 To 20
            SK1_1 += SK1.ElementAt(I - 1)
            If I Mod 5 = 0 Then SK1_1 += "-"
        Next
        For I As Integer = 1 To 20
            SK2_2 += SK2.ElementAt(I - 1)
            If I Mod 5 = 0 Then SK2_2 += "-"
        Next
        For I As Integer = 1 To 20
            SK3_3 += SK3.ElementAt(I - 1)
            If I Mod 5 = 0 Then SK3_3 += "-"
        Next
        For I As Integer = 1 To 20
            SK4_4 += SK4.ElementAt(I - 1)
            If I Mod 5 = 0 Then SK4_4 += "-"
        Next
        For I As Integer = 1 To 20
            SK5_5 += SK5.ElementAt(I - 1)
            If I Mod 5 = 0 Then SK5_5 += "-"
        Next

        ' Left(..., 23) drops that trailing dash, leaving the XXXXX-XXXXX-XXXXX-XXXXX form the
        ' user types.
        SK1_1 = Microsoft.VisualBasic.Left(SK1_1, 23) : SK2_2 = Microsoft.VisualBasic.Left(SK2_2, 23) : SK3_3 = Microsoft.VisualBasic.Left(SK3_3, 23) : SK4_4 = Microsoft.VisualBasic.Left(SK4_4, 23) : SK5_5 = Microsoft.VisualBasic.Left(SK5_5, 23)
        ' The key is accepted if it matches any of the five candidates. The entered text is
        ' compared exactly and untrimmed, so surrounding spaces cause a mismatch even though the
        ' empty check above trims.
        If TxtSerialKey.Text <> SK1_1 Then
            If TxtSerialKey.Text <> SK2_2 Then
                If TxtSerialKey.Text <> SK3_3 Then
                    If TxtSerialKey.Text <> SK4_4 Then
                        If TxtSerialKey.Text <> SK5_5 Then
                            MsgBox("Invalid Serial Key", MsgBoxStyle.Critical, Text) : Exit Sub
                        End If
                    End If
                End If
            End If
        End If

        ' The command builder derives the UPDATE from this SELECT. Rows(0) assumes the company row
        ' exists.
        Da1 = New OleDbDataAdapter("Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
        Da2 = New OleDbCommandBuilder(Da1)
        Ds1 = New DataSet()
        Da1.Fill(Ds1, "Tbl1")
        Dr1 = Ds1.Tables("Tbl1").Rows(0)
        Dr1("SerialKey") = TxtSerialKey.Text
        ' Only the SerialKey column changes, and it is written back through the builder-generated
        ' command.
        Da1.Update(Ds1, "Tbl1")
        MsgBox("Serial Key Sucessfully Updated! Please Restart Software.", MsgBoxStyle.Information, Text) : Me.Close()
    End Sub
End Class
