' Serves as the main MDI window and sets up the session when it loads. Loading runs the login
' dialog and stops the program if no company was chosen. It then builds the database connection
' string, works out the financial-year dates and runs the security dialog. Next it loads system
' accounts, SMS information and the profit-analysis flag, and enables the menu items the user has
' rights to. The menu handlers open child forms inside this window, and the account handlers first
' set the shared AcMastType value that picks the kind of account.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents SaleReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PettyCashToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OtherTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockTransferToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnitConversionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarcodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuMonthlySP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuStockReg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuBankRecoStatement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRptItemSale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuExpiryRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuContraEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerTypeMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebitNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesWholesaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemMasterForPestisizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemMasterSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalePestisizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemsSettingInSalePurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WholeSaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PesticideSaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WholesaleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PesticideSaleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedgerReportInterestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSWhatsAppSettingToolStripMenuItem As ToolStripMenuItem

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GlobalData.SysFnt = New Font("Microsoft Sans Serif", 9.75!)
        FrmLogin.ShowDialog()
        ' End stops the whole application at once, so an empty company name left by the login
        ' dialog means no session starts and nothing below runs.
        If GlobalData.CmpName = "" Then End
        ' GlobalData.DatabasePath must already be set when this runs, because the Access OLEDB
        ' string is built from it before any of the later setup steps.
        HPLib.DBHandel.Cnstr = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & GlobalData.DatabasePath & "; Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' The financial year runs from 1 April to 31 March, taken from CurrentYear. For example,
        ' "2023-24" gives a start of 1 April 2023 (its first four characters) and an end of 31
        ' March 2024 ("20" plus its last two characters). The string arguments are converted to
        ' integers implicitly.
        GlobalData.YrStDate = New Date(Strings.Left(GlobalData.CurrentYear, 4), 4, 1)
        GlobalData.YrEnDate = New Date("20" & Strings.Right(GlobalData.CurrentYear, 2), 3, 31)
        FrmSecurity.ShowDialog()
        GlobalData.GetSystemAc()
        FunModule.GetSMSInfo()
        ' The flag is True only when the stored setting is exactly "YES", with that case; any
        ' other value gives False.
        GlobalData.ProfitAnalisysFromDB = (ViewSingleRecord("Select UseProfitAnalysis from GenralSetting") = "YES")
        GetRights()
        StatusLblUser.Text = "User : " & GlobalData.LoginUser
        StatusLblDate.Text = "Date : " & Format(Today, "dd/MM/yyyy")
        StatusLblCmp.Text = GlobalData.CmpFullName & " (" & GlobalData.CurrentYear & ")"
    End Sub

    ''' <summary>
    ''' Enables each menu item named in the UserRights rows for the logged-in user and company. It
    ''' never disables anything, so items it does not name keep whatever state they had before.
    ''' </summary>
    Private Sub GetRights()
        Dim Sqlstr As String
        Dim Menus As String
        Dim I As Integer
        Dim Dtr As DataTable
        Dim MenuItem As ToolStripMenuItem
        ' Single quotes in the user and company names are doubled so they stay inside the SQL
        ' string literals.
        Sqlstr = "Select * from UserRights where ShortName='" & Replace(GlobalData.LoginUser, "'", "''") & "' and CmpCode='" & Replace(GlobalData.CmpName, "'", "''") & "'"
        ' The rights are read through GlobalData.MainDBCnStr, not the company connection string
        ' built during load.
        Dtr = OtherDBModule.ViewTableFromOtherDB(Sqlstr, GlobalData.MainDBCnStr)
        For I = 0 To Dtr.Rows.Count - 1
            ' Each Rights value is the name of a menu item field, matched without case at any depth
            ' (Mono's Items.Find does not search submenus).
            Menus = Dtr.Rows(I)("Rights").ToString
            ' If no menu item has that name, GetProperty returns Nothing and GetValue throws, so
            ' every Rights value must match an existing item.
            MenuItem = Me.GetType.GetProperty(Menus, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase).GetValue(Me, Nothing)
            MenuItem.Enabled = True
        Next
    End Sub


    Private Sub MnuItemMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItemMaster.Click
        ' Any open instance is closed first, so every click shows a newly created default instance
        ' inside this window.
        If FrmItemMast.IsMdiChild = True Then
            FrmItemMast.Close()
        End If
        FrmItemMast.MdiParent = Me
        FrmItemMast.Show()
    End Sub

    ''' <summary>
    ''' AcMastType is set after any open account master is closed and before Show, so the new
    ''' instance starts with the type for this menu item.
    ''' </summary>
    Private Sub GenralAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGenralAc.Click
        If FrmAcMaster.IsMdiChild = True Then FrmAcMaster.Close()
        AcMastType = "GENRAL"
        FrmAcMaster.MdiParent = Me
        FrmAcMaster.Show()
    End Sub
    ''' <summary>
    ''' Like the general-account handler, this one and the three below differ only in the AcMastType
    ''' string they set. The values' case differs ("GENRAL" against "Customer"), so any comparison
    ''' made with them depends on that exact text.
    ''' </summary>
    Private Sub MnuCustAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCustAc.Click
        If FrmAcMaster.IsMdiChild = True Then FrmAcMaster.Close()
        AcMastType = "Customer"
        FrmAcMaster.MdiParent = Me
        FrmAcMaster.Show()
    End Sub

    Private Sub MnuSupAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSupAc.Click
        If FrmAcMaster.IsMdiChild = True Then FrmAcMaster.Close()
        AcMastType = "Supplier"
        FrmAcMaster.MdiParent = Me
        FrmAcMaster.Show()
    End Sub

    Private Sub MnuExpAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuExpAc.Click
        If FrmAcMaster.IsMdiChild = True Then FrmAcMaster.Close()
        AcMastType = "Expense"
        FrmAcMaster.MdiParent = Me
        FrmAcMaster.Show()
    End Sub

    ''' <summary>
    ''' Bank accounts follow the same close, set type, set parent and show order as the other
    ''' account handlers.
    ''' </summary>
    Private Sub MnuBankAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBankAc.Click
        If FrmAcMaster.IsMdiChild = True Then FrmAcMaster.Close()
        AcMastType = "Bank"
        FrmAcMaster.MdiParent = Me
        FrmAcMaster.Show()

    End Sub
  
End Class
