' Builds and shows a half-page transaction printout for the voucher whose UTNO is ReturnValue. The
' load handler reads company details, item lines and master totals, then builds a summary table of
' totals, discounts and taxes and a per-rate tax summary table. It repositions, restyles and hides
' report objects from ReportHalfPrintSetting rows, then binds everything to the report held in OB
' and shows it in CRV1. Closing the form disposes that report.
Imports HpLib.DBHandel
Public Class FrmPrintHalf
    ''' <summary>
    ''' Report document shared by the load handler and the two cast helpers; it is created with the
    ''' form, so layout changes in Load act on this one instance.
    ''' </summary>
    Dim OB As New PrintHalf
    ''' <summary>
    ''' The report is closed and disposed before the form, so its resources are released whichever
    ''' way the form is closed.
    ''' </summary>
    Private Sub FrmPrintHalf_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        OB.Close()
        OB.Dispose()
        Me.Dispose()
    End Sub
    Private Sub FrmPrintHalf_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub FrmPrintHalf_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The company name has single quotes doubled so that it stays a valid SQL string literal.
        Dim CmpRow As DataRow = ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
        Dim SQL As String = "Select UTNO, TNO, Tr_Type, TrDate, OrderNo, OrderDate, DCNo, DCDate, Ac_ID, Party_Name, " & _
                "Godown, SalesMan, AmountInText, Cash, BalanceCash, PartyAddress, Area, DisDocNo, DispathBy, TermsConditions, " & _
                "SrNo, ITEM_ID, Item_Name, Qty, FreeQty, Unit, BatchNo, ExpDate, Rate, Amount, DisPer, DisAmt, VATPer, VATAmt, " & _
                "ExpPer, ExpAmt, Total,ItemType,RefNo from TransactionPrintQuery where UTNO=" & ReturnValue
        Dim ItemDT As New DataTable
        ItemDT = GridSet(SQL)
        ' This needs at least one item row for the voucher; the same row also supplies ItemType
        ' for the title parameter.
        Dim TranType As String = ItemDT.Rows(0).Item("Tr_Type").ToString
        Dim TaxDT As New DataTable
        ' MastRow supplies the Total, Net, Round Off and Gross lines of the summary table.
        Dim MastRow As DataRow = ViewRecord("Select * from TransactionMast where UTNO=" & ReturnValue)
        TaxDT.Columns.Add("SrNo", GetType(Integer))
        TaxDT.Columns.Add("Particular")
        TaxDT.Columns.Add("Amount", GetType(Double))
        TaxDT.Columns.Add("FType")
        ' i numbers the summary rows in print order. For example, with two discounts and one tax
        ' the order is Total 1, discounts 2 and 3, Net 4, tax 5, Round Off 6, Gross 7.
        Dim i As Integer = 1
        Dim DRow As DataRow = TaxDT.NewRow
        DRow("SrNo") = i
        DRow("Particular") = "Total Amount"
        DRow("Amount") = MastRow.Item("TotalAmount")
        DRow("FType") = "Total"
        TaxDT.Rows.Add(DRow)
        i += 1
        ' Discount lines come in their stored SrNo order and sit between Total and Net.
        SQL = "Select * from TransactionTaxes where UTNO=" & ReturnValue & " and TaxDis='DIS' Order By SrNo"
        Dim DisRow As DataRow
        Dim DisDT As DataTable = GridSet(SQL)
        For j = 0 To DisDT.Rows.Count - 1
            DisRow = DisDT.Rows(j)
            DRow = TaxDT.NewRow
            DRow("SrNo") = i
            ' The label joins Particular, PM and Per. For example, "Trade", "-" and 5 give "Trade
            ' (-5%)".
            DRow("Particular") = DisRow.Item("Particular") & " (" & DisRow.Item("PM") & DisRow.Item("Per") & "%)"
            DRow("Amount") = DisRow.Item("Amount")
            DRow("FType") = "Discount"
            TaxDT.Rows.Add(DRow)
            i += 1
        Next
        ' Net is written after the discount loop, so with no discount rows it directly follows
        ' Total.
        DRow = TaxDT.NewRow
        DRow("SrNo") = i
        DRow("Particular") = "Net Amount"
        DRow("Amount") = MastRow.Item("NetAmount")
        DRow("FType") = "Net"
        TaxDT.Rows.Add(DRow)
        i += 1
        ' Tax lines use the same label format as discounts and sit between Net and Round Off.
        SQL = "Select * from TransactionTaxes where UTNO=" & ReturnValue & " and TaxDis='TAX' Order By SrNo"
        Dim TaxRow As DataRow
        Dim TaxsDT As DataTable = GridSet(SQL)
        For j = 0 To TaxsDT.Rows.Count - 1
            TaxRow = TaxsDT.Rows(j)
            DRow = TaxDT.NewRow
            DRow("SrNo") = i
            DRow("Particular") = TaxRow.Item("Particular") & " (" & TaxRow.Item("PM") & TaxRow.Item("Per") & "%)"
            DRow("Amount") = TaxRow.Item("Amount")
            DRow("FType") = "TAX"
            TaxDT.Rows.Add(DRow)
            i += 1
        Next
        ' Round Off and Gross always close the table, whatever discount and tax rows exist.
        DRow = TaxDT.NewRow
        DRow("SrNo") = i
        DRow("Particular") = "Round Off"
        DRow("Amount") = MastRow.Item("RoundOff")
        DRow("FType") = "RoundOff"
        TaxDT.Rows.Add(DRow)
        i += 1
        DRow = TaxDT.NewRow
        DRow("SrNo") = i
        DRow("Particular") = "Gross Amount"
        DRow("Amount") = MastRow.Item("GrossAmount")
        DRow("FType") = "Gross"
        TaxDT.Rows.Add(DRow)
        i += 1
        ' The same logo bytes are copied into every item row, so the main report can read the logo
        ' from its single data source.
        ItemDT.Columns.Add("CompanyLogo", GetType(Byte()))
        For j = 0 To ItemDT.Rows.Count - 1
            ItemDT.Rows(j).Item("CompanyLogo") = CmpRow.Item("Logo")
        Next
        ' Layout rows are processed in SrNo order, so a later row for the same object overrides an
        ' earlier one.
        SQL = "Select * from ReportHalfPrintSetting where SettingFor='" & Replace(TransactionType, "'", "''") & "' Order By SrNo"
        Dim ReportDT As DataTable = GridSet(SQL)
        For c = 0 To ReportDT.Rows.Count - 1
            Dim Settingrow As DataRow = ReportDT.Rows(c)
            ' A caption from the TxtRptTitle1 setting replaces the transaction type as the base of
            ' the report title.
            If Settingrow.Item("ObjName") = "TxtRptTitle1" Then
                TranType = Settingrow.Item("Obj_Caption").ToString
            End If
            ' IMAGE objects skip the show/hide step; every other object is shown only when Display
            ' is "Y".
            If Settingrow.Item("ObjType") = "IMAGE" Then

            Else

                If Settingrow.Item("Display") = "Y" Then
                    OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).ObjectFormat.EnableSuppress = False
                Else
                    OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).ObjectFormat.EnableSuppress = True
                End If
            End If
            ' A vertical line is moved by setting Left from the setting and then forcing Right
            ' equal to Left, so it stays vertical. Top is saved first, Top is set to Bottom while
            ' moving, and Top is restored after the move.
            If Settingrow.Item("ObjType") = "VLINE" Then
                Dim FrmLineObj As CrystalDecisions.CrystalReports.Engine.LineObject = OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString)
                Dim TopVal As Integer = FrmLineObj.Top
                FrmLineObj.Top = FrmLineObj.Bottom
                FrmLineObj.Left = Val(Settingrow.Item("Location_Left").ToString)
                FrmLineObj.Right = FrmLineObj.Left
                FrmLineObj.Top = TopVal
                FrmLineObj.LineStyle = CrystalDecisions.Shared.LineStyle.SingleLine
            End If
            ' This mirrors the vertical case: Top comes from the setting and Bottom is forced
            ' equal to it, while Left is saved and restored around the move.
            If Settingrow.Item("ObjType") = "HLINE" Then
                Dim FrmLineObj As CrystalDecisions.CrystalReports.Engine.LineObject = OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString)
                Dim LeftVal As Integer = FrmLineObj.Left
                FrmLineObj.Left = FrmLineObj.Right
                FrmLineObj.Top = Val(Settingrow.Item("Location_Top").ToString)
                FrmLineObj.Bottom = FrmLineObj.Top
                FrmLineObj.Left = LeftVal
                FrmLineObj.LineStyle = CrystalDecisions.Shared.LineStyle.SingleLine
            End If
            ' Val turns an empty or non-numeric setting into 0 for position and size.
            If Settingrow.Item("ObjType") = "TextBox" Or Settingrow.Item("ObjType") = "Field" Then
                OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).Top = Val(Settingrow.Item("Location_Top").ToString)
                OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).Left = Val(Settingrow.Item("Location_Left").ToString)
                OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).Height = Val(Settingrow.Item("Size_Height").ToString)
                OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).Width = Val(Settingrow.Item("Size_Width").ToString)
            End If
            ' An Obj_Align value other than Left, Center or Right leaves the report's own
            ' alignment in place.
            If Settingrow.Item("ObjType") = "TextBox" Or Settingrow.Item("ObjType") = "Field" Then
                If Settingrow.Item("Obj_Align") = "Left" Then
                    OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).ObjectFormat.HorizontalAlignment = CrystalDecisions.Shared.Alignment.LeftAlign
                ElseIf Settingrow.Item("Obj_Align") = "Center" Then
                    OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).ObjectFormat.HorizontalAlignment = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign
                ElseIf Settingrow.Item("Obj_Align") = "Right" Then
                    OB.ReportDefinition.ReportObjects(Settingrow.Item("ObjName").ToString).ObjectFormat.HorizontalAlignment = CrystalDecisions.Shared.Alignment.RightAlign
                End If
                Dim Style As Font
                Dim FontName As String = Settingrow.Item("Font_Name").ToString
                ' Val gives a Double; assigning it to an Integer rounds it, so 10.5 becomes 10 and
                ' 11.5 becomes 12.
                Dim FontSize As Integer = Val(Settingrow.Item("Font_Size").ToString)
                ' Bold and Italic together combine both style flags; Italic alone or neither gives
                ' the matching single style.
                If Settingrow.Item("Font_Bold").ToString = "Y" Then
                    Style = New Font(FontName, FontSize, If(Settingrow.Item("Font_Italic").ToString = "Y", FontStyle.Bold Or FontStyle.Italic, FontStyle.Bold))
                ElseIf Settingrow.Item("Font_Italic").ToString = "Y" Then
                    Style = New Font(FontName, FontSize, FontStyle.Italic)
                Else
                    Style = New Font(FontName, FontSize, FontStyle.Regular)
                End If
                ' Field objects get only the font; TextBox objects also get their text replaced by
                ' Obj_Caption.
                If Settingrow.Item("ObjType") = "Field" Then
                    ConvertCrystalFiledObject(Settingrow.Item("ObjName").ToString).ApplyFont(Style)
                End If
                If Settingrow.Item("ObjType") = "TextBox" Then
                    ConvertCrystalTextObject(Settingrow.Item("ObjName").ToString).Text = Settingrow.Item("Obj_Caption").ToString
                    ConvertCrystalTextObject(Settingrow.Item("ObjName").ToString).ApplyFont(Style)
                End If
                ' The font is disposed once ApplyFont has used it for this object.
                Style.Dispose()
            End If
        Next
        ' Each ExpPer group yields its rate and amount doubled. For example, ExpPer 9 with ExpAmt
        ' rows 45 and 18 gives GSTPer 18 and GSTAmt 126.
        SQL = "Select (ExpPer*2) as GSTPer, (Sum(ExpAmt)*2) as GSTAmt from TransactionPrintQuery where UTNO=" & ReturnValue & " Group By ExpPer, UTNO"
        Dim TaxSummaryDt As New DataTable
        TaxSummaryDt = GridSet(SQL)

        ' The data sources and parameters are set after the layout loop and before the report is
        ' handed to the viewer.
        OB.SetDataSource(ItemDT)
        OB.Subreports.Item("TaxDis").SetDataSource(TaxDT)
        OB.Subreports.Item("GSTSummary.rpt").SetDataSource(TaxSummaryDt)
        OB.SetParameterValue("TxtFirmName", CmpRow.Item("CmpName").ToString)
        ' The title parameter has the form "base title (item type)", where the base is the
        ' transaction type or the TxtRptTitle1 caption.
        OB.SetParameterValue("TxtRptTitle", TranType & " (" & ItemDT.Rows(0).Item("ItemType").ToString & ")")
        OB.SetParameterValue("TxtAdd1", CmpRow.Item("Address1").ToString)
        OB.SetParameterValue("TxtAdd2", CmpRow.Item("Address2").ToString)
        OB.SetParameterValue("TxtAdd3", CmpRow.Item("Address3").ToString)
        OB.SetParameterValue("TxtLicenNo", CmpRow.Item("LicenNos").ToString)
        OB.SetParameterValue("TxtDeclearation", CmpRow.Item("Declearation").ToString)
        OB.SetParameterValue("TxtForSign", CmpRow.Item("ForSign").ToString)

        CRV1.ReportSource = OB

        ' The viewer's side tool panel is hidden.
        CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        CRV1.Show()
    End Sub
    ''' <summary>
    ''' DirectCast throws if the named object is not a FieldObject; the loop calls this only for
    ''' rows of type Field.
    ''' </summary>
    Private Function ConvertCrystalFiledObject(ByVal sTextObjectName As String) As CrystalDecisions.CrystalReports.Engine.FieldObject
        Return DirectCast(OB.ReportDefinition.ReportObjects(sTextObjectName),  _
         CrystalDecisions.CrystalReports.Engine.FieldObject)
    End Function
    ''' <summary>
    ''' This is the TextObject counterpart, called only for rows of type TextBox; it is called twice
    ''' per row, once to set the text and once to apply the font.
    ''' </summary>
    Private Function ConvertCrystalTextObject(ByVal sTextObjectName As String) As CrystalDecisions.CrystalReports.Engine.TextObject
        Return DirectCast(OB.ReportDefinition.ReportObjects(sTextObjectName),  _
         CrystalDecisions.CrystalReports.Engine.TextObject)
    End Function
End Class
