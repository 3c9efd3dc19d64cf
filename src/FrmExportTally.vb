' Exports the application's database to XML import files. One handler writes master records:
' units, stock groups, stock items, account groups and ledgers. The other writes sales, purchase,
' receipt and payment vouchers. Each handler asks for a path through SaveFileDialog1 and opens one
' StreamWriter on it. It then writes the ENVELOPE, HEADER, BODY, IMPORTDATA and REQUESTDATA
' wrapper, adds the content, and closes the wrapper in reverse order. The voucher handler passes
' its single writer to SaleExport, PurchaseExport, ReceiptExport and PaymentExport in turn, and
' each appends only complete TALLYMESSAGE blocks, so the shared wrapper stays balanced. Wherever a
' DR or CR column is read, a debit is written negated and a credit is written as is.
Imports System.IO
Imports HPLib
Public Class FrmExportTally

    ''' <summary>
    ''' Builds the master-data file. It writes five sections in a fixed order: units, stock groups,
    ''' stock items, account groups, then ledgers. Each section reads a whole table through
    ''' DBHandel.GridSet and writes one TALLYMESSAGE block per row.
    ''' </summary>
    Private Sub BtnMasterExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMasterExport.Click
        ' Disabled before the dialog opens. Nothing in this handler turns it back on.
        BtnMasterExport.Enabled = False
        SaveFileDialog1.ShowDialog()

        ' Writing starts only when the dialog leaves a non-empty file name.
        If SaveFileDialog1.FileName <> "" Then

            ' This StreamWriter constructor replaces any existing file at the chosen path. The
            ' writer is closed only after the final </ENVELOPE> line, so every section below
            ' writes into the same open stream.
            Dim ObjWriter As New System.IO.StreamWriter(SaveFileDialog1.FileName)

            ' The opening tags here must be matched by the four closing lines after the ledger
            ' section. Any section added later has to go between REQUESTDATA's opening and closing
            ' tags.
            ObjWriter.WriteLine("<ENVELOPE>")
            ObjWriter.WriteLine("<HEADER>")
            ObjWriter.WriteLine("<TALLYREQUEST>Import Data</TALLYREQUEST>")
            ObjWriter.WriteLine("</HEADER>")
            ObjWriter.WriteLine("<BODY>")
            ObjWriter.WriteLine("<IMPORTDATA>")
            ObjWriter.WriteLine("<REQUESTDESC>")
            ObjWriter.WriteLine("<REPORTNAME>All Masters</REPORTNAME>")
            ObjWriter.WriteLine("<STATICVARIABLES>")
            ' The company name in this header is fixed text and is not read from the database.
            ObjWriter.WriteLine("<SVCURRENTCOMPANY>Sample Company</SVCURRENTCOMPANY>")
            ObjWriter.WriteLine("</STATICVARIABLES>")
            ObjWriter.WriteLine("</REQUESTDESC>")
            ObjWriter.WriteLine("<REQUESTDATA>")

            ' i and T are reused by every section. T is replaced by each new GridSet result before
            ' its loop starts.
            Dim i As Integer
            Dim T As DataTable

            'Unit Master
            T = DBHandel.GridSet("Select * from UnitMast")
            ' Units come from the first column of each UnitMast row, so the unit name must be the
            ' first column returned by Select *. An empty table writes no unit blocks and the
            ' export continues.
            For i = 0 To T.Rows.Count - 1
                ObjWriter.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")
                ' A bare ampersand is not allowed in XML text or attributes, so "&" is replaced by
                ' "and". For example, "Box & Pack" becomes "Box and Pack". The NAME attribute and
                ' the Name element get the same converted value.
                ObjWriter.WriteLine(" <Unit NAME=""" + T.Rows(i)(0).ToString.Replace("&", "and") + """ RESERVEDNAME="""">")
                ObjWriter.WriteLine("  <Name>" + T.Rows(i)(0).ToString.Replace("&", "and") + "</Name>")
                ObjWriter.WriteLine("    <IsSimpleUnit>Yes</IsSimpleUnit>")
                ObjWriter.WriteLine("</Unit>")
                ObjWriter.WriteLine("</TALLYMESSAGE>")
            Next

            'Item Group Master
            T = DBHandel.GridSet("Select * from ItemTypeMast")
            ' Stock groups come from the first column of ItemTypeMast. The empty Parent element
            ' leaves each group without a parent, and every stock flag in the block is fixed to
            ' No.
            For i = 0 To T.Rows.Count - 1
                ObjWriter.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")
                ObjWriter.WriteLine("<StockGroup NAME=""" + T.Rows(i)(0).ToString.Replace("&", "and") + """ RESERVEDNAME="""">")
                ObjWriter.WriteLine("<Parent />")
                ObjWriter.WriteLine("<BaseUnits />")
                ObjWriter.WriteLine("<AdditionalUnits />")
                ObjWriter.WriteLine("<IsBatchWiseOn>No</IsBatchWiseOn>")
                ObjWriter.WriteLine("<IsPerishableOn>No</IsPerishableOn>")
                ObjWriter.WriteLine("<IsAddable>No</IsAddable>")
                ObjWriter.WriteLine("<IgnorePhysicalDifference>No</IgnorePhysicalDifference>")
                ObjWriter.WriteLine("<IgnoreNegativeStock>No</IgnoreNegativeStock>")
                ObjWriter.WriteLine("<TreatSalesasManufactured>No</TreatSalesasManufactured>")
                ObjWriter.WriteLine("<TreatPurchasesasConsumed>No</TreatPurchasesasConsumed>")
                ObjWriter.WriteLine("<TreatRejectsasScrap>No</TreatRejectsasScrap>")
                ObjWriter.WriteLine("<HasMfgDate>No</HasMfgDate>")
                ObjWriter.WriteLine("<AllowUseofExpiredItems>No</AllowUseofExpiredItems>")
                ObjWriter.WriteLine("<IgnoreBatches>No</IgnoreBatches>")
                ObjWriter.WriteLine("<IgnoreGodowns>No</IgnoreGodowns>")
                ' LanguageName.LIST repeats the group's converted name as its listed name, so the
                ' name must match the NAME attribute above.
                ObjWriter.WriteLine("<LanguageName.LIST>")
                ObjWriter.WriteLine("<Name.LIST>")
                ObjWriter.WriteLine("<Name>" + T.Rows(i)(0).ToString.Replace("&", "and") + "</Name>")
                ObjWriter.WriteLine("</Name.LIST>")
                ObjWriter.WriteLine("<LanguageId>1033</LanguageId>")
                ObjWriter.WriteLine("</LanguageName.LIST>")

                ObjWriter.WriteLine("</StockGroup>")
                ObjWriter.WriteLine("</TALLYMESSAGE>")
            Next

            'Item Master

            T = DBHandel.GridSet("Select * from ItemMast")
            ' Items are written after units and groups. Their Parent comes from Item_Type and
            ' their BaseUnits from Unit, so names written earlier in the file are referenced again
            ' here. The references only line up if those columns hold the same text that UnitMast
            ' and ItemTypeMast put in their first columns, after the same "&" replacement.
            For i = 0 To T.Rows.Count - 1

                ObjWriter.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")
                ' Items are read by column name rather than by position, unlike the unit and group
                ' sections.
                ObjWriter.WriteLine("<StockItem NAME=""" + T.Rows(i).Item("Item_Name").ToString.Replace("&", "and") + """ RESERVEDNAME="""">")
                ObjWriter.WriteLine("<Parent>" + T.Rows(i).Item("Item_Type").ToString.Replace("&", "and") + "</Parent>")
                ObjWriter.WriteLine("<Category />")
                ObjWriter.WriteLine("<TaxClassificationName />")
                ' Costing and valuation methods are the same fixed text for every item.
                ObjWriter.WriteLine("<CostingMethod>Avg. Cost</CostingMethod>")
                ObjWriter.WriteLine("<ValuationMethod>Avg. Price</ValuationMethod>")
                ObjWriter.WriteLine("<BaseUnits>" + T.Rows(i).Item("Unit").ToString.Replace("&", "and") + "</BaseUnits>")
                ObjWriter.WriteLine("<AdditionalUnits />")
                ObjWriter.WriteLine("<ExciseItemClassification>Default</ExciseItemClassification>")
                ObjWriter.WriteLine("<IsCostCentresOn>No</IsCostCentresOn>")
                ObjWriter.WriteLine("<IsBatchWiseOn>No</IsBatchWiseOn>")
                ObjWriter.WriteLine("<IsPerishableOn>No</IsPerishableOn>")
                ObjWriter.WriteLine("<IgnorePhysicalDifference>No</IgnorePhysicalDifference>")
                ObjWriter.WriteLine("<IgnoreNegativeStock>No</IgnoreNegativeStock>")
                ObjWriter.WriteLine("<TreatSalesasManufactured>No</TreatSalesasManufactured>")
                ObjWriter.WriteLine("<TreatPurchasesasConsumed>No</TreatPurchasesasConsumed>")
                ObjWriter.WriteLine("<TreatRejectsasScrap>No</TreatRejectsasScrap>")
                ObjWriter.WriteLine("<HasMfgDate>No</HasMfgDate>")
                ObjWriter.WriteLine("<AllowUseofExpiredItems>No</AllowUseofExpiredItems>")
                ObjWriter.WriteLine("<IgnoreBatches>No</IgnoreBatches>")
                ObjWriter.WriteLine("<IgnoreGodowns>No</IgnoreGodowns>")
                ObjWriter.WriteLine("<ExcludeJrnlForValuation>No</ExcludeJrnlForValuation>")
                ObjWriter.WriteLine("<IsMRPInclOfTax>No</IsMRPInclOfTax>")
                ObjWriter.WriteLine("<ReOrderAsHigher>No</ReOrderAsHigher>")
                ObjWriter.WriteLine("<MinOrderAsHigher>No</MinOrderAsHigher>")
                ObjWriter.WriteLine("<Denominator>1</Denominator>")
                ' Val reads the leading number of the text, and CStr turns it back into text. For
                ' example, "12.5" gives "12.5", "5" gives "5", and an empty or null Vat_in_Per
                ' gives "0" instead of failing.
                ObjWriter.WriteLine("<RateofVAT>" + CStr(Val(T.Rows(i).Item("Vat_in_Per").ToString)) + "</RateofVAT>")
                ObjWriter.WriteLine("<LanguageName.LIST>")
                ObjWriter.WriteLine("<Name.LIST>")
                ObjWriter.WriteLine("<Name>" + T.Rows(i).Item("Item_Name").ToString.Replace("&", "and") + "</Name>")
                ObjWriter.WriteLine("</Name.LIST>")
                ObjWriter.WriteLine("<LanguageId>1033</LanguageId>")
                ObjWriter.WriteLine("</LanguageName.LIST>")
                ObjWriter.WriteLine("<AdditionalLedgers.LIST />")
                ObjWriter.WriteLine("</StockItem>")
                ObjWriter.WriteLine("</TALLYMESSAGE>")

            Next
            'Account Group Master

            T = DBHandel.GridSet("Select * from AcGroupMaster")
            ' Account groups take Group_Name as their name and Under as their PARENT. Both get the
            ' same "&" replacement, so a parent's name matches how that group was written when it
            ' appears as its own row.
            For i = 0 To T.Rows.Count - 1
                ObjWriter.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")

                ObjWriter.WriteLine("<GROUP NAME=""" + T.Rows(i).Item("Group_Name").ToString.Replace("&", "and") + """ RESERVEDNAME="""">")
                ObjWriter.WriteLine("<PARENT>" + T.Rows(i).Item("Under").ToString.Replace("&", "and") + "</PARENT>")
                ObjWriter.WriteLine("<GRPDEBITPARENT/>")
                ObjWriter.WriteLine("<GRPCREDITPARENT/>")
                ObjWriter.WriteLine("<ISBILLWISEON>No</ISBILLWISEON>")
                ObjWriter.WriteLine("<ISCOSTCENTRESON>No</ISCOSTCENTRESON>")
                ObjWriter.WriteLine("<ISADDABLE>No</ISADDABLE>")
                ObjWriter.WriteLine("<ISSUBLEDGER>No</ISSUBLEDGER>")
                ObjWriter.WriteLine("<ISREVENUE>No</ISREVENUE>")
                ObjWriter.WriteLine("<AFFECTSGROSSPROFIT>No</AFFECTSGROSSPROFIT>")
                ' Every account group is written with the same fixed flags, including
                ' ISDEEMEDPOSITIVE Yes and TRACKNEGATIVEBALANCES Yes. No column in AcGroupMaster
                ' changes them.
                ObjWriter.WriteLine("<ISDEEMEDPOSITIVE>Yes</ISDEEMEDPOSITIVE>")
                ObjWriter.WriteLine("<TRACKNEGATIVEBALANCES>Yes</TRACKNEGATIVEBALANCES>")
                ObjWriter.WriteLine("<ISCONDENSED>No</ISCONDENSED>")
                ObjWriter.WriteLine("<AFFECTSSTOCK>No</AFFECTSSTOCK>")
                ObjWriter.WriteLine("<ISGROUPFORLOANRCPT>No</ISGROUPFORLOANRCPT>")
                ObjWriter.WriteLine("<ISGROUPFORLOANPYMNT>No</ISGROUPFORLOANPYMNT>")
                ' SORTPOSITION is the same fixed value for every group, so all groups share one
                ' sort position.
                ObjWriter.WriteLine("<SORTPOSITION> 210</SORTPOSITION>")
                ObjWriter.WriteLine("<LANGUAGENAME.LIST>")
                ObjWriter.WriteLine("<NAME.LIST TYPE=""String"">")
                ObjWriter.WriteLine("<NAME>" + T.Rows(i).Item("Group_Name").ToString.Replace("&", "and") + "</NAME>")
                ObjWriter.WriteLine("</NAME.LIST>")
                ObjWriter.WriteLine("<LANGUAGEID> 1033</LANGUAGEID>")
                ObjWriter.WriteLine("</LANGUAGENAME.LIST>")
                ' The empty .LIST elements are written as placeholders with whitespace only.
                ObjWriter.WriteLine("<XBRLDETAIL.LIST>      </XBRLDETAIL.LIST>")
                ObjWriter.WriteLine("<AUDITDETAILS.LIST>      </AUDITDETAILS.LIST>")
                ObjWriter.WriteLine("<SCHVIDETAILS.LIST>      </SCHVIDETAILS.LIST>")
                ObjWriter.WriteLine("</GROUP>")
                ObjWriter.WriteLine("</TALLYMESSAGE>")

            Next
            'Ledger Master
            T = DBHandel.GridSet("Select * from AcMaster")
            ' Ledgers take Account_Name as their name and Under as their PARENT. Ledgers come
            ' last, after the account groups their PARENT values name.
            For i = 0 To T.Rows.Count - 1
                ObjWriter.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")
                ObjWriter.WriteLine("<LEDGER NAME=""" + T.Rows(i).Item("Account_Name").ToString.Replace("&", "and") + """ RESERVEDNAME="""">")
                ObjWriter.WriteLine("<PARENT>" + T.Rows(i).Item("Under").ToString.Replace("&", "and") + "</PARENT>")
                ObjWriter.WriteLine("<TAXCLASSIFICATIONNAME/>")
                ObjWriter.WriteLine("<TAXTYPE>Others</TAXTYPE>")
                ObjWriter.WriteLine("<GSTTYPE/>")
                ObjWriter.WriteLine("<APPROPRIATEFOR/>")
                ObjWriter.WriteLine("<SERVICECATEGORY/>")
                ObjWriter.WriteLine("<EXCISELEDGERCLASSIFICATION/>")
                ObjWriter.WriteLine("<EXCISEDUTYTYPE/>")
                ObjWriter.WriteLine("<EXCISENATUREOFPURCHASE/>")
                ObjWriter.WriteLine("<LEDGERFBTCATEGORY/>")
                ObjWriter.WriteLine("<ISBILLWISEON>No</ISBILLWISEON>")
                ObjWriter.WriteLine("<ISCOSTCENTRESON>No</ISCOSTCENTRESON>")
                ObjWriter.WriteLine("<ISINTERESTON>No</ISINTERESTON>")
                ObjWriter.WriteLine("<ALLOWINMOBILE>No</ALLOWINMOBILE>")
                ObjWriter.WriteLine("<ISCOSTTRACKINGON>No</ISCOSTTRACKINGON>")
                ObjWriter.WriteLine("<ISCONDENSED>No</ISCONDENSED>")
                ' AFFECTSSTOCK is Yes only for the two ledgers whose Ac_ID equals SaleAc or
                ' PurcAc; every other ledger gets No. VB's Or evaluates both comparisons.
                If T.Rows(i).Item("Ac_ID") = SaleAc Or T.Rows(i).Item("Ac_ID") = PurcAc Then
                    ObjWriter.WriteLine("<AFFECTSSTOCK>Yes</AFFECTSSTOCK>")
                Else
                    ObjWriter.WriteLine("<AFFECTSSTOCK>No</AFFECTSSTOCK>")
                End If
                ObjWriter.WriteLine("<FORPAYROLL>No</FORPAYROLL>")
                ObjWriter.WriteLine("<ISABCENABLED>No</ISABCENABLED>")
                ObjWriter.WriteLine("<INTERESTONBILLWISE>No</INTERESTONBILLWISE>")
                ObjWriter.WriteLine("<OVERRIDEINTEREST>No</OVERRIDEINTEREST>")
                ObjWriter.WriteLine("<OVERRIDEADVINTEREST>No</OVERRIDEADVINTEREST>")
                ObjWriter.WriteLine("<USEFORVAT>No</USEFORVAT>")
                ObjWriter.WriteLine("<IGNORETDSEXEMPT>No</IGNORETDSEXEMPT>")
                ObjWriter.WriteLine("<ISTCSAPPLICABLE>No</ISTCSAPPLICABLE>")
                ObjWriter.WriteLine("<ISTDSAPPLICABLE>No</ISTDSAPPLICABLE>")
                ObjWriter.WriteLine("<ISFBTAPPLICABLE>No</ISFBTAPPLICABLE>")
                ObjWriter.WriteLine("<ISGSTAPPLICABLE>No</ISGSTAPPLICABLE>")
                ObjWriter.WriteLine("<ISEXCISEAPPLICABLE>No</ISEXCISEAPPLICABLE>")
                ObjWriter.WriteLine("<ISTDSEXPENSE>No</ISTDSEXPENSE>")
                ObjWriter.WriteLine("<ISEDLIAPPLICABLE>No</ISEDLIAPPLICABLE>")
                ObjWriter.WriteLine("<ISRELATEDPARTY>No</ISRELATEDPARTY>")
                ObjWriter.WriteLine("<USEFORESIELIGIBILITY>No</USEFORESIELIGIBILITY>")
                ObjWriter.WriteLine("<SHOWINPAYSLIP>No</SHOWINPAYSLIP>")
                ObjWriter.WriteLine("<USEFORGRATUITY>No</USEFORGRATUITY>")
                ObjWriter.WriteLine("<ISTDSPROJECTED>No</ISTDSPROJECTED>")
                ObjWriter.WriteLine("<FORSERVICETAX>No</FORSERVICETAX>")
                ObjWriter.WriteLine("<ISINPUTCREDIT>No</ISINPUTCREDIT>")
                ObjWriter.WriteLine("<ISEXEMPTED>No</ISEXEMPTED>")
                ObjWriter.WriteLine("<ISABATEMENTAPPLICABLE>No</ISABATEMENTAPPLICABLE>")
                ObjWriter.WriteLine("<ISSTXPARTY>No</ISSTXPARTY>")
                ObjWriter.WriteLine("<ISSTXNONREALIZEDTYPE>No</ISSTXNONREALIZEDTYPE>")
                ObjWriter.WriteLine("<TDSDEDUCTEEISSPECIALRATE>No</TDSDEDUCTEEISSPECIALRATE>")
                ObjWriter.WriteLine("<AUDITED>No</AUDITED>")
                ' As with groups, the sort position is one fixed value for all ledgers.
                ObjWriter.WriteLine("<SORTPOSITION> 1000</SORTPOSITION>")
                ObjWriter.WriteLine("<LANGUAGENAME.LIST>")
                ObjWriter.WriteLine("<NAME.LIST TYPE=""String"">")
                ObjWriter.WriteLine("<NAME>" + T.Rows(i).Item("Account_Name").ToString.Replace("&", "and") + "</NAME>")
                ObjWriter.WriteLine("</NAME.LIST>")
                ObjWriter.WriteLine("<LANGUAGEID> 1033</LANGUAGEID>")
                ObjWriter.WriteLine("</LANGUAGENAME.LIST>")
                ObjWriter.WriteLine("<XBRLDETAIL.LIST>      </XBRLDETAIL.LIST>")
                ObjWriter.WriteLine("<AUDITDETAILS.LIST>      </AUDITDETAILS.LIST>")
                ObjWriter.WriteLine("<SCHVIDETAILS.LIST>      </SCHVIDETAILS.LIST>")
                ObjWriter.WriteLine("<SLABPERIOD.LIST>      </SLABPERIOD.LIST>")
                ObjWriter.WriteLine("<GRATUITYPERIOD.LIST>      </GRATUITYPERIOD.LIST>")
                ObjWriter.WriteLine("<ADDITIONALCOMPUTATIONS.LIST>      </ADDITIONALCOMPUTATIONS.LIST>")
                ObjWriter.WriteLine("<BANKALLOCATIONS.LIST>      </BANKALLOCATIONS.LIST>")
                ObjWriter.WriteLine("<PAYMENTDETAILS.LIST>      </PAYMENTDETAILS.LIST>")
                ObjWriter.WriteLine("<BANKEXPORTFORMATS.LIST>      </BANKEXPORTFORMATS.LIST>")
                ObjWriter.WriteLine("<BILLALLOCATIONS.LIST>      </BILLALLOCATIONS.LIST>")
                ObjWriter.WriteLine("<INTERESTCOLLECTION.LIST>      </INTERESTCOLLECTION.LIST>")
                ObjWriter.WriteLine("<LEDGERCLOSINGVALUES.LIST>      </LEDGERCLOSINGVALUES.LIST>")
                ObjWriter.WriteLine("<LEDGERAUDITCLASS.LIST>      </LEDGERAUDITCLASS.LIST>")
                ObjWriter.WriteLine("<OLDAUDITENTRIES.LIST>      </OLDAUDITENTRIES.LIST>")
                ObjWriter.WriteLine("<TDSEXEMPTIONRULES.LIST>      </TDSEXEMPTIONRULES.LIST>")
                ObjWriter.WriteLine("<DEDUCTINSAMEVCHRULES.LIST>      </DEDUCTINSAMEVCHRULES.LIST>")
                ObjWriter.WriteLine("<LOWERDEDUCTION.LIST>      </LOWERDEDUCTION.LIST>")
                ObjWriter.WriteLine("<STXABATEMENTDETAILS.LIST>      </STXABATEMENTDETAILS.LIST>")
                ObjWriter.WriteLine("<LEDMULTIADDRESSLIST.LIST>      </LEDMULTIADDRESSLIST.LIST>")
                ObjWriter.WriteLine("<STXTAXDETAILS.LIST>      </STXTAXDETAILS.LIST>")
                ObjWriter.WriteLine("<CHEQUERANGE.LIST>      </CHEQUERANGE.LIST>")
                ObjWriter.WriteLine("<DEFAULTVCHCHEQUEDETAILS.LIST>      </DEFAULTVCHCHEQUEDETAILS.LIST>")
                ObjWriter.WriteLine("<ACCOUNTAUDITENTRIES.LIST>      </ACCOUNTAUDITENTRIES.LIST>")
                ObjWriter.WriteLine("<AUDITENTRIES.LIST>      </AUDITENTRIES.LIST>")
                ObjWriter.WriteLine("<BRSIMPORTEDINFO.LIST>      </BRSIMPORTEDINFO.LIST>")
                ObjWriter.WriteLine("<AUTOBRSCONFIGS.LIST>      </AUTOBRSCONFIGS.LIST>")
                ObjWriter.WriteLine("<BANKURENTRIES.LIST>      </BANKURENTRIES.LIST>")
                ObjWriter.WriteLine("<DEFAULTCHEQUEDETAILS.LIST>      </DEFAULTCHEQUEDETAILS.LIST>")
                ObjWriter.WriteLine("<DEFAULTOPENINGCHEQUEDETAILS.LIST>      </DEFAULTOPENINGCHEQUEDETAILS.LIST>")
                ObjWriter.WriteLine("</LEDGER>")
                ObjWriter.WriteLine("</TALLYMESSAGE>")
            Next

            ' These close the tags opened before the unit section, in reverse order.
            ObjWriter.WriteLine("</REQUESTDATA>")
            ObjWriter.WriteLine("</IMPORTDATA>")
            ObjWriter.WriteLine("</BODY>")
            ObjWriter.WriteLine("</ENVELOPE>")

            ' Closing flushes and releases the file. The handler shows no message after the master
            ' export.
            ObjWriter.Close()

        End If
    End Sub

    ''' <summary>
    ''' Builds the voucher file. It writes the same wrapper as the master export, hands the open
    ''' writer to the four voucher writers in turn, then closes the wrapper and the file.
    ''' </summary>
    Private Sub BtnTrExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTrExport.Click
        ' As with the master button, nothing in this handler re-enables the button.
        BtnTrExport.Enabled = False
        SaveFileDialog1.ShowDialog()

        If SaveFileDialog1.FileName <> "" Then

            Dim ObjWriter As New System.IO.StreamWriter(SaveFileDialog1.FileName)
            ' The header matches the master export except that no STATICVARIABLES block is
            ' written, so no current company is named.
            ObjWriter.WriteLine("<ENVELOPE>")
            ObjWriter.WriteLine("<HEADER>")
            ObjWriter.WriteLine("<TALLYREQUEST>Import Data</TALLYREQUEST>")
            ObjWriter.WriteLine("</HEADER>")
            ObjWriter.WriteLine("<BODY>")
            ObjWriter.WriteLine("<IMPORTDATA>")
            ObjWriter.WriteLine("<REQUESTDESC>")
            ObjWriter.WriteLine("<REPORTNAME>All Masters</REPORTNAME>")
            ObjWriter.WriteLine("</REQUESTDESC>")
            ObjWriter.WriteLine("<REQUESTDATA>")

            ' Sales, then purchases, then receipts, then payments. Each call only appends blocks
            ' to OB and neither opens nor closes the stream, so the order here is the order of
            ' vouchers in the file.
            SaleExport(ObjWriter)
            PurchaseExport(ObjWriter)
            ReceiptExport(ObjWriter)
            PaymentExport(ObjWriter)

            ObjWriter.WriteLine("</REQUESTDATA>")
            ObjWriter.WriteLine("</IMPORTDATA>")
            ObjWriter.WriteLine("</BODY>")
            ObjWriter.WriteLine("</ENVELOPE>")

            ObjWriter.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes one Sales voucher per cash or credit sale in TransactionMast. Each voucher has a
    ''' party ledger line, one inventory entry per TransactionDetail row, and one ledger line for
    ''' each other posting of the sale. The caller owns OB and closes it afterwards.
    ''' </summary>
    Private Sub SaleExport(ByVal OB As StreamWriter)
        Dim T As DataTable, BB As DataTable, JJ As DataTable
        Dim i As Integer, j As Integer, Amt As Double
        Dim DRow As DataRow, ItemName As String, ItemUnit As String


        ' Cash Sale and Credit Sale rows are exported the same way. Only the Tr_Type filter
        ' separates them from purchases.
        T = DBHandel.GridSet("Select * from TransactionMast where (Tr_Type='Cash Sale' or Tr_Type='Credit Sale')")
        For i = 0 To T.Rows.Count - 1
            OB.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")
            ' UTNO is used for both REMOTEID and GUID, so each voucher is identified by the
            ' transaction number.
            OB.WriteLine("<VOUCHER REMOTEID=""" & T.Rows(i).Item("UTNO") & """ VCHTYPE=""Sales"" ACTION=""Create"">")
            OB.WriteLine("<ISOPTIONAL>No</ISOPTIONAL>")
            OB.WriteLine("<USEFORGAINLOSS>No</USEFORGAINLOSS>")
            OB.WriteLine("<USEFORCOMPOUND>No</USEFORCOMPOUND>")
            OB.WriteLine("<VOUCHERTYPENAME>Sales</VOUCHERTYPENAME>")
            ' Dates are written as a four-digit year, two-digit month and two-digit day with no
            ' separators. DATE and EFFECTIVEDATE both come from TrDate.
            OB.WriteLine("<DATE>" + Format(T.Rows(i).Item("TrDate"), "yyyyMMdd") + "</DATE>")
            OB.WriteLine("<EFFECTIVEDATE>" + Format(T.Rows(i).Item("TrDate"), "yyyyMMdd") + "</EFFECTIVEDATE>")
            OB.WriteLine("<ISCANCELLED>No</ISCANCELLED>")
            OB.WriteLine("<USETRACKINGNUMBER>No</USETRACKINGNUMBER>")
            OB.WriteLine("<ISPOSTDATED>No</ISPOSTDATED>")
            OB.WriteLine("<ISINVOICE>Yes</ISINVOICE>")
            OB.WriteLine("<DIFFACTUALQTY>No</DIFFACTUALQTY>")
            OB.WriteLine("<ASPAYSLIP>No</ASPAYSLIP>")
            OB.WriteLine("<GUID>" & T.Rows(i).Item("UTNO") & "</GUID>")
            ' The reference joins a fixed prefix with RefNO. For example, RefNO 45 gives
            ' "Sales-45".
            OB.WriteLine("<REFERENCE>Sales-" & T.Rows(i).Item("RefNO") & "</REFERENCE>")
            'Party Name And Amount
            Dim Pty As String
            ' The party name is looked up in AcMaster by the transaction's Ac_ID. It is used for
            ' PARTYLEDGERNAME and again for the first ledger line.
            Pty = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & T.Rows(i).Item("Ac_ID") & "")
            OB.WriteLine("<PARTYLEDGERNAME>" + Pty + "</PARTYLEDGERNAME>")
            OB.WriteLine("<NARRATION/>")
            OB.WriteLine("<LEDGERENTRIES.LIST>")
            OB.WriteLine("<REMOVEZEROENTRIES>No</REMOVEZEROENTRIES>")
            OB.WriteLine("<ISDEEMEDPOSITIVE>Yes</ISDEEMEDPOSITIVE>")
            OB.WriteLine("<LEDGERFROMITEM>No</LEDGERFROMITEM>")
            OB.WriteLine("<LEDGERNAME>" + Pty + "</LEDGERNAME>")
            ' Finds the party's own posting for this sale in LedgerQuery, matched on RefNO = UTNO,
            ' the sale entry types and the party's Ac_ID. The returned row is null-checked before
            ' DR or CR is read.
            DRow = DBHandel.ViewRecord("Select DR,CR from LedgerQuery where RefNO=" & T.Rows(i).Item("UTNO") & " and (EntryType='Cash Sale' or EntryType='Credit Sale') and Ac_ID=" & T.Rows(i).Item("Ac_ID") & "")
            ' Amt is declared outside the loop, so it is reset for each voucher. When no posting
            ' row is found, the party line is written with 0.00.
            Amt = 0.0
            If Not IsNothing(DRow) Then
                ' A non-zero debit wins and is negated; otherwise the credit is used. For example,
                ' DR 500 and CR 0 give -500, while DR 0 and CR 500 give 500.
                If Val(DRow("DR").ToString) <> 0.0 Then
                    Amt = Val(DRow("DR").ToString) * (-1)
                Else
                    Amt = Val(DRow("CR").ToString)
                End If
            End If
            ' Format with "0.00" always writes two decimals. For example, -500 becomes "-500.00".
            OB.WriteLine("<AMOUNT>" + Format(Amt, "0.00") + "</AMOUNT>")
            OB.WriteLine("</LEDGERENTRIES.LIST>")

            'Query Detail Record
            BB = DBHandel.GridSet("Select * from TransactionDetail where UTNO=" & T.Rows(i).Item("UTNO"))
            ' Each detail row becomes one inventory entry. Its Amount, Qty and Rate are written as
            ' text, with no sign change and no Val conversion.
            For j = 0 To BB.Rows.Count - 1
                ' ItemName is the StockItem name of this Item_ID, read from the same Item_Name
                ' column the master export writes.
                ItemName = DBHandel.ViewSingleRecord("Select Item_Name from ItemMast where Item_ID=" & BB.Rows(j).Item("Item_ID") & "")
                ItemUnit = DBHandel.ViewSingleRecord("Select Unit from ItemMast where Item_ID=" & BB.Rows(j).Item("Item_ID") & "")
                OB.WriteLine("<ALLINVENTORYENTRIES.LIST>")
                OB.WriteLine("<ISDEEMEDPOSITIVE>No</ISDEEMEDPOSITIVE>")
                OB.WriteLine("<STOCKITEMNAME>" + ItemName + "</STOCKITEMNAME>")
                OB.WriteLine("<AMOUNT>" & BB.Rows(j).Item("Amount") & "</AMOUNT>")
                OB.WriteLine("<ACTUALQTY>" & BB.Rows(j).Item("Qty") & "</ACTUALQTY>")
                OB.WriteLine("<BILLEDQTY>" & BB.Rows(j).Item("Qty") & "</BILLEDQTY>")
                OB.WriteLine("<RATE>" & BB.Rows(j).Item("Rate") & "</RATE>")
                ' Each item's amount is allocated to the fixed ledger name "Sales Account", with
                ' the same Amount as the inventory entry.
                OB.WriteLine("<ACCOUNTINGALLOCATIONS.LIST>")
                OB.WriteLine("<REMOVEZEROENTRIES>No</REMOVEZEROENTRIES>")
                OB.WriteLine("<ISDEEMEDPOSITIVE>No</ISDEEMEDPOSITIVE>")
                OB.WriteLine("<LEDGERFROMITEM>No</LEDGERFROMITEM>")
                OB.WriteLine("<TAXCLASSIFICATIONNAME/>")
                OB.WriteLine("<LEDGERNAME>Sales Account</LEDGERNAME>")
                OB.WriteLine("<AMOUNT>" & BB.Rows(j).Item("Amount") & "</AMOUNT>")
                OB.WriteLine("</ACCOUNTINGALLOCATIONS.LIST>")

                OB.WriteLine("<BATCHALLOCATIONS.LIST>")
                OB.WriteLine("<TRACKINGNUMBER/>")
                ' Converting a DBNull BatchNo with ToString gives "", so a missing batch and an
                ' empty batch both produce an empty BATCHNAME element.
                If BB.Rows(j).Item("BatchNo").ToString <> "" Then
                    OB.WriteLine("<BATCHNAME>" & BB.Rows(j).Item("BatchNo") & "</BATCHNAME>")
                Else
                    OB.WriteLine("<BATCHNAME/>")
                End If
                ' Every batch allocation names the same fixed godown. Amount and quantity repeat
                ' the inventory entry's values.
                OB.WriteLine("<GODOWNNAME>Main Location</GODOWNNAME>")
                OB.WriteLine("<MFDON/>")
                OB.WriteLine("<EXPIRYPERIOD/>")
                OB.WriteLine("<AMOUNT>" & BB.Rows(j).Item("Amount") & "</AMOUNT>")
                OB.WriteLine("<ACTUALQTY>" & BB.Rows(j).Item("Qty") & "</ACTUALQTY>")
                OB.WriteLine("<BILLEDQTY>" & BB.Rows(j).Item("Qty") & "</BILLEDQTY>")
                OB.WriteLine("<ORDERNO/>")
                OB.WriteLine("</BATCHALLOCATIONS.LIST>")
                OB.WriteLine("</ALLINVENTORYENTRIES.LIST>")
            Next

            ' The remaining postings of this sale are any LedgerQuery rows with the same RefNO and
            ' entry types. The party's Ac_ID and SaleAc are excluded: the party was written above,
            ' and item amounts already go to Sales Account inside each inventory entry.
            JJ = DBHandel.GridSet("Select * from LedgerQuery where RefNO=" & T.Rows(i).Item("UTNO") & " and (EntryType='Cash Sale' or EntryType='Credit Sale') and Ac_ID<>" & T.Rows(i).Item("Ac_ID") & " and Ac_ID<>" & SaleAc)
            For j = 0 To JJ.Rows.Count - 1
                OB.WriteLine("<LEDGERENTRIES.LIST>")
                OB.WriteLine("<REMOVEZEROENTRIES>No</REMOVEZEROENTRIES>")
                OB.WriteLine("<ISDEEMEDPOSITIVE>No</ISDEEMEDPOSITIVE>")
                OB.WriteLine("<LEDGERFROMITEM>No</LEDGERFROMITEM>")
                ' Account_Name comes straight from the LedgerQuery row without the "&" replacement
                ' used by the master export.
                OB.WriteLine("<LEDGERNAME>" & JJ.Rows(j).Item("Account_Name") & "</LEDGERNAME>")
                ' Only a positive DR counts as a debit here, compared with a non-zero DR for the
                ' party line. For example, DR 18 gives "-18", and DR 0 with CR 18 gives "18". A
                ' negative DR falls through to CR.
                If Val(JJ.Rows(j).Item("DR").ToString) > 0 Then
                    OB.WriteLine("<AMOUNT>" + CStr(Val(JJ.Rows(j).Item("DR").ToString) * (-1)) + "</AMOUNT>")
                Else
                    OB.WriteLine("<AMOUNT>" + CStr(Val(JJ.Rows(j).Item("CR").ToString)) + "</AMOUNT>")
                End If

                OB.WriteLine("</LEDGERENTRIES.LIST>")
            Next
            OB.WriteLine("</VOUCHER>")
            OB.WriteLine("</TALLYMESSAGE>")

        Next
        ' This message appears once all sales are written and before the caller goes on to
        ' PurchaseExport. The file is still open at that point.
        MsgBox("XML file sucessfully created!")
    End Sub


    ''' <summary>
    ''' Mirrors SaleExport for cash and credit purchases, using the Purchase voucher type, the
    ''' "Purchase-" reference prefix and the fixed "Purchases Account" ledger. Item amounts are
    ''' negated instead of written as is.
    ''' </summary>
    Private Sub PurchaseExport(ByVal OB As StreamWriter)
        Dim T As DataTable, BB As DataTable, JJ As DataTable
        Dim i As Integer, j As Integer, Amt As Double
        Dim DRow As DataRow, ItemName As String, ItemUnit As String

        ' Only Cash Purchase and Credit Purchase rows of TransactionMast are exported here.
        T = DBHandel.GridSet("Select * from TransactionMast where (Tr_Type='Cash Purchase' or Tr_Type='Credit Purchase')")
        For i = 0 To T.Rows.Count - 1
            OB.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")
            OB.WriteLine("<VOUCHER REMOTEID=""" & T.Rows(i).Item("UTNO") & """ VCHTYPE=""Purchase"" ACTION=""Create"">")
            OB.WriteLine("<ISOPTIONAL>No</ISOPTIONAL>")
            OB.WriteLine("<USEFORGAINLOSS>No</USEFORGAINLOSS>")
            OB.WriteLine("<USEFORCOMPOUND>No</USEFORCOMPOUND>")
            OB.WriteLine("<VOUCHERTYPENAME>Purchase</VOUCHERTYPENAME>")
            OB.WriteLine("<DATE>" + Format(T.Rows(i).Item("TrDate"), "yyyyMMdd") + "</DATE>")
            OB.WriteLine("<EFFECTIVEDATE>" + Format(T.Rows(i).Item("TrDate"), "yyyyMMdd") + "</EFFECTIVEDATE>")
            OB.WriteLine("<ISCANCELLED>No</ISCANCELLED>")
            OB.WriteLine("<USETRACKINGNUMBER>No</USETRACKINGNUMBER>")
            OB.WriteLine("<ISPOSTDATED>No</ISPOSTDATED>")
            OB.WriteLine("<ISINVOICE>Yes</ISINVOICE>")
            OB.WriteLine("<DIFFACTUALQTY>No</DIFFACTUALQTY>")
            OB.WriteLine("<ASPAYSLIP>No</ASPAYSLIP>")
            OB.WriteLine("<GUID>" & T.Rows(i).Item("UTNO") & "</GUID>")
            ' For example, RefNO 12 gives the reference "Purchase-12".
            OB.WriteLine("<REFERENCE>Purchase-" & T.Rows(i).Item("RefNO") & "</REFERENCE>")
            'Party Name And Amount
            Dim Pty As String
            Pty = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & T.Rows(i).Item("Ac_ID") & "")
            OB.WriteLine("<PARTYLEDGERNAME>" + Pty + "</PARTYLEDGERNAME>")
            OB.WriteLine("<NARRATION/>")
            OB.WriteLine("<LEDGERENTRIES.LIST>")
            OB.WriteLine("<REMOVEZEROENTRIES>No</REMOVEZEROENTRIES>")
            OB.WriteLine("<ISDEEMEDPOSITIVE>Yes</ISDEEMEDPOSITIVE>")
            OB.WriteLine("<LEDGERFROMITEM>No</LEDGERFROMITEM>")
            OB.WriteLine("<LEDGERNAME>" + Pty + "</LEDGERNAME>")
            Dim ss As String
            ' The IN list matches the same two entry types as the OR form used in SaleExport. The
            ' row found is the party's own posting for this purchase.
            ss = "Select DR,CR from LedgerQuery where RefNO=" & T.Rows(i).Item("UTNO") & " and EntryType in ('Credit Purchase','Cash Purchase') and Ac_ID=" & T.Rows(i).Item("Ac_ID") & ""
            DRow = DBHandel.ViewRecord(ss)
            Amt = 0.0
            If Not IsNothing(DRow) Then
                ' As in SaleExport, a non-zero DR is negated and otherwise CR is used. Amt is 0
                ' when no row is found.
                If Val(DRow("DR").ToString) <> 0.0 Then
                    Amt = Val(DRow("DR").ToString) * (-1)
                Else
                    Amt = Val(DRow("CR").ToString)
                End If
            End If
            OB.WriteLine("<AMOUNT>" + Format(Amt, "0.00") + "</AMOUNT>")
            OB.WriteLine("</LEDGERENTRIES.LIST>")

            ' Detail rows are matched by UTNO exactly as for sales.
            BB = DBHandel.GridSet("Select * from TransactionDetail where UTNO=" & T.Rows(i).Item("UTNO"))
            For j = 0 To BB.Rows.Count - 1
                ItemName = DBHandel.ViewSingleRecord("Select Item_Name from ItemMast where Item_ID=" & BB.Rows(j).Item("Item_ID") & "")
                ItemUnit = DBHandel.ViewSingleRecord("Select Unit from ItemMast where Item_ID=" & BB.Rows(j).Item("Item_ID") & "")
                OB.WriteLine("<ALLINVENTORYENTRIES.LIST>")
                OB.WriteLine("<ISDEEMEDPOSITIVE>No</ISDEEMEDPOSITIVE>")
                OB.WriteLine("<STOCKITEMNAME>" + ItemName + "</STOCKITEMNAME>")
                ' Purchase item amounts are read through Val and negated. For example, Amount 1200
                ' gives "-1200", and an empty Amount gives "0", since Val of empty text is 0. The
                ' same negated value is repeated in the accounting and batch allocations below.
                OB.WriteLine("<AMOUNT>" + CStr(Val(BB.Rows(j).Item("Amount").ToString) * (-1)) + "</AMOUNT>")
                OB.WriteLine("<ACTUALQTY>" & BB.Rows(j).Item("Qty") & "</ACTUALQTY>")
                OB.WriteLine("<BILLEDQTY>" & BB.Rows(j).Item("Qty") & "</BILLEDQTY>")
                OB.WriteLine("<RATE>" & BB.Rows(j).Item("Rate") & "</RATE>")
                OB.WriteLine("<ACCOUNTINGALLOCATIONS.LIST>")
                OB.WriteLine("<REMOVEZEROENTRIES>No</REMOVEZEROENTRIES>")
                OB.WriteLine("<ISDEEMEDPOSITIVE>No</ISDEEMEDPOSITIVE>")
                OB.WriteLine("<LEDGERFROMITEM>No</LEDGERFROMITEM>")
                OB.WriteLine("<TAXCLASSIFICATIONNAME/>")
                ' Each item is allocated to the fixed ledger name "Purchases Account".
                OB.WriteLine("<LEDGERNAME>Purchases Account</LEDGERNAME>")
                OB.WriteLine("<AMOUNT>" + CStr(Val(BB.Rows(j).Item("Amount").ToString) * (-1)) + "</AMOUNT>")
                OB.WriteLine("</ACCOUNTINGALLOCATIONS.LIST>")
                OB.WriteLine("<BATCHALLOCATIONS.LIST>")
                OB.WriteLine("<TRACKINGNUMBER/>")
                If BB.Rows(j).Item("BatchNo").ToString <> "" Then
                    OB.WriteLine("<BATCHNAME>" & BB.Rows(j).Item("BatchNo") & "</BATCHNAME>")
                Else
                    OB.WriteLine("<BATCHNAME/>")
                End If
                OB.WriteLine("<GODOWNNAME>Main Location</GODOWNNAME>")
                OB.WriteLine("<MFDON/>")
                OB.WriteLine("<EXPIRYPERIOD/>")
                OB.WriteLine("<AMOUNT>" + CStr(Val(BB.Rows(j).Item("Amount").ToString) * (-1)) + "</AMOUNT>")
                OB.WriteLine("<ACTUALQTY>" & BB.Rows(j).Item("Qty") & "</ACTUALQTY>")
                OB.WriteLine("<BILLEDQTY>" & BB.Rows(j).Item("Qty") & "</BILLEDQTY>")
                OB.WriteLine("<ORDERNO/>")
                OB.WriteLine("</BATCHALLOCATIONS.LIST>")
                OB.WriteLine("</ALLINVENTORYENTRIES.LIST>")
            Next

            ' Other postings of this purchase, excluding the party and the PurcAc account. Item
            ' amounts already go to Purchases Account inside the inventory entries.
            JJ = DBHandel.GridSet("Select * from LedgerQuery where RefNO=" & T.Rows(i).Item("UTNO") & " and (EntryType='Credit Purchase' or EntryType='Cash Purchase') and Ac_ID<>" & T.Rows(i).Item("Ac_ID") & " and Ac_ID<>" & PurcAc)
            For j = 0 To JJ.Rows.Count - 1
                OB.WriteLine("<LEDGERENTRIES.LIST>")
                OB.WriteLine("<REMOVEZEROENTRIES>No</REMOVEZEROENTRIES>")
                OB.WriteLine("<ISDEEMEDPOSITIVE>No</ISDEEMEDPOSITIVE>")
                OB.WriteLine("<LEDGERFROMITEM>No</LEDGERFROMITEM>")
                OB.WriteLine("<LEDGERNAME>" & JJ.Rows(j).Item("Account_Name") & "</LEDGERNAME>")
                ' A positive DR is written negated; anything else writes CR. For example, DR 40
                ' gives "-40".
                If Val(JJ.Rows(j).Item("DR").ToString) > 0 Then
                    OB.WriteLine("<AMOUNT>" + CStr(Val(JJ.Rows(j).Item("DR").ToString) * (-1)) + "</AMOUNT>")
                Else
                    OB.WriteLine("<AMOUNT>" + CStr(Val(JJ.Rows(j).Item("CR").ToString)) + "</AMOUNT>")
                End If

                OB.WriteLine("</LEDGERENTRIES.LIST>")
            Next
            ' Each purchase voucher is closed inside its own TALLYMESSAGE, so OB is left balanced
            ' for ReceiptExport.
            OB.WriteLine("</VOUCHER>")
            OB.WriteLine("</TALLYMESSAGE>")

        Next
    End Sub

    ''' <summary>
    ''' Writes one Receipt voucher per credited account found in Ledger for a RECEIPT entry,
    ''' followed by the debited accounts of the same RECEIPT entry.
    ''' </summary>
    Private Sub ReceiptExport(ByVal OB As StreamWriter)
        Dim T As DataTable, Q As String
        ' Joins Ledger to AcMaster for the account name and keeps only credited rows of RECEIPT
        ' entries, returning the credit as Amount. DISTINCT covers all six selected columns. Two
        ' identical credit rows of one entry therefore yield one voucher, while credit rows that
        ' differ in any column yield separate vouchers.
        Q = "Select distinct A.EntryNo, A.EntryDate, A.Ac_ID, B.Account_Name, A.CR as Amount, A.Narration from Ledger A, AcMaster B where A.Ac_ID=B.Ac_ID and A.CR>0"
        Q = Q + " and A.EntryType='RECEIPT'"
        T = DBHandel.GridSet(Q)
        Dim i As Integer, j As Integer
        Dim BB As DataTable, Nm As String
        ' Each row of T becomes one Receipt voucher. An entry with no credited rows produces no
        ' voucher.
        For i = 0 To T.Rows.Count - 1
            OB.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")
            ' EntryNo is used for REMOTEID, GUID and VOUCHERNUMBER, so every voucher made from the
            ' same entry carries the same number.
            OB.WriteLine("<VOUCHER REMOTEID=""" & T.Rows(i).Item("EntryNo") & """ VCHTYPE=""Receipt"" ACTION=""Create"">")
            ' EntryDate gets the same no-separator year, month and day format as the sale and
            ' purchase dates.
            OB.WriteLine("<DATE>" + Format(T.Rows(i).Item("EntryDate"), "yyyyMMdd") + "</DATE> ")
            OB.WriteLine("<GUID>" & T.Rows(i).Item("EntryNo") & "</GUID>")
            OB.WriteLine("<VOUCHERTYPENAME>Receipt</VOUCHERTYPENAME>")
            OB.WriteLine("<VOUCHERNUMBER>" & T.Rows(i).Item("EntryNo") & "</VOUCHERNUMBER>")
            OB.WriteLine("<PARTYLEDGERNAME>" & T.Rows(i).Item("Account_Name") & "</PARTYLEDGERNAME>")
            OB.WriteLine("<EFFECTIVEDATE>" + Format(T.Rows(i).Item("EntryDate"), "yyyyMMdd") + "</EFFECTIVEDATE>")
            OB.WriteLine("<HASCASHFLOW>Yes</HASCASHFLOW>")
            OB.WriteLine("<ALLLEDGERENTRIES.LIST>")
            ' The credited account is written as the party line and also named as PARTYLEDGERNAME.
            OB.WriteLine("<LEDGERNAME>" & T.Rows(i).Item("Account_Name") & "</LEDGERNAME>")
            OB.WriteLine("<ISDEEMEDPOSITIVE>No</ISDEEMEDPOSITIVE>")
            OB.WriteLine("<ISPARTYLEDGER>Yes</ISPARTYLEDGER>")
            ' The credit is written unchanged as a positive amount. For example, CR 300 gives
            ' "300".
            OB.WriteLine("<AMOUNT>" & T.Rows(i).Item("Amount") & "</AMOUNT>")
            OB.WriteLine("</ALLLEDGERENTRIES.LIST>")

            ' Debit lines of the same RECEIPT entry, excluding the account already written as the
            ' party. Each one becomes a line below the party line.
            Q = "Select * from Ledger Where EntryNo=" & T.Rows(i).Item("EntryNo") & " and AC_ID<>" & T.Rows(i).Item("Ac_ID") & " and DR>0 and EntryType='RECEIPT'"
            BB = DBHandel.GridSet(Q)
            For j = 0 To BB.Rows.Count - 1
                ' Names are looked up one at a time in AcMaster because this query reads Ledger
                ' without the join.
                Nm = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & BB.Rows(j).Item("Ac_ID"))
                OB.WriteLine("<ALLLEDGERENTRIES.LIST>")
                OB.WriteLine("<LEDGERNAME>" + Nm + "</LEDGERNAME>")
                OB.WriteLine("<ISDEEMEDPOSITIVE>Yes</ISDEEMEDPOSITIVE>")
                OB.WriteLine("<ISPARTYLEDGER>Yes</ISPARTYLEDGER>")
                ' Debits are negated. For example, DR 300 gives "-300", which balances a 300
                ' credit on the party line.
                OB.WriteLine("<AMOUNT>" + CStr(Val(BB.Rows(j).Item("DR").ToString) * (-1)) + "</AMOUNT>")
                OB.WriteLine("</ALLLEDGERENTRIES.LIST>")
            Next
            OB.WriteLine("</VOUCHER>")
            OB.WriteLine("</TALLYMESSAGE>")

        Next
    End Sub

    ''' <summary>
    ''' Writes one Payment voucher per debited account of a PAYMENT entry, followed by the credited
    ''' accounts of the same PAYMENT entry.
    ''' </summary>
    Private Sub PaymentExport(ByVal OB As StreamWriter)
        Dim T As DataTable, Q As String
        ' Same shape as the receipt query, but it keeps debited rows of PAYMENT entries and
        ' returns DR as Amount. DISTINCT again covers all six selected columns.
        Q = "Select distinct A.EntryNo, A.EntryDate, A.Ac_ID, B.Account_Name, A.DR as Amount, A.Narration from Ledger A, AcMaster B where A.Ac_ID=B.Ac_ID and A.DR>0"
        Q = Q + " and A.EntryType='PAYMENT'"
        T = DBHandel.GridSet(Q)
        Dim i As Integer, j As Integer
        Dim BB As DataTable, Nm As String
        ' Each debited row becomes one Payment voucher, identified by EntryNo in the same way as
        ' receipts.
        For i = 0 To T.Rows.Count - 1
            OB.WriteLine("<TALLYMESSAGE xmlns:UDF=""TallyUDF"">")
            OB.WriteLine("<VOUCHER REMOTEID=""" & T.Rows(i).Item("EntryNo") & """ VCHTYPE=""Payment"" ACTION=""Create"">")
            OB.WriteLine("<DATE>" + Format(T.Rows(i).Item("EntryDate"), "yyyyMMdd") + "</DATE> ")
            OB.WriteLine("<GUID>" & T.Rows(i).Item("EntryNo") & "</GUID>")
            OB.WriteLine("<VOUCHERTYPENAME>Payment</VOUCHERTYPENAME>")
            OB.WriteLine("<VOUCHERNUMBER>" & T.Rows(i).Item("EntryNo") & "</VOUCHERNUMBER>")
            OB.WriteLine("<PARTYLEDGERNAME>" & T.Rows(i).Item("Account_Name") & "</PARTYLEDGERNAME>")
            OB.WriteLine("<EFFECTIVEDATE>" + Format(T.Rows(i).Item("EntryDate"), "yyyyMMdd") + "</EFFECTIVEDATE>")
            OB.WriteLine("<HASCASHFLOW>Yes</HASCASHFLOW>")
            OB.WriteLine("<ALLLEDGERENTRIES.LIST>")
            OB.WriteLine("<LEDGERNAME>" & T.Rows(i).Item("Account_Name") & "</LEDGERNAME>")
            OB.WriteLine("<ISDEEMEDPOSITIVE>No</ISDEEMEDPOSITIVE>")
            OB.WriteLine("<ISPARTYLEDGER>Yes</ISPARTYLEDGER>")
            ' The party here is the debited account, so its amount is negated. For example, DR 750
            ' gives "-750".
            OB.WriteLine("<AMOUNT>" + CStr(Val(T.Rows(i).Item("Amount").ToString) * (-1)) + "</AMOUNT>")
            OB.WriteLine("</ALLLEDGERENTRIES.LIST>")

            ' Credit lines of the same PAYMENT entry, excluding the party's account. These are the
            ' accounts the payment was made from.
            Q = "Select * from Ledger Where EntryNo=" & T.Rows(i).Item("EntryNo") & " and AC_ID<>" & T.Rows(i).Item("Ac_ID") & " and CR>0 and EntryType='PAYMENT'"
            BB = DBHandel.GridSet(Q)
            For j = 0 To BB.Rows.Count - 1
                Nm = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & BB.Rows(j).Item("Ac_ID"))
                OB.WriteLine("<ALLLEDGERENTRIES.LIST>")
                OB.WriteLine("<LEDGERNAME>" + Nm + "</LEDGERNAME>")
                OB.WriteLine("<ISDEEMEDPOSITIVE>Yes</ISDEEMEDPOSITIVE>")
                OB.WriteLine("<ISPARTYLEDGER>Yes</ISPARTYLEDGER>")
                ' Credits are written as is through Val. For example, CR 750 gives "750", which
                ' balances the -750 party line.
                OB.WriteLine("<AMOUNT>" + CStr(Val(BB.Rows(j).Item("CR").ToString)) + "</AMOUNT>")
                OB.WriteLine("</ALLLEDGERENTRIES.LIST>")
            Next
            ' After this last block the caller writes the closing wrapper tags and closes OB.
            OB.WriteLine("</VOUCHER>")
            OB.WriteLine("</TALLYMESSAGE>")

        Next
    End Sub

End Class
