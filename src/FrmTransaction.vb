' Part of a transaction-entry form: it declares the form's controls, shared switches, and
' per-instance message settings, and provides two helpers that prepare a new entry.
' GetMessageSetting loads the 'WH' and 'SMS' message settings for the current transaction type,
' plus the company name and mobile number from the main database. GenrateNextNo fills the unique
' number, the per-type number and a default reference number. Both helpers key their queries on
' LblTransactionType.Text, so that label must be set before either is called.
Imports System.Data.SqlClient
Imports BarcodeLib
Imports HPLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control below, so no control field may be used before it
    ''' runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents CmbArea As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtDispatchBy As System.Windows.Forms.TextBox
    Friend WithEvents Lbl9 As System.Windows.Forms.Label
    Friend WithEvents TxtDisDocNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents LblAcBal As System.Windows.Forms.Label
    Friend WithEvents LblAddAreaTip As System.Windows.Forms.Label
    Friend WithEvents LblAddTip As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ChkBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents BtnTaxClose As System.Windows.Forms.Button
    Friend WithEvents CmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtRefNo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblQTip As System.Windows.Forms.Label
    Friend WithEvents ChkManualRoundOff As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPartyName As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartyCode As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ChkInclusiveGST As System.Windows.Forms.CheckBox
    Friend WithEvents LastBill As System.Windows.Forms.Button
    Friend WithEvents PanelLastBill As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txttaxAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbPaytype As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaytype As System.Windows.Forms.Label
    Friend WithEvents CmbCashBank As System.Windows.Forms.ComboBox
    Friend WithEvents LblCashBank As System.Windows.Forms.Label
    Friend WithEvents txttotalGst As System.Windows.Forms.TextBox
    Friend WithEvents txttaxableAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtIGSTPer As System.Windows.Forms.TextBox
    Friend WithEvents txtIGST As System.Windows.Forms.TextBox
    Friend WithEvents lblIGSTPer As System.Windows.Forms.Label
    Friend WithEvents lblIGST As System.Windows.Forms.Label

    ''' <summary>
    ''' These are Shared, so a value set for one form instance applies to every instance opened
    ''' afterwards until it is set again.
    ''' </summary>
    Public Shared VAT_Visible As Boolean = True
    Public Shared DIS_Visible As Boolean = True
    Public Shared EXP_Visible As Boolean = True
    Public Shared UseStockAnalisys As Boolean = False
    Public Shared UseProfitAnalisys As Boolean = False
    Public Shared Update_Stock As Boolean = False
    Public Shared StockUpdateFor As String = "I"
    Public Shared Update_Ac As Boolean = False
    Public Shared AcUpdateFor As String = "P"
    ''' <summary>
    ''' These keep their defaults (0 or Nothing) when no matching row exists. GetMessageSetting
    ''' never resets them, so a repeated call keeps earlier values for any row it fails to find.
    ''' </summary>
    Dim WHReq As Integer
    Dim WHType As String
    Dim WHMessage As String
    Dim SMSReq As Integer
    Dim SMSType As String
    Dim SMSMessage As String
    Dim ValidCompName As String
    Dim ValidMobNo As String

    Private Sub GetMessageSetting()
        ' Single quotes in the type label are doubled so the SQL literal stays intact. The
        ' IsNothing check below covers a type with no stored setting.
        Dim SqlStr As String = "Select * from SMS_WH_SETTING where ObjName = '" & Replace(Me.LblTransactionType.Text, "'", "''") & "' and MsgType = 'WH'"
        Dim Dr As DataRow = HPLib.DBHandel.ViewRecord(SqlStr)
        If Not IsNothing(Dr) Then
            WHType = Dr.Item("MsgType")
            WHMessage = Dr.Item("Message")
            WHReq = CInt(Dr.Item("IsReq"))
        End If
        Dr = Nothing

        SqlStr = "Select * from SMS_WH_SETTING where ObjName = '" & Replace(Me.LblTransactionType.Text, "'", "''") & "' and MsgType = 'SMS'"
        Dr = HPLib.DBHandel.ViewRecord(SqlStr)
        If Not IsNothing(Dr) Then
            SMSType = Dr.Item("MsgType")
            SMSMessage = Dr.Item("Message")
            SMSReq = CInt(Dr.Item("IsReq"))
        End If
        Dr = Nothing

        ' The company row is read through a separate connection string, GlobalData.MainDBCnStr,
        ' matching CmpCode against GlobalData.CmpName.
        Dim Dr2 As DataRow = OtherDBModule.ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(GlobalData.CmpName, "'", "''") & "'", GlobalData.MainDBCnStr)
        If Not IsNothing(Dr2) Then
            ValidCompName = Dr2.Item("CmpName")
            ValidMobNo = Dr2.Item("MobileNo")
        End If
        Dr2 = Nothing
    End Sub

    Private Sub GenrateNextNo()
        Try
            ' UTNO counts across all transaction types, while TNO is computed only within the
            ' current Tr_Type.
            TxtUniqTNO.Text = HPLib.DBHandel.NextNo("Select Max(UTNO) from TransactionMast")
            TxtTNo.Text = HPLib.DBHandel.NextNo("Select Max(TNO) from TransactionMast where Tr_Type='" & Replace(LblTransactionType.Text, "'", "''") & "'")
            ' A reference number the user has already typed is kept; one is generated only when
            ' the box is blank.
            If TxtRefNo.Text = "" Then
                ' This takes the RefNo of the newest row of this type by UTNO, not the largest
                ' RefNo.
                Dim LastRef As String = HPLib.DBHandel.ViewSingleRecord("Select Top 1 RefNo from TransactionMast where Tr_Type='" & Replace(LblTransactionType.Text, "'", "''") & "' order by UTNO desc")
                If LastRef = "" Then
                    TxtRefNo.Text = "1"
                Else
                    ' The Double sum is converted back to text, so a last RefNo of "41" becomes
                    ' "42". A non-numeric value makes CDbl throw, which leaves the box empty.
                    TxtRefNo.Text = 1 + CDbl(LastRef)
                End If
            End If
        Catch ex As Exception
            ' Any failure is shown in a message box. Numbers already filled before the error stay
            ' in their boxes.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
