Imports GalnoTix
Imports HPLib.DBHandel

''' <summary>The start: login, system accounts, rights, and the balance every voucher moves.</summary>
Public Class StartTests

    ''' <summary>
    ''' LogInDemo ends by calling GetSystemAc, which fills the GlobalData account roles from the
    ''' SystemAc rows of the year database. The first and thirteenth roles are checked against what
    ''' the query itself returns, so the test holds for whatever Ac_IDs the built database carries.
    ''' </summary>
    <Fact>
    Public Sub GetSystemAcLoadsTheThirteenRolesInSrNoOrder()
        LogInDemo()
        ' SystemAc row 5 is the cash account, Ac_ID 3, which FrmDayEnd names by number.
        Assert.Equal(3, GlobalData.CashAc)
        Assert.Equal(CInt(ViewSingleRecord("Select Ac_ID from SystemAc where SrNo=1")), GlobalData.PurcAc)
        Assert.Equal(CInt(ViewSingleRecord("Select Ac_ID from SystemAc where SrNo=13")), GlobalData.InterestAc)
    End Sub

    ''' <summary>
    ''' GetAcClBal starts from the opening balance and adds only rows marked IsClere 'YES' dated
    ''' before the given day. Opening 1000 DR plus the 500 receipt gives 1500 on the payment's own
    ''' day. A day later the 200 payment counts too, giving 1300. The uncleared 50 bank row is in
    ''' neither.
    ''' </summary>
    <Fact>
    Public Sub GetAcClBalCountsOnlyClearedRowsBeforeTheDate()
        LogInDemo()
        ExecuteCmd("Update AcMaster set Opening_Balance=1000, CRDR='DR' where Ac_ID=3")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,1,'RECEIPT',#01-May-2026#,1,3,500,0,'YES')")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(2,1,'PAYMENT',#10-May-2026#,2,3,0,200,'YES')")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(3,1,'BankEntry',#02-May-2026#,3,3,0,50,'NO')")
        ' A row on the date itself is not yet in the balance; the next day it is.
        Assert.Equal(1500.0, FunModule.GetAcClBal(3, #5/10/2026#))
        Assert.Equal(1300.0, FunModule.GetAcClBal(3, #5/11/2026#))
    End Sub

    <Fact>
    Public Sub LoginListsDemoAndAcceptsOnlyTheRightPassword()
        ' CmpName is emptied so that an unchanged value after the wrong password shows that the
        ' login was refused.
        FreshCopy()
        GlobalData.CmpName = ""
        Dim F As New FrmLogin
        F.Show()
        Assert.Equal("DEMO", F.CmbCompany.Text)
        Assert.Matches("^\d{4}-\d{2}$", F.CmbYear.Text)
        F.TxtPwd.Text = "wrong"
        Dim Shown = DismissingMessages(Sub() F.BtnLogin.PerformClick())
        Assert.Single(Shown)
        Assert.Equal("", GlobalData.CmpName)
        F.TxtPwd.Text = "admin"
        ' This click is not wrapped in DismissingMessages, so nothing would answer a message box
        ' here; the right password has to log in without showing one.
        F.BtnLogin.PerformClick()
        Assert.Equal("DEMO", GlobalData.CmpName)
        Assert.Equal("admin", GlobalData.LoginUser)
        Assert.Equal(F.CmbYear.Text, GlobalData.CurrentYear)
    End Sub

    <Fact>
    Public Sub GetRightsEnablesExactlyTheUsersItems()
        LogInDemo()
        OtherDBModule.ExecuteCMDfromOtherDB("Insert into UserRights(ShortName,Rights,CmpCode) values('clerk','MnuItemMaster','DEMO')", GlobalData.MainDBCnStr)
        OtherDBModule.ExecuteCMDfromOtherDB("Insert into UserRights(ShortName,Rights,CmpCode) values('clerk','MnuRptLedger','DEMO')", GlobalData.MainDBCnStr)
        GlobalData.LoginUser = "clerk"
        Dim F As New FrmMain
        ' Only items that are disabled before GetRights runs are kept, so items the form enables
        ' by itself do not count.
        Dim Before = AllItems(F.MenuStrip1.Items).Where(Function(M) Not M.Enabled).ToList
        CallPrivate(F, "GetRights")
        Dim Enabled = Before.Where(Function(M) M.Enabled).Select(Function(M) M.Name).OrderBy(Function(N) N)
        Assert.Equal({"MnuItemMaster", "MnuRptLedger"}, Enabled)
    End Sub

    ''' <summary>
    ''' Yields the menu items at this level first, then each one's drop-down items in turn.
    ''' Separators and other non-menu items are skipped, along with anything under them.
    ''' </summary>
    Private Function AllItems(Items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        Dim Menus = Items.OfType(Of ToolStripMenuItem)()
        Return Menus.Concat(Menus.SelectMany(Function(M) AllItems(M.DropDownItems)))
    End Function
End Class
