' Builds and shows a printable transaction document in a Crystal Reports viewer for the
' transaction whose key is in GlobalData.ReturnValue. The public CustomA4Print value, read in
' Load, picks one of three builders. The default builder fills the report held in OB and first
' restyles its objects from ReportPrintSetting rows. The other two builders load a .rpt file from
' disk. Each builder runs the same queries for company info, item lines, header totals and
' discount/tax lines, then binds the results to the main report and its subreports. FormClosing
' releases whichever ReportDocument ended up in the viewer.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports HPLib

Public Class FrmPrint
    ''' <summary>
    ''' Report instance used only by ExitingPrint and the two Convert helpers; the file-based
    ''' builders create their own ReportDocument instead.
    ''' </summary>
    Dim OB As PrintPO = New PrintPO()
    ''' <summary>
    ''' Selects the layout: 1 gives the A4 file report, 2 the half-page file report, anything else
    ''' (including the default 0) the OB report. It must be set before the form loads, because Load
    ''' reads it once.
    ''' </summary>
    Public CustomA4Print As Integer = 0
    ''' <summary>
    ''' Checks the type first because ReportSource is declared as Object. It is cleared before the
    ''' document is closed so the viewer no longer points at a closed document.
    ''' </summary>
    Private Sub FrmPrint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TypeOf CRV1.ReportSource Is ReportDocument Then
            Dim LoadedRpt As ReportDocument = CType(CRV1.ReportSource, ReportDocument)
            CRV1.ReportSource = Nothing
            LoadedRpt.Close()
            LoadedRpt.Dispose()
        End If
        Me.Dispose()
    End Sub

    Private Sub FrmPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which runs FormClosing and frees the report.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

   
    ''' <summary>
    ''' Dispatches on CustomA4Print. Only the two file-based builders catch their own exceptions; a
    ''' failure in ExitingPrint propagates out of this handler.
    ''' </summary>
    Private Sub FrmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CustomA4Print = 1 Then
            fnCustomA4Print()
        ElseIf CustomA4Print = 2 Then
            fnCustomHalfPrint()
        Else
            ExitingPrint()
        End If
    End Sub

    ''' <summary>
    ''' Builds the document on OB. Besides binding data, it applies the per-object layout stored in
    ''' ReportPrintSetting for GlobalData.TransactionType. It has no Try block, so an empty item
    ''' query (row 0 is read below) or a setting naming an object the report lacks throws out of
    ''' Load.
    ''' </summary>
    Private Sub ExitingPrint()

        ' Single quotes in the company code are doubled so the value stays one SQL literal, e.g.
        ' A'B becomes 'A''B'.
        Dim TrRow As DataRow = OtherDBModule.ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(GlobalData.CmpName, "'", "''") & "'", GlobalData.MainDBCnStr)
        Dim TotalGstDt As DataTable
        ' One row per ExpPer: the percentage and the summed amount are both doubled. Example:
        ' ExpPer 9 with ExpAmt rows 45 and 27 gives GSTPer 18 and GSTAmt 144.
        Dim SQuery As String = "Select (ExpPer*2) as GSTPer, (Sum(ExpAmt)*2) as GSTAmt from TransactionPrintQuery where UTNO=" & GlobalData.ReturnValue & " Group By ExpPer, UTNO"
        TotalGstDt = New DataTable
        TotalGstDt = DBHandel.GridSet(SQuery)
        ' Only the listed columns are fetched. Unlike the file-based builders, ItemType must be
        ' among them because the title parameter reads it from row 0.
        SQuery = "Select UTNO, TNO, Tr_Type, TrDate, OrderNo, OrderDate, DCNo, DCDate, Ac_ID, Party_Name, Godown, SalesMan, AmountInText, Cash, BalanceCash, PartyAddress, Area, DisDocNo, DispathBy, TermsConditions, SrNo, ITEM_ID, Item_Name, Qty, FreeQty, Unit, BatchNo,ExpDate,Rate, Amount, DisPer, DisAmt, VATPer, VATAmt, ExpPer, ExpAmt, Total,ItemType,RefNo from TransactionPrintQuery where UTNO=" & GlobalData.ReturnValue
        Dim TransactionDt As DataTable
        TransactionDt = New DataTable
        TransactionDt = DBHandel.GridSet(SQuery)
        ' Default title text; a TxtRptTitle1 setting row below can replace it.
        Dim TrType As String = TransactionDt.Rows(0).Item("Tr_Type").ToString()
        Dim TaxDisDt As New DataTable
        Dim TaxDisRow As DataRow
        Dim bMastRow As DataRow
        Dim TDRow As DataRow
        bMastRow = DBHandel.ViewRecord("Select * from TransactionMast where UTNO=" & GlobalData.ReturnValue)
        TDRow = DBHandel.ViewRecord("Select sum(Amount) TaxableAmt from TransactionDetail where UTNO=" & GlobalData.ReturnValue)
        ' Rows of this table feed the TaxDis subreport, which receives only these four columns.
        TaxDisDt.Columns.Add("SrNo", GetType(Integer))
        TaxDisDt.Columns.Add("Particular")
        TaxDisDt.Columns.Add("Amount", GetType(Double))
        TaxDisDt.Columns.Add("FType")

        Dim ICntr, iRow As Integer
        ICntr = 1
        ' Fixed order of SrNo values: 1 Taxable Amount, 2 Total GST Amount, then discounts, then
        ' taxes, then Round Off and Gross Amount. Example: with two DIS rows and one TAX row, the
        ' discounts get 3 and 4, the tax 5, Round Off 6 and Gross 7.
        TaxDisRow = TaxDisDt.NewRow
        TaxDisRow.Item("SrNo") = ICntr
        TaxDisRow.Item("Particular") = "Taxable Amount"
        TaxDisRow.Item("Amount") = bMastRow.Item("TaxableAmt")
        TaxDisRow.Item("FType") = "Total"
        TaxDisDt.Rows.Add(TaxDisRow)

        ICntr = ICntr + 1
        TaxDisRow = TaxDisDt.NewRow
        TaxDisRow.Item("SrNo") = ICntr
        TaxDisRow.Item("Particular") = "Total GST Amount"
        TaxDisRow.Item("Amount") = bMastRow.Item("TotalGstAmt")
        TaxDisRow.Item("FType") = "Net"
        TaxDisDt.Rows.Add(TaxDisRow)

        ICntr = ICntr + 1
        Dim TaxDisDt3 As DataTable
        Dim TaxDisRow3 As DataRow
        ' Discount lines come back in their own SrNo order but are renumbered from ICntr, so their
        ' stored SrNo does not reach the report.
        SQuery = "Select * from TransactionTaxes where UTNO=" & GlobalData.ReturnValue & " and TaxDis='DIS' Order By SrNo"
        TaxDisDt3 = DBHandel.GridSet(SQuery)
        For iRow = 0 To TaxDisDt3.Rows.Count - 1
            TaxDisRow3 = TaxDisDt3.Rows(iRow)
            TaxDisRow = TaxDisDt.NewRow
            TaxDisRow.Item("SrNo") = ICntr
            ' Label format is Particular (PM Per%). Example: Particular "Trade", PM "-", Per 5
            ' gives "Trade (-5%)".
            TaxDisRow.Item("Particular") = TaxDisRow3.Item("Particular") & " (" & TaxDisRow3.Item("PM") & TaxDisRow3.Item("Per") & "%)"
            TaxDisRow.Item("Amount") = TaxDisRow3.Item("Amount")
            TaxDisRow.Item("FType") = "Discount"
            TaxDisDt.Rows.Add(TaxDisRow)
            ICntr = ICntr + 1
        Next

        ' Tax lines are appended after all discount lines and keep the same running counter.
        SQuery = "Select * from TransactionTaxes where UTNO=" & GlobalData.ReturnValue & " and TaxDis='TAX' Order By SrNo"
        TaxDisDt3 = DBHandel.GridSet(SQuery)
        For iRow = 0 To TaxDisDt3.Rows.Count - 1
            TaxDisRow3 = TaxDisDt3.Rows(iRow)
            TaxDisRow = TaxDisDt.NewRow
            TaxDisRow.Item("SrNo") = ICntr
            TaxDisRow.Item("Particular") = TaxDisRow3.Item("Particular") & " (" & TaxDisRow3.Item("PM") & TaxDisRow3.Item("Per") & "%)"
            TaxDisRow.Item("Amount") = TaxDisRow3.Item("Amount")
            TaxDisRow.Item("FType") = "TAX"
            TaxDisDt.Rows.Add(TaxDisRow)
            ICntr = ICntr + 1
        Next

        TaxDisRow = TaxDisDt.NewRow
        TaxDisRow.Item("SrNo") = ICntr
        TaxDisRow.Item("Particular") = "Round Off"
        TaxDisRow.Item("Amount") = bMastRow.Item("RoundOff")
        TaxDisRow.Item("FType") = "RoundOff"
        TaxDisDt.Rows.Add(TaxDisRow)

        ICntr = ICntr + 1
        TaxDisRow = TaxDisDt.NewRow
        TaxDisRow.Item("SrNo") = ICntr
        TaxDisRow.Item("Particular") = "Gross Amount"
        TaxDisRow.Item("Amount") = bMastRow.Item("GrossAmount")
        TaxDisRow.Item("FType") = "Gross"
        TaxDisDt.Rows.Add(TaxDisRow)

        ICntr = ICntr + 1
        ' A byte-array column is added so the logo can be bound as an image field. Every row
        ' receives the same CompanyInfo Logo value because the main report binds this one table.
        TransactionDt.Columns.Add("CompanyLogo", System.Type.GetType("System.Byte[]"))
        For iRow = 0 To TransactionDt.Rows.Count - 1
            TransactionDt.Rows(iRow).Item("CompanyLogo") = TrRow.Item("Logo")
        Next

        ' Settings are read in SrNo order. When two rows target the same object, the later row's
        ' values win.
        SQuery = "Select * from ReportPrintSetting where SettingFor='" & Replace(GlobalData.TransactionType, "'", "''") & "' Order By SrNo"
        Dim StDt As DataTable
        Dim TDroww As DataRow
        StDt = DBHandel.GridSet(SQuery)

        For ISrNo As Integer = 0 To StDt.Rows.Count - 1
            TDroww = StDt.Rows(ISrNo)
            ' A caption stored for TxtRptTitle1 overrides the Tr_Type from the data. Example:
            ' caption "Order" and ItemType "X" give the title "Order (X)".
            If TDroww.Item("ObjName") = "TxtRptTitle1" Then
                TrType = TDroww.Item("Obj_Caption").ToString
            End If
            ' IMAGE objects keep the visibility defined in the report. Every other type follows
            ' Display, and any value other than Y suppresses the object.
            If TDroww.Item("ObjType") = "IMAGE" Then
            Else
                If TDroww.Item("Display") = "Y" Then
                    OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).ObjectFormat.EnableSuppress = False
                Else
                    OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).ObjectFormat.EnableSuppress = True
                End If
            End If
            ' Net effect for a vertical line: Bottom and the original Top are unchanged, while
            ' Left is moved to Location_Left and Right is set equal to it so the line stays
            ' vertical. Val turns an empty or non-numeric value into 0.
            If TDroww.Item("ObjType") = "VLINE" Then
                Dim obj As CrystalDecisions.CrystalReports.Engine.LineObject

                'Assign an existing line object to the variable
                obj = CType(OB.ReportDefinition.ReportObjects.Item(TDroww.Item("ObjName").ToString()), CrystalDecisions.CrystalReports.Engine.LineObject)
                Dim TempTop As Integer
                TempTop = obj.Top
                'Change the Top and Left location of the line
                obj.Top = obj.Bottom
                obj.Left = Val(TDroww.Item("Location_Left").ToString())
                obj.Right = obj.Left
                obj.Top = TempTop
                'Change the line style used in the line
                obj.LineStyle = CrystalDecisions.Shared.LineStyle.SingleLine
            End If
            ' Horizontal counterpart: Left and Right keep their span, while Top moves to
            ' Location_Top and Bottom is set equal to it so the line stays horizontal.
            If TDroww.Item("ObjType") = "HLINE" Then
                Dim obj As CrystalDecisions.CrystalReports.Engine.LineObject

                'Assign an existing line object to the variable
                obj = CType(OB.ReportDefinition.ReportObjects.Item(TDroww.Item("ObjName").ToString()), CrystalDecisions.CrystalReports.Engine.LineObject)
                Dim TempLeft As Integer
                TempLeft = obj.Left
                'Change the Top and Left location of the line
                obj.Left = obj.Right
                obj.Top = Val(TDroww.Item("Location_Top").ToString())
                obj.Bottom = obj.Top
                obj.Left = TempLeft
                'Change the line style used in the line
                obj.LineStyle = CrystalDecisions.Shared.LineStyle.SingleLine
            End If
            ' Position and size come straight from the setting row in report units; Val maps blank
            ' entries to 0, which would collapse the object.
            If TDroww.Item("ObjType") = "TextBox" Or TDroww.Item("ObjType") = "Field" Then
                OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).Top = Val(TDroww.Item("Location_Top").ToString())
                OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).Left = Val(TDroww.Item("Location_Left").ToString())
                OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).Height = Val(TDroww.Item("Size_Height").ToString())
                OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).Width = Val(TDroww.Item("Size_Width").ToString())
            End If
            If TDroww.Item("ObjType") = "TextBox" Or TDroww.Item("ObjType") = "Field" Then
                ' Any Obj_Align other than Left, Center or Right leaves the report's own alignment
                ' unchanged.
                If TDroww.Item("Obj_Align") = "Left" Then
                    OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).ObjectFormat.HorizontalAlignment = CrystalDecisions.Shared.Alignment.LeftAlign
                ElseIf TDroww.Item("Obj_Align") = "Center" Then
                    OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).ObjectFormat.HorizontalAlignment = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign
                ElseIf TDroww.Item("Obj_Align") = "Right" Then
                    OB.ReportDefinition.ReportObjects(TDroww.Item("ObjName").ToString()).ObjectFormat.HorizontalAlignment = CrystalDecisions.Shared.Alignment.RightAlign
                End If
                Dim sFont As String = TDroww.Item("Font_Name").ToString()
                ' Val returns a Double that is converted to Integer with banker's rounding, so a
                ' stored 12.5 becomes 12 and 13.5 becomes 14.
                Dim iFSize As Integer = Val(TDroww.Item("Font_Size").ToString())
                Dim MFont As Font
                ' Bold and Italic both Y combine the two styles. Italic alone gives italic. Any
                ' other combination gives regular.
                If TDroww.Item("Font_Bold").ToString() = "Y" Then
                    MFont = New Font(sFont, iFSize, If(TDroww.Item("Font_Italic").ToString() = "Y", FontStyle.Bold Or FontStyle.Italic, FontStyle.Bold))
                ElseIf TDroww.Item("Font_Italic").ToString() = "Y" Then
                    MFont = New Font(sFont, iFSize, FontStyle.Italic)
                Else
                    MFont = New Font(sFont, iFSize, FontStyle.Regular)
                End If
                ' Fields only take the font. Text objects also get their text replaced by
                ' Obj_Caption, so an empty caption blanks the printed text.
                If TDroww.Item("ObjType") = "Field" Then
                    ConvertCrystalFiledObject(TDroww.Item("ObjName").ToString()).ApplyFont(MFont)
                End If
                If TDroww.Item("ObjType") = "TextBox" Then
                    ConvertCrystalTextObject(TDroww.Item("ObjName").ToString()).Text = TDroww.Item("Obj_Caption").ToString()
                    ConvertCrystalTextObject(TDroww.Item("ObjName").ToString()).ApplyFont(MFont)
                End If
            End If
        Next

        ' The settings loop above modifies OB's definition before the data is bound and the viewer
        ' renders it.
        OB.SetDataSource(TransactionDt)

        ' Subreports are found by the names stored in the report, so these strings must match
        ' those names exactly.
        OB.Subreports("TaxDis").SetDataSource(TaxDisDt)
        OB.Subreports("GSTSummary.rpt").SetDataSource(TotalGstDt)
        ' The title is the Tr_Type (or overriding caption) followed by the first row's ItemType in
        ' parentheses.
        OB.SetParameterValue("TxtRptTitle", TrType & " (" & TransactionDt.Rows(0).Item("ItemType").ToString & ")")
        OB.SetParameterValue("TxtFirmName", TrRow.Item("CmpName").ToString)
        OB.SetParameterValue("TxtAdd1", TrRow.Item("Address1").ToString)
        OB.SetParameterValue("TxtAdd2", TrRow.Item("Address2").ToString)
        OB.SetParameterValue("TxtAdd3", TrRow.Item("Address3").ToString)
        OB.SetParameterValue("TxtLicenNo", TrRow.Item("LicenNos").ToString)
        OB.SetParameterValue("TxtDeclearation", TrRow.Item("Declearation").ToString)
        OB.SetParameterValue("TxtForSign", TrRow.Item("ForSign").ToString)
        CRV1.ReportSource = OB
        ' Hides the viewer's side panel so only the page is shown.
        CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        CRV1.Show()

    End Sub
    ''' <summary>
    ''' Same data preparation as ExitingPrint, but the layout comes entirely from PrintPO.rpt with
    ''' no ReportPrintSetting adjustments. It also sets the extra parameters TxtAdd4, TxtAdd5, Terms
    ''' and TopLine, which the loaded file must declare. Any exception is shown in a message box.
    ''' </summary>
    Private Sub fnCustomA4Print()
        Try
            ' The Reports folder is looked up beside the executable, whatever the working directory.
            Dim sRptname As String = Application.StartupPath & "\Reports\Transaction\PrintPO.rpt"
            Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim TrRow As DataRow = OtherDBModule.ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(GlobalData.CmpName, "'", "''") & "'", GlobalData.MainDBCnStr)
            Dim TotalGstDt As DataTable
            Dim SQuery As String = "Select (ExpPer*2) as GSTPer, (Sum(ExpAmt)*2) as GSTAmt from TransactionPrintQuery where UTNO=" & GlobalData.ReturnValue & " Group By ExpPer, UTNO"
            TotalGstDt = New DataTable
            TotalGstDt = DBHandel.GridSet(SQuery)
            ' The file is loaded before the item data is fetched. A missing file throws here and
            ' lands in the Catch.
            cryRpt.Load(sRptname)

            ' All columns are taken here, so the main report sees every field of
            ' TransactionPrintQuery.
            SQuery = "Select * from TransactionPrintQuery where UTNO=" & GlobalData.ReturnValue
            Dim TransactionDt As DataTable
            TransactionDt = New DataTable
            TransactionDt = DBHandel.GridSet(SQuery)
            ' An empty result throws here and the Catch reports it, leaving the viewer blank.
            Dim TrType As String = TransactionDt.Rows(0).Item("Tr_Type").ToString()
            Dim TaxDisDt As New DataTable
            Dim TaxDisRow As DataRow
            Dim bMastRow As DataRow
            bMastRow = DBHandel.ViewRecord("Select * from TransactionMast where UTNO=" & GlobalData.ReturnValue)
            TaxDisDt.Columns.Add("SrNo", GetType(Integer))
            TaxDisDt.Columns.Add("Particular")
            TaxDisDt.Columns.Add("Amount", GetType(Double))
            TaxDisDt.Columns.Add("FType")

            Dim ICntr, iRow As Integer
            ICntr = 1
            ' Builds the same ordered summary rows as ExitingPrint: fixed totals first, then DIS
            ' and TAX lines, then Round Off and Gross.
            TaxDisRow = TaxDisDt.NewRow
            TaxDisRow.Item("SrNo") = ICntr
            TaxDisRow.Item("Particular") = "Taxable Amount"
            TaxDisRow.Item("Amount") = bMastRow.Item("TaxableAmt")
            TaxDisRow.Item("FType") = "Total"
            TaxDisDt.Rows.Add(TaxDisRow)

            ICntr = ICntr + 1
            TaxDisRow = TaxDisDt.NewRow
            TaxDisRow.Item("SrNo") = ICntr
            TaxDisRow.Item("Particular") = "Total GST Amount"
            TaxDisRow.Item("Amount") = bMastRow.Item("TotalGstAmt")
            TaxDisRow.Item("FType") = "Net"
            TaxDisDt.Rows.Add(TaxDisRow)

            ICntr = ICntr + 1
            Dim TaxDisDt3 As DataTable
            Dim TaxDisRow3 As DataRow
            SQuery = "Select * from TransactionTaxes where UTNO=" & GlobalData.ReturnValue & " and TaxDis='DIS' Order By SrNo"
            TaxDisDt3 = DBHandel.GridSet(SQuery)
            For iRow = 0 To TaxDisDt3.Rows.Count - 1
                TaxDisRow3 = TaxDisDt3.Rows(iRow)
                TaxDisRow = TaxDisDt.NewRow
                TaxDisRow.Item("SrNo") = ICntr
                TaxDisRow.Item("Particular") = TaxDisRow3.Item("Particular") & " (" & TaxDisRow3.Item("PM") & TaxDisRow3.Item("Per") & "%)"
                TaxDisRow.Item("Amount") = TaxDisRow3.Item("Amount")
                TaxDisRow.Item("FType") = "Discount"
                TaxDisDt.Rows.Add(TaxDisRow)
                ICntr = ICntr + 1
            Next

            SQuery = "Select * from TransactionTaxes where UTNO=" & GlobalData.ReturnValue & " and TaxDis='TAX' Order By SrNo"
            TaxDisDt3 = DBHandel.GridSet(SQuery)
            For iRow = 0 To TaxDisDt3.Rows.Count - 1
                TaxDisRow3 = TaxDisDt3.Rows(iRow)
                TaxDisRow = TaxDisDt.NewRow
                TaxDisRow.Item("SrNo") = ICntr
                TaxDisRow.Item("Particular") = TaxDisRow3.Item("Particular") & " (" & TaxDisRow3.Item("PM") & TaxDisRow3.Item("Per") & "%)"
                TaxDisRow.Item("Amount") = TaxDisRow3.Item("Amount")
                TaxDisRow.Item("FType") = "TAX"
                TaxDisDt.Rows.Add(TaxDisRow)
                ICntr = ICntr + 1
            Next

            TaxDisRow = TaxDisDt.NewRow
            TaxDisRow.Item("SrNo") = ICntr
            TaxDisRow.Item("Particular") = "Round Off"
            TaxDisRow.Item("Amount") = bMastRow.Item("RoundOff")
            TaxDisRow.Item("FType") = "RoundOff"
            TaxDisDt.Rows.Add(TaxDisRow)

            ICntr = ICntr + 1
            TaxDisRow = TaxDisDt.NewRow
            TaxDisRow.Item("SrNo") = ICntr
            TaxDisRow.Item("Particular") = "Gross Amount"
            TaxDisRow.Item("Amount") = bMastRow.Item("GrossAmount")
            TaxDisRow.Item("FType") = "Gross"
            TaxDisDt.Rows.Add(TaxDisRow)

            ICntr = ICntr + 1
            ' The logo is added as a byte-array column on every item row, as in ExitingPrint.
            TransactionDt.Columns.Add("CompanyLogo", System.Type.GetType("System.Byte[]"))
            For iRow = 0 To TransactionDt.Rows.Count - 1
                TransactionDt.Rows(iRow).Item("CompanyLogo") = TrRow.Item("Logo")
            Next
            cryRpt.SetDataSource(TransactionDt)
            cryRpt.Subreports("TaxDis").SetDataSource(TaxDisDt)
            ' Here the grouped GST table is bound unfiltered; the half-page builder first drops
            ' zero rows.
            cryRpt.Subreports("GSTSummary.rpt").SetDataSource(TotalGstDt)
            cryRpt.SetParameterValue("TxtRptTitle", TrType & " (" & TransactionDt.Rows(0).Item("ItemType").ToString & ")")
            cryRpt.SetParameterValue("TxtFirmName", TrRow.Item("CmpName").ToString)
            cryRpt.SetParameterValue("TxtAdd1", TrRow.Item("Address1").ToString)
            cryRpt.SetParameterValue("TxtAdd2", TrRow.Item("Address2").ToString)
            cryRpt.SetParameterValue("TxtAdd3", TrRow.Item("Address3").ToString)
            cryRpt.SetParameterValue("TxtAdd4", TrRow.Item("Address4").ToString)
            cryRpt.SetParameterValue("TxtAdd5", TrRow.Item("Address5").ToString)
            cryRpt.SetParameterValue("TxtLicenNo", TrRow.Item("LicenNos").ToString)
            cryRpt.SetParameterValue("TxtDeclearation", TrRow.Item("Declearation").ToString)
            cryRpt.SetParameterValue("TxtForSign", TrRow.Item("ForSign").ToString)
            ' Terms and TopLine come from CompanyInfo columns Terms and BillTopLine.
            cryRpt.SetParameterValue("Terms", TrRow.Item("Terms").ToString)
            cryRpt.SetParameterValue("TopLine", TrRow.Item("BillTopLine").ToString)
            CRV1.ReportSource = cryRpt
            CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
            CRV1.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Half-page variant built on PrintHalf.rpt. It differs from the A4 builder in how it prepares
    ''' the GST summary and in binding the same two tables to a second pair of subreports. Both the
    ''' inner and outer Catch show the message, and the inner one handles any exception raised
    ''' inside.
    ''' </summary>
    Private Sub fnCustomHalfPrint()
        Try
            Try
                Dim sRptname As String = Application.StartupPath & "\Reports\Transaction\PrintHalf.rpt"
                Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Dim TrRow As DataRow = OtherDBModule.ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(GlobalData.CmpName, "'", "''") & "'", GlobalData.MainDBCnStr)
                ' Two-column table filled from the grouped query below. Only its columns reach the
                ' GST subreports, so IGST values are stored as ordinary GSTPer/GSTAmt rows.
                Dim GstDt As New DataTable
                GstDt.Columns.Add("GSTPer", GetType(Double))
                GstDt.Columns.Add("GSTAmt", GetType(Double))
                ' The grouping adds IGSTPer, so each distinct pair of ExpPer and IGSTPer yields
                ' its own row with doubled ExpPer/ExpAmt and summed IGSTAmt.
                Dim GstQuery As String = "Select (ExpPer*2) as GSTPer, (Sum(ExpAmt)*2) as GSTAmt,SUM(IGSTAmt) AS IGSTAmt,IGSTPer AS IGSTPer from TransactionPrintQuery where UTNO=" & GlobalData.ReturnValue & " Group By ExpPer, UTNO,IGSTPer"
                Dim TotalGstDt As DataTable
                TotalGstDt = New DataTable
                TotalGstDt = DBHandel.GridSet(GstQuery)
                Dim ICntr, iRow As Integer
                ' Each query row can add up to two rows, one for GST and one for IGST, and a side
                ' is kept only when both its rate and amount are above zero. Example: GSTPer 18,
                ' GSTAmt 90, IGSTAmt 0 adds only (18, 90). GSTPer 0, IGSTPer 12, IGSTAmt 60 adds
                ' only (12, 60).
                If TotalGstDt.Rows.Count > 0 Then
                    For iRow = 0 To TotalGstDt.Rows.Count - 1
                        If Val(TotalGstDt.Rows(iRow).Item("GSTPer").ToString()) > 0 And Val(TotalGstDt.Rows(iRow).Item("GSTAmt").ToString()) > 0 Then
                            GstDt.Rows.Add(Val(TotalGstDt.Rows(iRow).Item("GSTPer").ToString()), Val(TotalGstDt.Rows(iRow).Item("GSTAmt").ToString()))
                        End If
                        If Val(TotalGstDt.Rows(iRow).Item("IGSTAmt").ToString()) > 0 And Val(TotalGstDt.Rows(iRow).Item("IGSTPer").ToString()) > 0 Then
                            GstDt.Rows.Add(Val(TotalGstDt.Rows(iRow).Item("IGSTPer").ToString()), Val(TotalGstDt.Rows(iRow).Item("IGSTAmt").ToString()))
                        End If
                    Next
                End If
                cryRpt.Load(sRptname)

                Dim SQuery As String = "Select * from TransactionPrintQuery where UTNO=" & GlobalData.ReturnValue
                Dim TransactionDt As DataTable
                TransactionDt = New DataTable
                TransactionDt = DBHandel.GridSet(SQuery)
                ' Row 0 must exist; an empty item query throws here and is reported by the inner
                ' Catch.
                Dim TrType As String = TransactionDt.Rows(0).Item("Tr_Type").ToString()
                Dim TaxDisDt As New DataTable
                Dim TaxDisRow As DataRow
                Dim bMastRow As DataRow
                bMastRow = DBHandel.ViewRecord("Select * from TransactionMast where UTNO=" & GlobalData.ReturnValue)
                TaxDisDt.Columns.Add("SrNo", GetType(Integer))
                TaxDisDt.Columns.Add("Particular")
                TaxDisDt.Columns.Add("Amount", GetType(Double))
                TaxDisDt.Columns.Add("FType")

                ' Same ordered summary construction as the other builders, starting the counter at
                ' 1.
                ICntr = 1
                TaxDisRow = TaxDisDt.NewRow
                TaxDisRow.Item("SrNo") = ICntr
                TaxDisRow.Item("Particular") = "Taxable Amount"
                TaxDisRow.Item("Amount") = bMastRow.Item("TaxableAmt")
                TaxDisRow.Item("FType") = "Total"
                TaxDisDt.Rows.Add(TaxDisRow)

                ICntr = ICntr + 1
                TaxDisRow = TaxDisDt.NewRow
                TaxDisRow.Item("SrNo") = ICntr
                TaxDisRow.Item("Particular") = "Total GST Amount"
                TaxDisRow.Item("Amount") = bMastRow.Item("TotalGstAmt")
                TaxDisRow.Item("FType") = "Net"
                TaxDisDt.Rows.Add(TaxDisRow)

                ICntr = ICntr + 1
                Dim TaxDisDt3 As DataTable
                Dim TaxDisRow3 As DataRow
                SQuery = "Select * from TransactionTaxes where UTNO=" & GlobalData.ReturnValue & " and TaxDis='DIS' Order By SrNo"
                TaxDisDt3 = DBHandel.GridSet(SQuery)
                For iRow = 0 To TaxDisDt3.Rows.Count - 1
                    TaxDisRow3 = TaxDisDt3.Rows(iRow)
                    TaxDisRow = TaxDisDt.NewRow
                    TaxDisRow.Item("SrNo") = ICntr
                    TaxDisRow.Item("Particular") = TaxDisRow3.Item("Particular") & " (" & TaxDisRow3.Item("PM") & TaxDisRow3.Item("Per") & "%)"
                    TaxDisRow.Item("Amount") = TaxDisRow3.Item("Amount")
                    TaxDisRow.Item("FType") = "Discount"
                    TaxDisDt.Rows.Add(TaxDisRow)
                    ICntr = ICntr + 1
                Next

                SQuery = "Select * from TransactionTaxes where UTNO=" & GlobalData.ReturnValue & " and TaxDis='TAX' Order By SrNo"
                TaxDisDt3 = DBHandel.GridSet(SQuery)
                For iRow = 0 To TaxDisDt3.Rows.Count - 1
                    TaxDisRow3 = TaxDisDt3.Rows(iRow)
                    TaxDisRow = TaxDisDt.NewRow
                    TaxDisRow.Item("SrNo") = ICntr
                    TaxDisRow.Item("Particular") = TaxDisRow3.Item("Particular") & " (" & TaxDisRow3.Item("PM") & TaxDisRow3.Item("Per") & "%)"
                    TaxDisRow.Item("Amount") = TaxDisRow3.Item("Amount")
                    TaxDisRow.Item("FType") = "TAX"
                    TaxDisDt.Rows.Add(TaxDisRow)
                    ICntr = ICntr + 1
                Next

                TaxDisRow = TaxDisDt.NewRow
                TaxDisRow.Item("SrNo") = ICntr
                TaxDisRow.Item("Particular") = "Round Off"
                TaxDisRow.Item("Amount") = bMastRow.Item("RoundOff")
                TaxDisRow.Item("FType") = "RoundOff"
                TaxDisDt.Rows.Add(TaxDisRow)

                ICntr = ICntr + 1
                TaxDisRow = TaxDisDt.NewRow
                TaxDisRow.Item("SrNo") = ICntr
                TaxDisRow.Item("Particular") = "Gross Amount"
                TaxDisRow.Item("Amount") = bMastRow.Item("GrossAmount")
                TaxDisRow.Item("FType") = "Gross"
                TaxDisDt.Rows.Add(TaxDisRow)

                ICntr = ICntr + 1
                ' Logo copied onto each item row for the main report's image field.
                TransactionDt.Columns.Add("CompanyLogo", System.Type.GetType("System.Byte[]"))
                For iRow = 0 To TransactionDt.Rows.Count - 1
                    TransactionDt.Rows(iRow).Item("CompanyLogo") = TrRow.Item("Logo")
                Next
                cryRpt.SetDataSource(TransactionDt)
                cryRpt.Subreports("TaxDis").SetDataSource(TaxDisDt)
                ' The same filtered GST table and the same discount/tax table feed both subreport
                ' pairs, so both copies show identical figures.
                cryRpt.Subreports("GSTSummary.rpt").SetDataSource(GstDt)
                cryRpt.Subreports("TaxDis2").SetDataSource(TaxDisDt)
                cryRpt.Subreports("GSTSummary2").SetDataSource(GstDt)
                ' Parameters match the A4 builder, so PrintHalf.rpt must declare the same names.
                cryRpt.SetParameterValue("TxtRptTitle", TrType & " (" & TransactionDt.Rows(0).Item("ItemType").ToString & ")")
                cryRpt.SetParameterValue("TxtFirmName", TrRow.Item("CmpName").ToString)
                cryRpt.SetParameterValue("TxtAdd1", TrRow.Item("Address1").ToString)
                cryRpt.SetParameterValue("TxtAdd2", TrRow.Item("Address2").ToString)
                cryRpt.SetParameterValue("TxtAdd3", TrRow.Item("Address3").ToString)
                cryRpt.SetParameterValue("TxtAdd4", TrRow.Item("Address4").ToString)
                cryRpt.SetParameterValue("TxtAdd5", TrRow.Item("Address5").ToString)
                cryRpt.SetParameterValue("TxtLicenNo", TrRow.Item("LicenNos").ToString)
                cryRpt.SetParameterValue("TxtDeclearation", TrRow.Item("Declearation").ToString)
                cryRpt.SetParameterValue("TxtForSign", TrRow.Item("ForSign").ToString)
                cryRpt.SetParameterValue("Terms", TrRow.Item("Terms").ToString)
                cryRpt.SetParameterValue("TopLine", TrRow.Item("BillTopLine").ToString)
                CRV1.ReportSource = cryRpt
                CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
                CRV1.Show()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up a named object in OB's definition and casts it to a field object. An unknown name
    ''' throws, and a name belonging to another object type fails the cast.
    ''' </summary>
    Private Function ConvertCrystalFiledObject(ByVal sTextObjectName As String) As CrystalDecisions.CrystalReports.Engine.FieldObject
        Return CType(OB.ReportDefinition.ReportObjects(sTextObjectName), FieldObject)
    End Function
    ''' <summary>
    ''' Same lookup as above but casting to a text object. ExitingPrint calls both helpers only
    ''' after checking ObjType, and both read OB, not the file-based reports.
    ''' </summary>
    Private Function ConvertCrystalTextObject(ByVal sTextObjectName As String) As CrystalDecisions.CrystalReports.Engine.TextObject
        Return CType(OB.ReportDefinition.ReportObjects(sTextObjectName), TextObject)
    End Function
End Class
