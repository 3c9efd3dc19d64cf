Imports System.IO
Imports System.Xml.Linq
Imports GalnoTix
Imports HPLib.DBHandel

''' <summary>Admin and utility jobs: a new company, user rights, year end, backup and restore, the Tally export, the licence key.</summary>
Public Class AdminTests

    ''' <summary>The project's default instance of a form, as its own code reaches it by the class name.</summary>
    Private Shared Function DefaultInstance(Name As String) As Form
        ' The flags take in public and non-public, shared and instance members, so both property
        ' lookups below succeed whatever access level the project gives them.
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
        ' Reads the project's Forms collection by reflection on the application's own assembly;
        ' GetValue(Nothing) passes no instance, so the property is read as a shared one.
        Dim Forms = GetType(FrmMain).Assembly.GetType("GalnoTix.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing)
        ' The property named after the form returns the instance that the program's code reaches
        ' when it writes the bare class name, so the test acts on that same object and not on a
        ' second copy.
        Return Forms.GetType.GetProperty(Name, Flags).GetValue(Forms)
    End Function

    <Fact>
    Public Sub ANewCompanyIsListedAtLoginAndItsAdminLogsInWithEveryMenu()
        FreshCopy()
        ' Clearing the company name first means the later check that it reads ACME can only pass
        ' if the login itself set it.
        GlobalData.CmpName = ""
        ' Taken as the default instance, so code that reaches FrmLogin by its class name works on
        ' the very form whose company and year lists are checked below.
        Dim Login As FrmLogin = DefaultInstance("FrmLogin")
        Login.Show()
        Dim R As New FrmRegistration
        R.Show()
        ' The machine code must be four groups of five digits joined by hyphens, for example
        ' 12345-67890-12345-67890.
        Assert.Matches("^\d{5}-\d{5}-\d{5}-\d{5}$", R.TxtMachineCode.Text)
        R.TxtCmpCode.Text = "ACME" : R.TxtCmpName.Text = "Acme Traders" : R.TxtShortName.Text = "boss"
        R.TxtPwd.Text = "pw" : R.TxtRePwd.Text = "pw"
        DismissingMessages(Sub() R.BtnSave.PerformClick())
        ' The company row sits in the main database, reached through its own connection string and
        ' not through the year database.
        Dim Cmp = OtherDBModule.ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='ACME'", GlobalData.MainDBCnStr)
        ' A new company is stamped with today's date and starts with no serial key stored.
        Assert.Equal(Now.Date, CDate(Cmp("RegDate")))
        Assert.Equal("", Cmp("SerialKey").ToString)
        Login.CmbCompany.Text = "ACME"
        ' A newly made company offers exactly one year at login.
        Assert.Equal(1, Login.CmbYear.Items.Count)
        Login.TxtUName.Text = "boss" : Login.TxtPwd.Text = "pw"
        Login.BtnLogin.PerformClick()
        Assert.Equal("ACME", GlobalData.CmpName)
        Dim M As New FrmMain
        ' GetRights is private, so it is called by reflection; it sets the menus' Enabled flags
        ' from the rights of the user in GlobalData.
        CallPrivate(M, "GetRights")
        Assert.True(M.MnuAdmin.Enabled And M.MnuCompanyInfo.Enabled And M.MnuBackup.Enabled)
        ' The same code again is refused.
        Dim R2 As New FrmRegistration
        R2.Show()
        ' The lower-case "acme" still matches the saved "ACME", so the duplicate check ignores
        ' case.
        R2.TxtCmpCode.Text = "acme" : R2.TxtCmpName.Text = "Other" : R2.TxtShortName.Text = "x" : R2.TxtPwd.Text = "x" : R2.TxtRePwd.Text = "x"
        ' The save raises exactly one message, answered with OK, and nothing else.
        Assert.Equal({"This Company Code is alredy exists!"}, DismissingMessages(Sub() R2.BtnSave.PerformClick(), "OK"))
        Login.Close() : R2.Close()
    End Sub

    <Fact>
    Public Sub AUsersRightsEnableOnlyTheTickedMenusAtTheirNextLogin()
        LogInDemo()
        Dim U As New FrmUserMaster
        U.Show()
        ' The new user is made with the plain USER role, so only the rights ticked below should
        ' enable menus.
        U.TxtShortName.Text = "clerk" : U.TxtFullName.Text = "Clerk" : U.TxtPwd.Text = "c1" : U.TxtRePwd.Text = "c1" : U.CmbUserRole.Text = "USER"
        DismissingMessages(Sub() U.BtnSave.PerformClick())
        Dim R As New FrmUserRights
        R.Show()
        R.CmbUser.Text = "clerk"
        ' Find with searchAllChildren set to True looks through the whole tree, and (0) takes the
        ' first node found, so each key must exist in the tree.
        For Each Key In {"MnuUtility", "MnuReminder", "MnuBackup"}
            R.TVRights.Nodes.Find(Key, True)(0).Checked = True
        Next
        DismissingMessages(Sub() R.BtnSave.PerformClick())
        ' Only the login user is switched; GetRights reads the rights of whoever
        ' GlobalData.LoginUser names, so a full login is not needed.
        GlobalData.LoginUser = "clerk"
        Dim M As New FrmMain
        CallPrivate(M, "GetRights")
        Assert.True(M.MnuReminder.Enabled And M.MnuBackup.Enabled)
        ' None of these menus was ticked, so each must stay disabled.
        Assert.False(M.MnuEWM.Enabled Or M.MnuAdmin.Enabled Or M.MnuMaster.Enabled)
        U.Close() : R.Close()
    End Sub

    <Fact>
    Public Sub YearEndMakesTheNextYearWithClosingBalancesAsOpeningAndTheStockCarried()
        LogInDemo()
        ReportTests.SeedEntries()
        Dim F As New FrmYearEnd
        F.Show()
        ' The year end asks for confirmation, and "Yes" lets it run.
        Dim Said = DismissingMessages(Sub() F.BtnYearEnd.PerformClick(), "Yes")
        Assert.Contains("Year end Process Sucessfully Completed!", String.Join("|", Said))
        ' The first four characters of the current year are its starting year; for "2024-25", St
        ' becomes 2025.
        Dim St As Integer = CInt(Left(GlobalData.CurrentYear, 4)) + 1
        ' Worked example: St 2025 gives "2025-26"; Mod 100 keeps two digits at a century turn, so
        ' St 2099 gives "2099-00".
        Dim NewYear As String = St & "-" & Format((St + 1) Mod 100, "00")
        ' Each year has its own database file in the company's folder, named after the year.
        Dim NewDb As String = Path.Combine(GlobalData.DBFolderPath, "DEMO", NewYear & ".accdb")
        Assert.True(File.Exists(NewDb))
        ' The new year's file is opened directly through the ACE OLEDB provider, not through the
        ' current login's connection.
        Dim Cn As String = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & NewDb
        ' Bal reads one account's opening balance and its side in the new year's file.
        Dim Bal = Function(Id As Integer) OtherDBModule.ViewRecordFromOtherDB("Select Opening_Balance, CRDR from AcMaster where Ac_ID=" & Id, Cn)
        ' Debtor 177 - 50 = 127 Dr; supplier 118 Cr; cash 50 - 20 = 30 Dr.
        Assert.Equal(127.0, CDbl(Bal(14)("Opening_Balance"))) : Assert.Equal("DR", Bal(14)("CRDR"))
        Assert.Equal(118.0, CDbl(Bal(15)("Opening_Balance"))) : Assert.Equal("CR", Bal(15)("CRDR"))
        ' The new year has no ledger rows; the old year's movements live on only as opening
        ' balances.
        Assert.Equal("0", OtherDBModule.ViewRecordFromOtherDB("Select Count(*) from Ledger", Cn)(0).ToString)
        ' Twelve of item 1 left, in two batches.
        Assert.Equal(12.0, CDbl(OtherDBModule.ViewRecordFromOtherDB("Select Sum(InWard) from ItemStock where ITEM_ID=1", Cn)(0)))
        ' Dated on the new year's first day, not on the day Year End ran.
        Assert.Equal(New Date(St, 4, 1), CDate(OtherDBModule.ViewRecordFromOtherDB("Select Max(TDate) from ItemStock", Cn)(0)))
        ' The login screen lists that year for DEMO.
        Dim L As New FrmLogin
        L.Show()
        L.CmbCompany.Text = "DEMO"
        ' The year items are cast to Object so that ToString works whatever type the combo box
        ' holds.
        Assert.Contains(NewYear, L.CmbYear.Items.Cast(Of Object).Select(Function(O) O.ToString))
        L.Dispose()
        ' A second run finds the year made and changes nothing.
        Dim G As New FrmYearEnd
        G.Show()
        ' Running the same year end again reports that it is done, and the year file made above is
        ' left as it is.
        Assert.Contains("Year End Process Is Alredy Completed!", String.Join("|", DismissingMessages(Sub() G.BtnYearEnd.PerformClick(), "Yes")))
        F.Close() : G.Close()
    End Sub

    <Fact>
    Public Sub BackupCopiesTheYearFileAndRestoreBringsItBack()
        LogInDemo()
        ' A folder with a fresh GUID in its name is empty, so the Single call below sees only this
        ' backup.
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "galnotix-bk-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Dir)
        ' A marker value is written before the backup and changed after it, so only a true restore
        ' can bring back "Before".
        ExecuteCmd("Update GenralSetting set Terms='Before' where ID=1")
        Dim F As New FrmBackUp
        F.Show()
        F.TxtLocation.Text = Dir
        DismissingMessages(Sub() F.BtnBackup.PerformClick())
        ' Single fails if the backup wrote no file or more than one.
        Dim Bk As String = Directory.GetFiles(Dir).Single
        ' The backup's name starts with the company code and the year, for example DEMO_2024-25_…;
        ' the restore reads its company from this prefix, as the next test shows.
        Assert.StartsWith("DEMO_" & GlobalData.CurrentYear & "_", Path.GetFileName(Bk))
        ExecuteCmd("Update GenralSetting set Terms='After' where ID=1")
        F.TxtBackupFile.Text = Bk
        ' The restore asks for confirmation and gets "Yes"; exactly one completion message must
        ' follow.
        Dim Said = DismissingMessages(Sub() F.BtnRestore.PerformClick(), "Yes")
        Assert.Equal({"Restore Process Sucessfully Completed!"}, Said)
        Assert.Equal("Before", ViewSingleRecord("Select Terms from GenralSetting where ID=1"))
        F.Close()
    End Sub

    <Fact>
    Public Sub RestoreOfAnotherCompanysFileAsksAndStopsOnNo()
        LogInDemo()
        ' The OTHER_ prefix names a different company than the logged-in DEMO, while the year part
        ' still matches.
        Dim Bk As String = Path.Combine(Path.GetTempPath(), "OTHER_" & GlobalData.CurrentYear & "_x.accdb")
        ' The file is a real copy of the live year database, so only its name makes it foreign.
        File.Copy(GlobalData.DatabasePath, Bk, True)
        ' The marker is set after the copy, so the live file holds "Kept" and the copy does not; a
        ' restore that went ahead would lose it.
        ExecuteCmd("Update GenralSetting set Terms='Kept' where ID=1")
        File.SetLastWriteTime(Bk, Now)
        Dim F As New FrmBackUp
        F.Show()
        F.TxtBackupFile.Text = Bk
        ' "No" answers the mismatch question, so the restore must stop.
        Dim Said = DismissingMessages(Sub() F.BtnRestore.PerformClick(), "No")
        Assert.Contains("Missmatch", String.Join("|", Said))
        Assert.Equal("Kept", ViewSingleRecord("Select Terms from GenralSetting where ID=1"))
        ' A file whose name the restore cannot read is asked about too.
        F.TxtBackupFile.Text = Path.Combine(Path.GetTempPath(), "Other.accdb")
        ' The name "Other.accdb" has no company_year_ parts for the restore to read.
        File.Copy(Bk, F.TxtBackupFile.Text, True)
        Assert.Contains("Not Valid", String.Join("|", DismissingMessages(Sub() F.BtnRestore.PerformClick(), "No")))
        ' After "No", the live database still holds the marker.
        Assert.Equal("Kept", ViewSingleRecord("Select Terms from GenralSetting where ID=1"))
        F.Close()
    End Sub

    <Fact>
    Public Sub TallyExportWritesVouchersFromTheLedger()
        LogInDemo()
        ReportTests.SeedEntries()
        Dim F As New FrmExportTally
        F.Show()
        Dim Xml As String = Path.Combine(Path.GetTempPath(), "tally-" & Guid.NewGuid.ToString("N") & ".xml")
        ' The export writes to the file name already set on its save dialog.
        F.SaveFileDialog1.FileName = Xml
        DismissingMessages(Sub() F.BtnTrExport.PerformClick(), "OK")
        Dim Doc = XDocument.Load(Xml)
        Dim V = Doc.Descendants("VOUCHER").ToList
        ' Three vouchers come from the seeded entries, in the order sale, purchase, receipt.
        Assert.Equal({"Sales", "Purchase", "Receipt"}, V.Select(Function(E) E.Attribute("VCHTYPE").Value).ToArray)
        Dim Sale = V(0)
        Assert.Equal("Ram Traders", Sale.Element("PARTYLEDGERNAME").Value)
        ' The party line of the sale is 150 plus 27 GST, which is 177, written as a negative
        ' amount.
        Assert.Equal("-177.00", Sale.Element("LEDGERENTRIES.LIST").Element("AMOUNT").Value)
        Assert.Equal("Soap", Sale.Element("ALLINVENTORYENTRIES.LIST").Element("STOCKITEMNAME").Value)
        Dim Rc = V(2)
        Assert.Equal("Ram Traders", Rc.Element("PARTYLEDGERNAME").Value)
        ' The receipt of 50 becomes two ledger entries that cancel out, +50 and -50.
        Assert.Equal({"50", "-50"}, Rc.Elements("ALLLEDGERENTRIES.LIST").Select(Function(E) E.Element("AMOUNT").Value).ToArray)
        F.Close()
    End Sub

    <Fact>
    Public Sub AnInvalidSerialKeyIsRefusedAndNotStored()
        LogInDemo()
        Dim F As New FrmSerialKey
        F.Show()
        ' The key has the four-by-five shape but is still refused, so the check goes beyond the
        ' format.
        F.TxtSerialKey.Text = "ABCDE-FGHIJ-KLMNO-PQRST"
        Assert.Equal({"Invalid Serial Key"}, DismissingMessages(Sub() F.BtnSave.PerformClick(), "OK"))
        ' After the refusal the stored key stays empty.
        Assert.Equal("", OtherDBModule.ViewRecordFromOtherDB("Select SerialKey from CompanyInfo where CmpCode='DEMO'", GlobalData.MainDBCnStr)(0).ToString)
        F.Close()
    End Sub

    <Fact>
    Public Sub ModuleSelectionSavesWhatIsRequired()
        LogInDemo()
        Dim F As New FrmModuleSelection
        F.Show()
        ' First finds the row by the module name in column 0 and fails if no row matches.
        Dim Row = F.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(R) R.Cells(0).Value = "Sale Order")
        Row.Cells(1).Value = "NO"
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        Assert.Equal("NO", ViewSingleRecord("Select IsRequired from ModuleSelection where ModuleName='Sale Order'"))
        ' A module that was not touched keeps "YES".
        Assert.Equal("YES", ViewSingleRecord("Select IsRequired from ModuleSelection where ModuleName='Sale Delivery Challan'"))
        F.Close()
    End Sub

    <Fact>
    Public Sub TheCreditSaleWhatsAppSettingIsWhatTheBillsSaveReads()
        LogInDemo()
        ' Field reads a private instance field of a transaction form by reflection.
        Dim Field = Function(Tr As FrmTransaction, N As String) GetType(FrmTransaction).GetField(N, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tr)
        Dim F As New FrmSMS_WH
        F.Show()
        F.CmbObjName.SelectedItem = "Credit Sale"
        ' The placeholders in square brackets are filled from the bill when the message text is
        ' built.
        F.TxtMessage.Text = "[customer]: bill [TB] of Rs [TM]"
        F.ChkIsReq.Checked = True
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        GlobalData.TransactionType = "Credit Sale"
        ' The default instance is used because the setting is read when the form loads; after
        ' Close, the next access makes a fresh form that reads it again.
        Dim T As FrmTransaction = GalnoTix.My.MyProject.Forms.FrmTransaction
        T.Show()
        T.TxtAccountName.Text = "Ravi" : T.TxtGrossAmount.Text = "100.00"
        Assert.Equal(1, Field(T, "WHReq"))
        ' Worked example: [customer] becomes "Ravi", [TB] becomes 1 for the first credit sale, and
        ' [TM] becomes the gross amount 100.00.
        Assert.Equal("Ravi: bill 1 of Rs 100.00", CallPrivate(T, "MessageText", Field(T, "WHMessage")))
        T.Close()
        ' Saved again with Send unticked, the same row says send nothing.
        F.ChkIsReq.Checked = False
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        T = GalnoTix.My.MyProject.Forms.FrmTransaction
        T.Show()
        ' The same setting row, saved with Send unticked, now gives 0.
        Assert.Equal(0, Field(T, "WHReq"))
        T.Close()
        ' A receipt screen opened on a saved voucher reads its own setting as well.
        F.CmbObjName.SelectedItem = "RECEIPT"
        F.TxtMessage.Text = "[customer]: Rs [amount]"
        F.ChkIsReq.Checked = True
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        ' The ledger type picks the receipt screen, and ReturnValue "1" makes it open voucher 1.
        GlobalData.LedgerType = "RECEIPT" : GlobalData.ReturnValue = "1"
        Dim V As New FrmLedgerEntry
        V.Show()
        Assert.Equal(1, GetType(FrmLedgerEntry).GetField("WHReq", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(V))
        V.Close() : F.Close()
    End Sub

    <Fact>
    Public Sub AChangedSystemAccountIsUsedAtOnce()
        LogInDemo()
        ' An account that is gone leaves its box empty, and the others stay in their own boxes.
        ExecuteCmd("Delete from AcMaster where Ac_ID=1")
        Dim F As New FrmSystemAc
        F.Show()
        ' Box 2 still shows account 4, so a missing account does not shift the others into the
        ' wrong boxes.
        Assert.Equal("4", F.TxtAc2.Text)
        F.TxtAc6.Text = "7"
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        ' Saving updates GlobalData.SaleAc at once, without a new login.
        Assert.Equal(7, GlobalData.SaleAc)
        F.Close()
    End Sub

    <Fact>
    Public Sub TallyReceiptAndPaymentLeaveOutOtherVouchersOfTheSameNumber()
        LogInDemo()
        ReportTests.SeedEntries()
        ' A bank entry numbered as receipt 3, and payment 5 with a debit note of number 5.
        Dim D As String = "#" & Format(Now.Date, "dd-MMM-yyyy") & "#"
        ' The bank entry has number 3, the same number as the seeded receipt.
        ReportTests.Ledger(3, "BankEntry", D, 0, {12, 1000, 0}, {3, 0, 1000})
        ReportTests.Ledger(5, "PAYMENT", D, 0, {15, 118, 0}, {3, 0, 118})
        ' The debit note has number 5, the same number as the payment.
        ReportTests.Ledger(5, "DebitNote", D, 0, {15, 40, 0}, {1, 0, 40})
        Dim F As New FrmExportTally
        F.Show()
        Dim Xml As String = Path.Combine(Path.GetTempPath(), "tally-" & Guid.NewGuid.ToString("N") & ".xml")
        F.SaveFileDialog1.FileName = Xml
        DismissingMessages(Sub() F.BtnTrExport.PerformClick(), "OK")
        Dim V = XDocument.Load(Xml).Descendants("VOUCHER").ToList
        ' Single fails if a voucher type appears twice, so the extra entries must not form a
        ' second receipt or payment.
        Dim Amounts = Function(Typ As String) V.Single(Function(E) E.Attribute("VCHTYPE").Value = Typ).Elements("ALLLEDGERENTRIES.LIST").Select(Function(E) E.Element("AMOUNT").Value).ToArray
        ' The receipt carries only its own 50, without the 1000 of the bank entry.
        Assert.Equal({"50", "-50"}, Amounts("Receipt"))
        ' The payment carries only its 118, without the 40 of the debit note.
        Assert.Equal({"-118", "118"}, Amounts("Payment"))
        F.Close()
    End Sub
End Class
