Imports HPLib.DBHandel
Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' Process-wide session state shared by every form, plus shared helpers for entry fields, the user
''' log and the transaction forms.
''' </summary>
Module GlobalData

    Public MainDBCnStr As String = ""
    ''' <summary>
    ''' UpdateLog appends a backslash and the log file name to this value, so it is expected without
    ''' a trailing separator. The folder itself must already exist before the first log write,
    ''' because UpdateLog creates only the file, never the directory.
    ''' </summary>
    Public DBFolderPath As String = ""
    Public DatabasePath As String = ""
    ''' <summary>
    ''' SysFnt has no initial value. SetActionOnEnter copies it onto every entry control and every
    ''' untagged label it reaches, so it has to be assigned before any form calls that method.
    ''' </summary>
    Public SysFnt As Font

    ''' <summary>
    ''' System account ids, filled by GetSystemAc in SystemAc SrNo order. Each holds 0 until that
    ''' call.
    ''' </summary>
    Public PurcAc As Int32
    ''' <summary>
    ''' Comes from row 1 of the SrNo-ordered SystemAc result. Each field below takes the next row in
    ''' turn, so CashAc is row 4, RoundOffAc row 9 and InterestAc row 12, the thirteenth and last
    ''' row read.
    ''' </summary>
    Public InwardExpAc As Int32
    Public InputVatAc As Int32
    Public DisRecAc As Int32
    Public CashAc As Int32
    Public SaleAc As Int32
    Public OutwardExpAc As Int32
    Public OutwardVatAc As Int32
    Public DisGiveAc As Int32
    Public RoundOffAc As Int32
    ''' <summary>
    ''' MissExp is filled from row 10 by position, the same way as the Ac-suffixed fields around it.
    ''' </summary>
    Public MissExp As Int32
    Public BankAc As Int32
    Public InterestAc As Int32

    Public CurrentYear As String = ""
    ''' <summary>
    ''' CmpName is also the prefix of the user log file name. A company name containing a character
    ''' that is not valid in a Windows file name would make the path UpdateLog builds invalid.
    ''' </summary>
    Public CmpName As String = ""
    Public CmpFullName As String = ""
    ''' <summary>
    ''' Each UpdateLog record copies this value into ActionBy at the moment of the call. Records
    ''' written before it is assigned therefore carry an empty user.
    ''' </summary>
    Public LoginUser As String = ""
    Public IsDemo As Boolean = True

    Public AcMastType As String = ""
    Public GenMaster As String = ""
    Public TransactionType As String = ""

    ''' <summary>
    ''' UseBarcode is read by the sale invoice branches of SetAsPerTrType and
    ''' SetAsPerTrTypePesticide. They show and tick ChkBarcode when it is True, and hide and untick
    ''' it when it is False.
    ''' </summary>
    Public UseBarcode As Boolean = False

    Public StkForReOrderLevel As Boolean = False
    Public ReturnValue As String = ""
    Public gblEntryType As String = ""
    Public SearchType As String = ""
    Public ItemType As String = ""
    Public SearchString As String = ""
    ''' <summary>
    ''' A VB Collection, so its indexes start at 1.
    ''' </summary>
    Public AcUnder As New Collection

    Public AcGroupSelect As Boolean = True
    Public CashBankBook As String = ""
    Public StockUpdateByPurcInv As Boolean = True
    Public LedgerType As String = ""
    Public IsDaily As Boolean = False
    Public ProfitAnalisysFromDB As Boolean = False
    Public ReportString As String = ""
    Public SearchOption As String = ""
    Public CmbDefValue As String = ""
    Public CmbDesable As String = ""
    Public BGColor As String = "LightYellow"
    Public AcEntryType As String = ""
    ''' <summary>
    ''' YrStDate and YrEnDate have no initializer, so each holds the Date type's default value until
    ''' something assigns it.
    ''' </summary>
    Public YrStDate As Date
    Public YrEnDate As Date
    Public DemoString As String = "JOHNDOE"
    Public MainString As String = "MAPLESTORE"
    Public BarcodeString As String = "CEDARSTORE"
    Public ProductionString As String = "PRODUCTIONSOFT"
    Public BarProdString As String = "BARPRODSOFT"



    ''' <summary>
    ''' Appends one record to the company's XML user log, stamped with the current time and
    ''' LoginUser.
    ''' </summary>
    Public Sub UpdateLog(ByVal Action As String, ByVal ActionOn As String, ByVal EntryNo As Int32)
        ' There is one log file per company name, inside the database folder.
        Dim LogPath As String = DBFolderPath & "\" & CmpName & "_Log.xml"
        ' A missing log is seeded with one sample record so ReadXml can infer a table, with
        ' columns in the order SrNo, ActionDate, Action, ActionOn, EntryNo, ActionBy. The
        ' positional writes dr(0) to dr(5) below depend on that order. Because of the seed row,
        ' the first real entry gets SrNo 2.
        If File.Exists(LogPath) = False Then
            ' The second argument converts to True, so the writer opens in append mode. The file
            ' was just found missing, so the writer creates it either way. A missing DBFolderPath
            ' directory makes this constructor throw, because nothing here creates folders.
            Dim fl As StreamWriter = New StreamWriter(LogPath, 1)
            ' The element names in the seed decide the inferred schema. UserLog becomes the
            ' DataSet name, Rec the table name and each child element a column. WriteXml at the
            ' end therefore writes back the same element names, and the file keeps one Rec element
            ' per entry.
            fl.WriteLine("<UserLog>")
            fl.WriteLine("<Rec>")
            fl.WriteLine("<SrNo>1</SrNo>")
            fl.WriteLine("<ActionDate>11/07/2000 4:31:41 PM</ActionDate>")
            fl.WriteLine("<Action>INSERT</Action>")
            fl.WriteLine("<ActionOn>ItemMast</ActionOn>")
            fl.WriteLine("<EntryNo>1</EntryNo>")
            fl.WriteLine("<ActionBy>admin</ActionBy>")
            fl.WriteLine("</Rec>")
            fl.WriteLine("</UserLog>")
            ' Closing flushes the seed text and releases the file before ReadXml opens it a few
            ' lines below.
            fl.Close()
        End If
        ' A new DataSet is read from disk on every call, and nothing is cached in the module. Each
        ' call therefore sees every record written by earlier calls, including ones from other
        ' forms.
        Dim ds As New DataSet
        ' ReadXml infers every column as text, so the date and EntryNo are stored as strings.
        ' Now() is written in the current culture's format.
        ds.ReadXml(LogPath)
        ' NewRow only gives the row the table's columns; it is not part of the table until
        ' Rows.Add. The last-row lookup on the next line therefore still sees the previous final
        ' record, not this empty one.
        Dim dr As DataRow = ds.Tables(0).NewRow
        ' The next SrNo is the last row's SrNo plus one, so it follows file order, not the largest
        ' value. Example: a last row with SrNo 41 gives 42. Val turns a non-numeric SrNo into 0,
        ' so the next number becomes 1.
        dr(0) = Val(ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1).Item("SrNo").ToString) + 1
        dr(1) = Now()
        dr(2) = Action
        dr(3) = ActionOn
        dr(4) = EntryNo
        dr(5) = LoginUser
        ' After this Add the new row is the last one, so the next call numbers from it. Example: a
        ' fresh log holds the seed SrNo 1, and three calls then write 2, 3 and 4 in that order.
        ds.Tables(0).Rows.Add(dr)
        ' Each call rewrites the whole file, so the time per call grows with the size of the log.
        ds.WriteXml(LogPath)
    End Sub

    ''' <summary>
    ''' Loads the thirteen system account ids into the module fields. Until this runs they hold 0.
    ''' </summary>
    Public Sub GetSystemAc()
        Dim DT As DataTable
        ' Select * returns every column of SystemAc, but only AC_ID is read from each row. The
        ' ORDER BY is what ties each row position to one of the module fields.
        Dim SqlStr As String = "Select * from SystemAc Order By SrNo"
        ' The accounts are assigned by row position in SrNo order, not by any key. SystemAc must
        ' return at least 13 rows, or DT.Rows(n) throws. Renumbering SrNo would move every account
        ' id after the change onto a different role.
        DT = GridSet(SqlStr)
        ' AC_ID is converted to Int32 implicitly on assignment. A NULL AC_ID in any of the 13 rows
        ' raises an InvalidCastException at that row. The fields assigned before it keep their new
        ' ids, and the fields after it keep their previous values.
        PurcAc = DT.Rows(0)!AC_ID
        InwardExpAc = DT.Rows(1)!AC_ID
        InputVatAc = DT.Rows(2)!AC_ID
        DisRecAc = DT.Rows(3)!AC_ID
        CashAc = DT.Rows(4)!AC_ID
        SaleAc = DT.Rows(5)!AC_ID
        OutwardExpAc = DT.Rows(6)!AC_ID
        OutwardVatAc = DT.Rows(7)!AC_ID
        DisGiveAc = DT.Rows(8)!AC_ID
        RoundOffAc = DT.Rows(9)!AC_ID
        ' DataRow lookup by column name ignores case here, so Ac_ID and AC_ID read the same
        ' column.
        MissExp = DT.Rows(10)!Ac_ID
        BankAc = DT.Rows(11)!Ac_ID
        ' Rows beyond index 12 are never read, so any SystemAc rows after the thirteenth have no
        ' effect on these fields.
        InterestAc = DT.Rows(12)!Ac_ID
    End Sub

    ''' <summary>
    ''' KeyPress handler that limits typing to digits, minus and dot.
    ''' </summary>
    Public Sub OnlyNumeric(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Chr(8) is the Backspace character, which KeyPress reports like any typed character.
        ' Without this outer check the InStr test below would block it, since Chr(8) is not in the
        ' allowed set.
        If e.KeyChar <> Chr(8) Then
            ' InStr returns 0 when the character is absent, and 0 equals False here. Only the
            ' character set is checked, not position or count, so text such as "1-2.3." can be
            ' typed. Backspace, Chr(8), is always let through. Pasted text does not raise
            ' KeyPress.
            If InStr("0123456789-.", e.KeyChar, CompareMethod.Text) = False Then
                ' Setting Handled marks the key as processed, so the character is not inserted
                ' into the text. Example: typing "a" finds no match, InStr returns 0 and the key
                ' is dropped. Typing "5" returns position 6, so the key passes.
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Attaches the focus colour handlers only to direct children of OB; controls inside nested
    ''' containers are not reached. Read-only text boxes are skipped. Calling this twice on the same
    ''' form attaches the handlers twice.
    ''' </summary>
    Public Sub SetFocusColor(ByVal OB As Object)
        ' OB is typed Object, so Controls is resolved late-bound at run time. Passing an object
        ' with no Controls member fails only when this line runs, not at compile time.
        For Each Co As Object In OB.Controls
            ' Read-only text boxes receive neither handler, so they keep their own back colour
            ' through every focus change.
            If TypeOf Co Is TextBox Then
                Dim txb As TextBox = Co
                If txb.ReadOnly = False Then
                    AddHandler txb.Enter, AddressOf ChangeColorOnEnter
                    AddHandler txb.Leave, AddressOf ChangeColorOnLeave
                End If
            End If
            ' Combo boxes get both handlers whatever their state; unlike the text box branch,
            ' there is no read-only check here.
            If TypeOf Co Is ComboBox Then
                Dim cmb As ComboBox = Co
                AddHandler cmb.Enter, AddressOf ChangeColorOnEnter
                AddHandler cmb.Leave, AddressOf ChangeColorOnLeave
            End If
        Next
    End Sub

    ''' <summary>
    ''' One Enter handler serves both control kinds. The sender's runtime type decides which cast
    ''' runs, and a sender of any other type is left unchanged.
    ''' </summary>
    Public Sub ChangeColorOnEnter(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is TextBox Then
            Dim txt As TextBox = sender
            txt.BackColor = Color.LightSteelBlue
        End If
        If TypeOf sender Is ComboBox Then
            Dim cmb As ComboBox = sender
            cmb.BackColor = Color.LightSteelBlue
        End If
    End Sub

    ''' <summary>
    ''' Leave always sets White, not the control's earlier colour, so any other designer back colour
    ''' is lost after the first visit.
    ''' </summary>
    Public Sub ChangeColorOnLeave(ByVal sender As Object, ByVal e As EventArgs)
        ' Only TextBox and ComboBox senders are changed. These match the two kinds SetFocusColor
        ' attaches this handler to.
        If TypeOf sender Is TextBox Then
            Dim txt As TextBox = sender
            txt.BackColor = Color.White
        End If
        If TypeOf sender Is ComboBox Then
            Dim cmb As ComboBox = sender
            cmb.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Direct children only. Entry controls get SysFnt and Enter-as-Tab handling, so SysFnt must
    ''' already be set.
    ''' </summary>
    Public Sub SetActionOnEnter(ByVal OB As Object)
        ' The loop variable is typed Control here, unlike the Object loop in SetFocusColor. Every
        ' item of a Controls collection is a Control, so this cast cannot fail.
        For Each mycontrol As Control In OB.Controls
            ' Or evaluates all four TypeOf tests even after one is True; the outcome is the same
            ' as OrElse. The KeyDown handler is added on every call, so calling this twice on one
            ' form attaches it twice, and SelectNextControl then runs twice per Enter.
            If TypeOf mycontrol Is TextBox Or TypeOf mycontrol Is ComboBox Or TypeOf mycontrol Is MaskedTextBox Or TypeOf mycontrol Is DateTimePicker Then
                AddHandler mycontrol.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ' The font is applied only to these four control kinds and to untagged labels.
                ' Buttons, grids, panels and other controls keep whatever font they already have.
                mycontrol.Font = SysFnt
            End If
            If TypeOf mycontrol Is Label Then
                ' A label with no Tag also counts as empty here. Any non-empty Tag keeps the
                ' label's own font.
                If mycontrol.Tag = "" Then
                    mycontrol.Font = SysFnt
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, as Tab would.
    ''' </summary>
    Public Sub SetLeaveOnEnter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Only Enter is acted on; every other key passes to the control unchanged. The handler
        ' finds the form from the sender, so it works on any control it is attached to.
        ' SelectNextControl is called with forward, tab-stop-only, nested and wrap all True. Enter
        ' on the last tab stop therefore wraps to the first, and controls inside containers are
        ' reached.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Mono does not act on a sent Tab key, so focus moves to the next control directly.
            sender.FindForm.SelectNextControl(sender.FindForm.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Prints through the shell "print" verb of whatever application is registered for the file's
    ''' type. Any file type with such a verb works. Process.Start returns at once, and a failure is
    ''' shown in a message box instead of being raised to the caller.
    ''' </summary>
    Public Sub PrintExcelFile(ByVal Path As String)
        Dim psi As New ProcessStartInfo
        With psi
            .FileName = Path ' FullPathOfFileName file name with full path          
            ' With UseShellExecute True, CreateNoWindow is ignored. WindowStyle is only a request
            ' passed on to the registered application, which may still open a window of its own.
            .WindowStyle = ProcessWindowStyle.Hidden
            .Verb = "print"
            .CreateNoWindow = True
            ' The print verb is a shell verb, so UseShellExecute has to stay True. With it False,
            ' the verb is not used and Process.Start would try to run the file itself as a
            ' program.
            .UseShellExecute = True
        End With
        Try
            ' Process.Start returns as soon as the application is launched, not when printing
            ' ends. The file therefore has to stay in place until that application has read it.
            Process.Start(psi)
        Catch ex As Exception
            ' Only the exception's message text is shown. Because the exception is caught here and
            ' this is a Sub, the caller has no way to learn that printing failed.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds FrmTransaction's item grid and item entry strip from ItemSetting, using the
    ''' visibility flag that matches the current transaction type. Existing grid rows are cleared.
    ''' </summary>
    Public Sub SetTransactionColumn()
        Dim dt As DataTable
        Dim SqlStr As String = ""
        ' Each test compares the label text exactly, including case and spacing. The tests are
        ' separate Ifs rather than ElseIf, but the type names are distinct, so at most one query
        ' is chosen. A label text outside these lists leaves SqlStr empty when it reaches GridSet.
        If FrmTransaction.LblTransactionType.Text = "Purchase Order" Then
            ' Every query selects the same four columns in the same order. Item(3) further down is
            ' therefore always the flag of the chosen Visible_In_* column, whatever that column is
            ' called.
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_PO from ItemSetting Order By IndexNo"
        End If
        If FrmTransaction.LblTransactionType.Text = "Purchase Delivery Challan" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_PDC from ItemSetting Order By IndexNo"
        End If
        ' Purchase Return shares the purchase invoice flags, and Quotation shares the sale order
        ' flags below.
        If FrmTransaction.LblTransactionType.Text = "Credit Purchase" Or FrmTransaction.LblTransactionType.Text = "Cash Purchase" Or FrmTransaction.LblTransactionType.Text = "Purchase Return" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_PInv from ItemSetting Order By IndexNo"
        End If
        If FrmTransaction.LblTransactionType.Text = "Sale Order" Or FrmTransaction.LblTransactionType.Text = "Quotation" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_SO from ItemSetting Order By IndexNo"
        End If
        If FrmTransaction.LblTransactionType.Text = "Sale Delivery Challan" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_SDC from ItemSetting Order By IndexNo"
        End If
        If FrmTransaction.LblTransactionType.Text = "Cash Sale" Or FrmTransaction.LblTransactionType.Text = "Credit Sale" Or FrmTransaction.LblTransactionType.Text = "Sale Return" Or FrmTransaction.LblTransactionType.Text = "WholeSale" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_SInv from ItemSetting Order By IndexNo"
        End If
        ' Row i of this result drives both grid column i and panel column i of TableLayoutPanel2.
        ' The ItemSetting rows must therefore stay ordered by IndexNo in the same order as the
        ' entry fields on the form. At least 31 rows are needed, because rows up to index 30 are
        ' read below.
        dt = GridSet(SqlStr)
        ' DGV1 is rebuilt from scratch on every call. Any item rows already entered are discarded
        ' along with the old column set.
        With FrmTransaction.DGV1
            .Rows.Clear()
            .Columns.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                ' FieldName becomes the column's Name and AlliesName its header text. Example: a
                ' row with FieldName Qty and AlliesName Quantity adds a column that code finds as
                ' Columns("Qty") but that the user sees headed Quantity.
                .Columns.Add(dt.Rows(i)!FieldName, dt.Rows(i)!AlliesName)
            Next
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Sorting is turned off on every column, so clicking a header cannot reorder the
                ' item rows being entered.
                .Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
                ' Item(3) is the visibility flag column of whichever Visible_In_* field was
                ' selected. The grid hides a column only on "N", but the entry fields below show
                ' only on "Y". Any other value therefore leaves the grid column visible and the
                ' entry field hidden.
                If dt.Rows(i).Item(3) = "N" Then
                    .Columns.Item(i).Visible = False
                End If
                ' Columns after index 15 are right-aligned as numeric values. Column 14 is added
                ' separately below.
                If i > 15 Then
                    .Columns.Item(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next
            ' Column 14 lies outside the i > 15 range, so it is right-aligned separately here.
            ' Columns 0 to 13 and column 15 keep the default alignment. Example: quantity at index
            ' 14 and rate at index 16 are right-aligned, while unit at index 15 is not.
            .Columns.Item(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' Row 0 only produces grid column 0; the entry strip starts at row 1. Each block below
        ' pairs row i with panel column i and one label and text box. A Y flag copies AlliesName
        ' into the label, so the label reads the same as the matching grid header.
        If dt.Rows(1).Item(3) = "Y" Then
            FrmTransaction.LblItemID.Text = dt.Rows(1)!AlliesName.ToString
        Else
            ' Setting the panel column width to 0, as well as hiding both controls, lets the
            ' remaining fields close the gap.
            FrmTransaction.TableLayoutPanel2.ColumnStyles(1).Width = 0
            ' Nothing in this method sets Visible back to True or restores a column width. A field
            ' hidden here therefore stays hidden on a later call that has a Y flag, unless the
            ' form itself restores it.
            FrmTransaction.LblItemID.Visible = False
            FrmTransaction.TxtITemID.Visible = False
        End If
        If dt.Rows(2).Item(3) = "Y" Then
            FrmTransaction.LblItemCode.Text = dt.Rows(2)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(2).Width = 0
            FrmTransaction.LblItemCode.Visible = False
            FrmTransaction.TxtItemCode.Visible = False
        End If
        If dt.Rows(3).Item(3) = "Y" Then
            FrmTransaction.LblBrandName.Text = dt.Rows(3)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(3).Width = 0
            FrmTransaction.LblBrandName.Visible = False
            FrmTransaction.TxtBrandName.Visible = False
        End If
        If dt.Rows(4).Item(3) = "Y" Then
            FrmTransaction.LblItemName.Text = dt.Rows(4)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(4).Width = 0
            FrmTransaction.LblItemName.Visible = False
            FrmTransaction.TxtItemName.Visible = False
        End If
        If dt.Rows(5).Item(3) = "Y" Then
            FrmTransaction.LblItemDesc.Text = dt.Rows(5)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(5).Width = 0
            FrmTransaction.LblItemDesc.Visible = False
            FrmTransaction.TxtItemDesc.Visible = False
        End If
        If dt.Rows(6).Item(3) = "Y" Then
            FrmTransaction.LblItemType.Text = dt.Rows(6)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(6).Width = 0
            FrmTransaction.LblItemType.Visible = False
            FrmTransaction.TxtItemType.Visible = False
        End If
        If dt.Rows(7).Item(3) = "Y" Then
            FrmTransaction.LblCompany.Text = dt.Rows(7)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(7).Width = 0
            FrmTransaction.LblCompany.Visible = False
            FrmTransaction.TxtCompany.Visible = False
        End If
        If dt.Rows(8).Item(3) = "Y" Then
            FrmTransaction.LblPackingSize.Text = dt.Rows(8)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(8).Width = 0
            FrmTransaction.LblPackingSize.Visible = False
            FrmTransaction.TxtPackingSize.Visible = False
        End If
        If dt.Rows(9).Item(3) = "Y" Then
            FrmTransaction.LblColour.Text = dt.Rows(9)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(9).Width = 0
            FrmTransaction.LblColour.Visible = False
            FrmTransaction.TxtColour.Visible = False
        End If
        If dt.Rows(10).Item(3) = "Y" Then
            FrmTransaction.LblItemSize.Text = dt.Rows(10)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(10).Width = 0
            FrmTransaction.LblItemSize.Visible = False
            FrmTransaction.TxtItemSize.Visible = False
        End If
        If dt.Rows(11).Item(3) = "Y" Then
            FrmTransaction.LblModelNo.Text = dt.Rows(11)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(11).Width = 0
            FrmTransaction.LblModelNo.Visible = False
            ' The text box paired with row 11 is TxtModel, while the label is LblModelNo. Both
            ' names are referenced only here, so a rename has to keep this pairing.
            FrmTransaction.TxtModel.Visible = False
        End If
        If dt.Rows(12).Item(3) = "Y" Then
            FrmTransaction.LblBatchNo.Text = dt.Rows(12)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(12).Width = 0
            FrmTransaction.LblBatchNo.Visible = False
            FrmTransaction.TxtBatchNo.Visible = False
        End If
        If dt.Rows(13).Item(3) = "Y" Then
            FrmTransaction.LblExpDate.Text = dt.Rows(13)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(13).Width = 0
            FrmTransaction.LblExpDate.Visible = False
            FrmTransaction.TxtExpDate.Visible = False
        End If
        If dt.Rows(14).Item(3) = "Y" Then
            ' Row 14 is the quantity field, which lines up with grid column 14, the one
            ' right-aligned separately above.
            FrmTransaction.LblQty.Text = dt.Rows(14)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(14).Width = 0
            FrmTransaction.LblQty.Visible = False
            FrmTransaction.TxtQty.Visible = False
        End If
        If dt.Rows(15).Item(3) = "Y" Then
            FrmTransaction.LblUnit.Text = dt.Rows(15)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(15).Width = 0
            FrmTransaction.LblUnit.Visible = False
            FrmTransaction.TxtUnit.Visible = False
        End If
        ' Row 16 is the first field whose grid column falls inside the i > 15 right-aligned range.
        If dt.Rows(16).Item(3) = "Y" Then
            FrmTransaction.LblRate.Text = dt.Rows(16)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(16).Width = 0
            FrmTransaction.LblRate.Visible = False
            FrmTransaction.TxtRate.Visible = False
        End If
        If dt.Rows(17).Item(3) = "Y" Then
            FrmTransaction.LblMRP.Text = dt.Rows(17)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(17).Width = 0
            FrmTransaction.LblMRP.Visible = False
            FrmTransaction.TxtMRP.Visible = False
        End If
        If dt.Rows(18).Item(3) = "Y" Then
            FrmTransaction.LblAmount.Text = dt.Rows(18)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(18).Width = 0
            FrmTransaction.LblAmount.Visible = False
            FrmTransaction.TxtAmount.Visible = False
        End If
        If dt.Rows(19).Item(3) = "Y" Then
            FrmTransaction.LblFreeQty.Text = dt.Rows(19)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(19).Width = 0
            FrmTransaction.LblFreeQty.Visible = False
            FrmTransaction.TxtFreeQty.Visible = False
        End If
        If dt.Rows(20).Item(3) = "Y" Then
            FrmTransaction.LblDisPer.Text = dt.Rows(20)!AlliesName.ToString
            ' DIS_Visible, VAT_Visible and EXP_Visible tell the form whether the discount, VAT and
            ' expense percentage fields take part in entry.
            FrmTransaction.DIS_Visible = True
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(20).Width = 0
            FrmTransaction.LblDisPer.Visible = False
            FrmTransaction.TxtDisPer.Visible = False
            FrmTransaction.DIS_Visible = False
        End If
        ' Row 21, the discount amount, sets no flag of its own; DIS_Visible follows only the
        ' percentage row 20.
        If dt.Rows(21).Item(3) = "Y" Then
            FrmTransaction.LblDiscount.Text = dt.Rows(21)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(21).Width = 0
            FrmTransaction.LblDiscount.Visible = False
            FrmTransaction.TxtDiscount.Visible = False
        End If
        If dt.Rows(22).Item(3) = "Y" Then
            FrmTransaction.LblVatPer.Text = dt.Rows(22)!AlliesName.ToString
            FrmTransaction.VAT_Visible = True
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(22).Width = 0
            FrmTransaction.LblVatPer.Visible = False
            FrmTransaction.TxtVATPer.Visible = False
            FrmTransaction.VAT_Visible = False
        End If
        ' The VAT amount on row 23 likewise sets no flag; VAT_Visible follows row 22 only.
        If dt.Rows(23).Item(3) = "Y" Then
            FrmTransaction.LblVAT.Text = dt.Rows(23)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(23).Width = 0
            FrmTransaction.LblVAT.Visible = False
            FrmTransaction.TxtVAT.Visible = False
        End If
        If dt.Rows(24).Item(3) = "Y" Then
            FrmTransaction.LblExpPer.Text = dt.Rows(24)!AlliesName.ToString
            FrmTransaction.EXP_Visible = True
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(24).Width = 0
            FrmTransaction.LblExpPer.Visible = False
            FrmTransaction.TxtExpPer.Visible = False
            FrmTransaction.EXP_Visible = False
        End If
        ' Row 25, the expense amount, leaves EXP_Visible to row 24 in the same way.
        If dt.Rows(25).Item(3) = "Y" Then
            FrmTransaction.LblExp.Text = dt.Rows(25)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(25).Width = 0
            FrmTransaction.LblExp.Visible = False
            FrmTransaction.TxtExp.Visible = False
        End If
        If dt.Rows(28).Item(3) = "Y" Then
            FrmTransaction.LblTotal.Text = dt.Rows(28)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(28).Width = 0
            FrmTransaction.LblTotal.Visible = False
            FrmTransaction.TxtTotal.Visible = False
        End If
        If dt.Rows(29).Item(3) = "Y" Then
            FrmTransaction.LblUno.Text = dt.Rows(29)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(29).Width = 0
            FrmTransaction.LblUno.Visible = False
            FrmTransaction.TxtUNO.Visible = False
        End If
        If dt.Rows(30).Item(3) = "Y" Then
            FrmTransaction.LblSysBatchNo.Text = dt.Rows(30)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(30).Width = 0
            FrmTransaction.LblSysBatchNo.Visible = False
            FrmTransaction.TxtSysBatchNo.Visible = False
        End If


        ' Rows 26 and 27 are handled after 28 to 30. Each block touches only its own row and panel
        ' column, so the order has no effect.
        If dt.Rows(26).Item(3) = "Y" Then
            ' Rows 26 and 27 drive the lower-case lblIGSTPer/txtIGSTPer and lblIGST/txtIGST pairs.
            ' In SetTransactionColumnPesticide the same two rows drive Total and Uno instead.
            FrmTransaction.lblIGSTPer.Text = dt.Rows(26)!AlliesName.ToString()
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(26).Width = 0
            FrmTransaction.lblIGSTPer.Visible = False
            FrmTransaction.txtIGSTPer.Visible = False
        End If
        If dt.Rows(27).Item(3) = "Y" Then
            FrmTransaction.lblIGST.Text = dt.Rows(27)!AlliesName.ToString
        Else
            FrmTransaction.TableLayoutPanel2.ColumnStyles(27).Width = 0
            FrmTransaction.lblIGST.Visible = False
            FrmTransaction.txtIGST.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Same as SetTransactionColumn, but for FrmTranPesticide and with three extra trailing fields.
    ''' </summary>
    Public Sub SetTransactionColumnPesticide()
        Dim dt As DataTable
        Dim SqlStr As String = ""
        ' The type tests are the same exact-match checks as in SetTransactionColumn. The Pesticide
        ' Sale test comes last, and no earlier test matches that label, so its query is never
        ' overwritten.
        If FrmTranPesticide.LblTransactionType.Text = "Purchase Order" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_PO from ItemSetting Order By IndexNo"
        End If
        If FrmTranPesticide.LblTransactionType.Text = "Purchase Delivery Challan" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_PDC from ItemSetting Order By IndexNo"
        End If
        If FrmTranPesticide.LblTransactionType.Text = "Credit Purchase" Or FrmTranPesticide.LblTransactionType.Text = "Cash Purchase" Or FrmTranPesticide.LblTransactionType.Text = "Purchase Return" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_PInv from ItemSetting Order By IndexNo"
        End If
        If FrmTranPesticide.LblTransactionType.Text = "Sale Order" Or FrmTranPesticide.LblTransactionType.Text = "Quotation" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_SO from ItemSetting Order By IndexNo"
        End If
        If FrmTranPesticide.LblTransactionType.Text = "Sale Delivery Challan" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_SDC from ItemSetting Order By IndexNo"
        End If
        If FrmTranPesticide.LblTransactionType.Text = "Cash Sale" Or FrmTranPesticide.LblTransactionType.Text = "Credit Sale" Or FrmTranPesticide.LblTransactionType.Text = "Sale Return" Or FrmTranPesticide.LblTransactionType.Text = "WholeSale" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_SInv from ItemSetting Order By IndexNo"
        End If

        ' Only Pesticide Sale reads ItemSettingPesticide. Every other type reads ItemSetting with
        ' the same flag columns as SetTransactionColumn.
        If FrmTranPesticide.LblTransactionType.Text = "Pesticide Sale" Then
            SqlStr = "Select IndexNo, FieldName, AlliesName, Visible_In_PSInv from ItemSettingPesticide Order By IndexNo"
        End If
        ' Row i sets grid column i and TableLayoutPanel2 column i, as in SetTransactionColumn.
        dt = GridSet(SqlStr)
        ' These column setup loops repeat the ones in SetTransactionColumn on FrmTranPesticide's
        ' grid, including the separate right alignment for column 14.
        With FrmTranPesticide.DGV1
            .Rows.Clear()
            .Columns.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                .Columns.Add(dt.Rows(i)!FieldName, dt.Rows(i)!AlliesName)
            Next
            For i As Integer = 0 To dt.Rows.Count - 1
                .Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
                If dt.Rows(i).Item(3) = "N" Then
                    .Columns.Item(i).Visible = False
                End If
                If i > 15 Then
                    .Columns.Item(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next
            .Columns.Item(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' Rows 1 to 25 map to the same label and text box names, and the same panel column
        ' numbers, as on FrmTransaction.
        If dt.Rows(1).Item(3) = "Y" Then
            FrmTranPesticide.LblItemID.Text = dt.Rows(1)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(1).Width = 0
            FrmTranPesticide.LblItemID.Visible = False
            FrmTranPesticide.TxtITemID.Visible = False
        End If
        If dt.Rows(2).Item(3) = "Y" Then
            FrmTranPesticide.LblItemCode.Text = dt.Rows(2)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(2).Width = 0
            FrmTranPesticide.LblItemCode.Visible = False
            FrmTranPesticide.TxtItemCode.Visible = False
        End If
        If dt.Rows(3).Item(3) = "Y" Then
            FrmTranPesticide.LblBrandName.Text = dt.Rows(3)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(3).Width = 0
            FrmTranPesticide.LblBrandName.Visible = False
            FrmTranPesticide.TxtBrandName.Visible = False
        End If
        If dt.Rows(4).Item(3) = "Y" Then
            FrmTranPesticide.LblItemName.Text = dt.Rows(4)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(4).Width = 0
            FrmTranPesticide.LblItemName.Visible = False
            FrmTranPesticide.TxtItemName.Visible = False
        End If
        If dt.Rows(5).Item(3) = "Y" Then
            FrmTranPesticide.LblItemDesc.Text = dt.Rows(5)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(5).Width = 0
            FrmTranPesticide.LblItemDesc.Visible = False
            FrmTranPesticide.TxtItemDesc.Visible = False
        End If
        If dt.Rows(6).Item(3) = "Y" Then
            FrmTranPesticide.LblItemType.Text = dt.Rows(6)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(6).Width = 0
            FrmTranPesticide.LblItemType.Visible = False
            FrmTranPesticide.TxtItemType.Visible = False
        End If
        If dt.Rows(7).Item(3) = "Y" Then
            FrmTranPesticide.LblCompany.Text = dt.Rows(7)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(7).Width = 0
            FrmTranPesticide.LblCompany.Visible = False
            FrmTranPesticide.TxtCompany.Visible = False
        End If
        If dt.Rows(8).Item(3) = "Y" Then
            FrmTranPesticide.LblPackingSize.Text = dt.Rows(8)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(8).Width = 0
            FrmTranPesticide.LblPackingSize.Visible = False
            FrmTranPesticide.TxtPackingSize.Visible = False
        End If
        If dt.Rows(9).Item(3) = "Y" Then
            FrmTranPesticide.LblColour.Text = dt.Rows(9)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(9).Width = 0
            FrmTranPesticide.LblColour.Visible = False
            FrmTranPesticide.TxtColour.Visible = False
        End If
        If dt.Rows(10).Item(3) = "Y" Then
            FrmTranPesticide.LblItemSize.Text = dt.Rows(10)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(10).Width = 0
            FrmTranPesticide.LblItemSize.Visible = False
            FrmTranPesticide.TxtItemSize.Visible = False
        End If
        If dt.Rows(11).Item(3) = "Y" Then
            FrmTranPesticide.LblModelNo.Text = dt.Rows(11)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(11).Width = 0
            FrmTranPesticide.LblModelNo.Visible = False
            FrmTranPesticide.TxtModel.Visible = False
        End If
        If dt.Rows(12).Item(3) = "Y" Then
            FrmTranPesticide.LblBatchNo.Text = dt.Rows(12)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(12).Width = 0
            FrmTranPesticide.LblBatchNo.Visible = False
            FrmTranPesticide.TxtBatchNo.Visible = False
        End If
        If dt.Rows(13).Item(3) = "Y" Then
            FrmTranPesticide.LblExpDate.Text = dt.Rows(13)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(13).Width = 0
            FrmTranPesticide.LblExpDate.Visible = False
            FrmTranPesticide.TxtExpDate.Visible = False
        End If
        If dt.Rows(14).Item(3) = "Y" Then
            FrmTranPesticide.LblQty.Text = dt.Rows(14)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(14).Width = 0
            FrmTranPesticide.LblQty.Visible = False
            FrmTranPesticide.TxtQty.Visible = False
        End If
        If dt.Rows(15).Item(3) = "Y" Then
            FrmTranPesticide.LblUnit.Text = dt.Rows(15)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(15).Width = 0
            FrmTranPesticide.LblUnit.Visible = False
            FrmTranPesticide.TxtUnit.Visible = False
        End If
        If dt.Rows(16).Item(3) = "Y" Then
            FrmTranPesticide.LblRate.Text = dt.Rows(16)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(16).Width = 0
            FrmTranPesticide.LblRate.Visible = False
            FrmTranPesticide.TxtRate.Visible = False
        End If
        If dt.Rows(17).Item(3) = "Y" Then
            FrmTranPesticide.LblMRP.Text = dt.Rows(17)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(17).Width = 0
            FrmTranPesticide.LblMRP.Visible = False
            FrmTranPesticide.TxtMRP.Visible = False
        End If
        If dt.Rows(18).Item(3) = "Y" Then
            FrmTranPesticide.LblAmount.Text = dt.Rows(18)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(18).Width = 0
            FrmTranPesticide.LblAmount.Visible = False
            FrmTranPesticide.TxtAmount.Visible = False
        End If
        If dt.Rows(19).Item(3) = "Y" Then
            FrmTranPesticide.LblFreeQty.Text = dt.Rows(19)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(19).Width = 0
            FrmTranPesticide.LblFreeQty.Visible = False
            FrmTranPesticide.TxtFreeQty.Visible = False
        End If
        If dt.Rows(20).Item(3) = "Y" Then
            FrmTranPesticide.LblDisPer.Text = dt.Rows(20)!AlliesName.ToString
            ' As on FrmTransaction, only rows 20, 22 and 24 set the DIS, VAT and EXP flags; their
            ' amount rows set none.
            FrmTranPesticide.DIS_Visible = True
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(20).Width = 0
            FrmTranPesticide.LblDisPer.Visible = False
            FrmTranPesticide.TxtDisPer.Visible = False
            FrmTranPesticide.DIS_Visible = False
        End If
        If dt.Rows(21).Item(3) = "Y" Then
            FrmTranPesticide.LblDiscount.Text = dt.Rows(21)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(21).Width = 0
            FrmTranPesticide.LblDiscount.Visible = False
            FrmTranPesticide.TxtDiscount.Visible = False
        End If
        If dt.Rows(22).Item(3) = "Y" Then
            FrmTranPesticide.LblVatPer.Text = dt.Rows(22)!AlliesName.ToString
            FrmTranPesticide.VAT_Visible = True
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(22).Width = 0
            FrmTranPesticide.LblVatPer.Visible = False
            FrmTranPesticide.TxtVATPer.Visible = False
            FrmTranPesticide.VAT_Visible = False
        End If
        If dt.Rows(23).Item(3) = "Y" Then
            FrmTranPesticide.LblVAT.Text = dt.Rows(23)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(23).Width = 0
            FrmTranPesticide.LblVAT.Visible = False
            FrmTranPesticide.TxtVAT.Visible = False
        End If
        If dt.Rows(24).Item(3) = "Y" Then
            FrmTranPesticide.LblExpPer.Text = dt.Rows(24)!AlliesName.ToString
            FrmTranPesticide.EXP_Visible = True
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(24).Width = 0
            FrmTranPesticide.LblExpPer.Visible = False
            FrmTranPesticide.TxtExpPer.Visible = False
            FrmTranPesticide.EXP_Visible = False
        End If
        If dt.Rows(25).Item(3) = "Y" Then
            FrmTranPesticide.LblExp.Text = dt.Rows(25)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(25).Width = 0
            FrmTranPesticide.LblExp.Visible = False
            FrmTranPesticide.TxtExp.Visible = False
        End If
        ' From row 26 onward, this method maps rows to different fields than SetTransactionColumn
        ' does: Total, Uno, SysBatchNo, then three further fields. The pesticide form's panel
        ' layout must follow this order. At least 32 rows are needed.
        If dt.Rows(26).Item(3) = "Y" Then
            FrmTranPesticide.LblTotal.Text = dt.Rows(26)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(26).Width = 0
            FrmTranPesticide.LblTotal.Visible = False
            FrmTranPesticide.TxtTotal.Visible = False
        End If
        If dt.Rows(27).Item(3) = "Y" Then
            FrmTranPesticide.LblUno.Text = dt.Rows(27)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(27).Width = 0
            FrmTranPesticide.LblUno.Visible = False
            FrmTranPesticide.TxtUNO.Visible = False
        End If
        If dt.Rows(28).Item(3) = "Y" Then
            FrmTranPesticide.LblSysBatchNo.Text = dt.Rows(28)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(28).Width = 0
            FrmTranPesticide.LblSysBatchNo.Visible = False
            FrmTranPesticide.TxtSysBatchNo.Visible = False
        End If

        If dt.Rows(29).Item(3) = "Y" Then
            ' Row 29 pairs lbl30 with txtMRK. Their names share no stem, so both have to move
            ' together if either is renamed.
            FrmTranPesticide.lbl30.Text = dt.Rows(29)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(29).Width = 0
            FrmTranPesticide.lbl30.Visible = False
            FrmTranPesticide.txtMRK.Visible = False
        End If
        If dt.Rows(30).Item(3) = "Y" Then
            ' Row 30 drives the lblPest and txtPest pair and panel column 30.
            FrmTranPesticide.lblPest.Text = dt.Rows(30)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(30).Width = 0
            FrmTranPesticide.lblPest.Visible = False
            FrmTranPesticide.txtPest.Visible = False
        End If
        ' Row 31 is the last row read. This means the 32-row minimum applies to ItemSetting as
        ' well as ItemSettingPesticide whenever this form uses them, because every transaction
        ' type reaches this block.
        If dt.Rows(31).Item(3) = "Y" Then
            FrmTranPesticide.lblcrop.Text = dt.Rows(31)!AlliesName.ToString
        Else
            FrmTranPesticide.TableLayoutPanel2.ColumnStyles(31).Width = 0
            FrmTranPesticide.lblcrop.Visible = False
            FrmTranPesticide.txtcrop.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Gives DGVTax and DGVDis the same seven columns in the same order, so index 0 to 6 means
    ''' TaxWages through UENO in both grids. UENO is kept but hidden. Any rows already entered are
    ''' cleared.
    ''' </summary>
    Public Sub SetColumnInTranSactionTaxGrid()
        ' Only FrmTransaction's two grids are touched here; FrmTranPesticide gets the same layout
        ' from the next method.
        With FrmTransaction.DGVTax
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("TaxWages", "Tax / Wages")
            .Columns.Add("TaxOn", "On")
            .Columns.Add("Taxable", "Taxable")
            .Columns.Add("PM", "+/-")
            .Columns.Add("Per", "%")
            .Columns.Add("Amt", "Amount")
            .Columns.Add("UENO", "UENO")
            ' Widths are in pixels. Taxable is the narrowest visible column at 30, against 40 to
            ' 115 for the rest.
            .Columns.Item("TaxWages").Width = 115
            .Columns.Item("TaxOn").Width = 96
            .Columns.Item("Taxable").Width = 30
            .Columns.Item("PM").Width = 50
            .Columns.Item("Per").Width = 40
            .Columns.Item("Amt").Width = 50
            ' A hidden column still stores values. UENO cells can be read and written by code
            ' while the user never sees them.
            .Columns.Item("UENO").Visible = False
            ' The +/- and % columns are right-aligned, while Amt is set to MiddleLeft.
            .Columns.Item("PM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Per").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With

        With FrmTransaction.DGVDis
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("TaxWages", "Tax / Wages")
            .Columns.Add("TaxOn", "On")
            .Columns.Add("Taxable", "Taxable")
            .Columns.Add("PM", "+/-")
            .Columns.Add("Per", "%")
            .Columns.Add("Amt", "Amount")
            .Columns.Add("UENO", "UENO")
            ' DGVDis sets the same widths by index. The columns were just added in order, so index
            ' 0 is TaxWages and index 6 is UENO, matching the by-name settings on DGVTax.
            .Columns.Item(0).Width = 115
            .Columns.Item(1).Width = 96
            .Columns.Item(2).Width = 30
            .Columns.Item(3).Width = 50
            .Columns.Item(4).Width = 40
            .Columns.Item(5).Width = 50
            .Columns.Item(6).Visible = False
            .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
    End Sub

    ''' <summary>
    ''' Same layout as SetColumnInTranSactionTaxGrid, applied to FrmTranPesticide's two grids.
    ''' </summary>
    Public Sub SetColumnInTranSactionTaxGridPesticide()
        ' Both pesticide grids use the by-index form. The result matches FrmTransaction's grids
        ' column for column.
        With FrmTranPesticide.DGVTax
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("TaxWages", "Tax / Wages")
            .Columns.Add("TaxOn", "On")
            .Columns.Add("Taxable", "Taxable")
            .Columns.Add("PM", "+/-")
            .Columns.Add("Per", "%")
            .Columns.Add("Amt", "Amount")
            .Columns.Add("UENO", "UENO")
            .Columns.Item(0).Width = 115
            .Columns.Item(1).Width = 96
            .Columns.Item(2).Width = 30
            .Columns.Item(3).Width = 50
            .Columns.Item(4).Width = 40
            .Columns.Item(5).Width = 50
            .Columns.Item(6).Visible = False
            .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With

        With FrmTranPesticide.DGVDis
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("TaxWages", "Tax / Wages")
            .Columns.Add("TaxOn", "On")
            .Columns.Add("Taxable", "Taxable")
            .Columns.Add("PM", "+/-")
            .Columns.Add("Per", "%")
            .Columns.Add("Amt", "Amount")
            .Columns.Add("UENO", "UENO")
            .Columns.Item(0).Width = 115
            .Columns.Item(1).Width = 96
            .Columns.Item(2).Width = 30
            .Columns.Item(3).Width = 50
            .Columns.Item(4).Width = 40
            .Columns.Item(5).Width = 50
            .Columns.Item(6).Visible = False
            .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
    End Sub

    ''' <summary>
    ''' This method only ever hides controls and never makes them visible. It relies on them
    ''' starting visible on the form.
    ''' </summary>
    Public Sub SetAsPerTrType()
        ' Only UseStockAnalisys and LblQTip are reset up front. UseProfitAnalisys, Update_Stock
        ' and Update_Ac are not reset, so a type that does not set them keeps whatever values the
        ' form already held. Quotation sets none of them.
        FrmTransaction.UseStockAnalisys = False
        ' LblQTip is hidden first and shown again only by the Sale Order branch and the sale
        ' invoice branch.
        FrmTransaction.LblQTip.Visible = False
        With FrmTransaction
            ' Each type is a separate If, so one label can pass through several blocks. Example:
            ' Sale Delivery Challan runs the shared challan block, then its own stock block, then
            ' the final block after the combos are filled.
            If .LblTransactionType.Text = "Purchase Order" Then
                .LblTNo.Text = "P.O. No"
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblGodown.Visible = False
                .CmbGodown.Visible = False
                .LblCash.Visible = False
                .TxtCash.Visible = False
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
                ' Orders set no stock direction or account side, so StockUpdateFor and AcUpdateFor
                ' keep whatever values they held before.
                FrmTransaction.UseStockAnalisys = True
                FrmTransaction.UseProfitAnalisys = False
            End If
            ' Sale Order hides the same order, challan, godown and cash fields as Purchase Order,
            ' but it leaves the salesman pair visible.
            If .LblTransactionType.Text = "Sale Order" Then
                .LblTNo.Text = "S.O. No"
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblGodown.Visible = False
                .CmbGodown.Visible = False
                .LblCash.Visible = False
                .TxtCash.Visible = False
                FrmTransaction.UseStockAnalisys = True
                FrmTransaction.UseProfitAnalisys = False
                FrmTransaction.LblQTip.Visible = True
            End If
            ' Both challan types hide the gross panel and all payment controls: cash, pay type and
            ' cash/bank.
            If .LblTransactionType.Text = "Purchase Delivery Challan" Or .LblTransactionType.Text = "Sale Delivery Challan" Then
                .LblTNo.Text = "D.C. No"
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtDCDate.Visible = False
                ' PanelGross is hidden only for the two challan types; no other branch here
                ' changes it.
                .PanelGross.Visible = False
                .LblCash.Visible = False
                .TxtCash.Visible = False
                .cmbPaytype.Visible = False
                .CmbCashBank.Visible = False
                .LblCashBank.Visible = False
                .lblPaytype.Visible = False
            End If
            If .LblTransactionType.Text = "Purchase Delivery Challan" Then
                ' Purchase Delivery Challan updates stock inward, but it sets no account update
                ' and no analysis flags of its own.
                FrmTransaction.Update_Stock = True
                ' Purchases and sale returns use StockUpdateFor "I". Sales, sale challans and
                ' purchase returns use "O".
                FrmTransaction.StockUpdateFor = "I"
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
            End If
            If .LblTransactionType.Text = "Credit Purchase" Or .LblTransactionType.Text = "Cash Purchase" Then
                Dim SqlStr As String
                ' The order link fields stay visible only when ModuleSelection has the module
                ' marked IsRequired='YES'. The same rule applies to the challan link below.
                SqlStr = "Select * from ModuleSelection where ModuleName='Purchase Order' and IsRequired='YES'"
                ' When RowStatus returns False for this query, the three order-link controls are
                ' hidden. A True result leaves them as they already are.
                If RowStatus(SqlStr) = False Then
                    FrmTransaction.CmbOrderNo.Visible = False
                    FrmTransaction.LblOrderNo.Visible = False
                    FrmTransaction.TxtOrderDate.Visible = False
                End If
                SqlStr = "Select * from ModuleSelection where ModuleName='Purchase Delivery Challan' and IsRequired='YES'"
                If RowStatus(SqlStr) = False Then
                    FrmTransaction.CmbDCNo.Visible = False
                    FrmTransaction.LblDCNo.Visible = False
                    FrmTransaction.TxtDCDate.Visible = False
                End If
                FrmTransaction.Update_Stock = True
                FrmTransaction.StockUpdateFor = "I"
                .LblTNo.Text = "Tr. No"
                FrmTransaction.Update_Stock = True
                FrmTransaction.StockUpdateFor = "I"
                ' Credit Purchase and Cash Purchase both post stock inward and post to accounts on
                ' the purchase side.
                FrmTransaction.Update_Ac = True
                ' AcUpdateFor is "P" for the purchase side, including purchase return, and "S" for
                ' the sale side, including sale return.
                FrmTransaction.AcUpdateFor = "P"
                FrmTransaction.UseStockAnalisys = True
                FrmTransaction.UseProfitAnalisys = False
                ' LblCash reads Cash Paid for purchases and sale returns, and Cash Received for
                ' sale invoices and purchase returns.
                .LblCash.Text = "Cash Paid"
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
            End If
            ' Quotation hides the same fields as Sale Order, but it sets no flags and does not
            ' show LblQTip.
            If .LblTransactionType.Text = "Quotation" Then
                .LblTNo.Text = "Quotation No"
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblGodown.Visible = False
                .CmbGodown.Visible = False
                .LblCash.Visible = False
                .TxtCash.Visible = False
            End If
            ' Sale challans move stock outward, the reverse of purchase challans.
            If .LblTransactionType.Text = "Sale Delivery Challan" Then
                FrmTransaction.Update_Stock = True
                FrmTransaction.StockUpdateFor = "O"
            End If
            ' Pesticide Sale is included, so a FrmTransaction carrying that label is configured
            ' exactly as a sale invoice.
            If .LblTransactionType.Text = "Cash Sale" Or .LblTransactionType.Text = "Credit Sale" Or .LblTransactionType.Text = "WholeSale" Or .LblTransactionType.Text = "Pesticide Sale" Then
                Dim SqlStr As String
                SqlStr = "Select * from ModuleSelection where ModuleName='Sale Order' and IsRequired='YES'"
                If RowStatus(SqlStr) = False Then
                    FrmTransaction.CmbOrderNo.Visible = False
                    FrmTransaction.LblOrderNo.Visible = False
                    FrmTransaction.TxtOrderDate.Visible = False
                End If
                SqlStr = "Select * from ModuleSelection where ModuleName='Sale Delivery Challan' and IsRequired='YES'"
                If RowStatus(SqlStr) = False Then
                    FrmTransaction.CmbDCNo.Visible = False
                    FrmTransaction.LblDCNo.Visible = False
                    FrmTransaction.TxtDCDate.Visible = False
                End If
                FrmTransaction.Update_Stock = True
                FrmTransaction.StockUpdateFor = "O"
                .LblTNo.Text = "Inv. No"
                FrmTransaction.UseStockAnalisys = True
                ' Sale invoices and Purchase Return are the only types here that set
                ' UseProfitAnalisys to True.
                FrmTransaction.UseProfitAnalisys = True
                FrmTransaction.Update_Stock = True
                FrmTransaction.StockUpdateFor = "O"
                FrmTransaction.Update_Ac = True
                FrmTransaction.AcUpdateFor = "S"
                .LblCash.Text = "Cash Received"
                ' The barcode checkbox is shown and pre-checked only for sale invoices, and only
                ' when UseBarcode is on.
                If UseBarcode = True Then
                    .ChkBarcode.Visible = True
                    .ChkBarcode.Checked = True
                Else
                    .ChkBarcode.Visible = False
                    .ChkBarcode.Checked = False
                End If
                FrmTransaction.LblQTip.Visible = True
            End If
            ' Purchase Return hides the order and challan links outright, without the
            ' ModuleSelection check that purchase invoices use. It sends stock outward while
            ' posting on the purchase side.
            If .LblTransactionType.Text = "Purchase Return" Then
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblTNo.Text = "Entry No"
                FrmTransaction.UseStockAnalisys = True
                FrmTransaction.UseProfitAnalisys = True
                FrmTransaction.Update_Stock = True
                FrmTransaction.StockUpdateFor = "O"
                FrmTransaction.Update_Ac = True
                FrmTransaction.AcUpdateFor = "P"
                .LblCash.Text = "Cash Received"
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
            End If
            ' Sale Return takes stock inward and posts on the sale side. It leaves
            ' UseStockAnalisys False and does not set UseProfitAnalisys, so that flag keeps its
            ' earlier value.
            If .LblTransactionType.Text = "Sale Return" Then
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblTNo.Text = "Entry No"
                FrmTransaction.UseStockAnalisys = False
                FrmTransaction.Update_Stock = True
                FrmTransaction.StockUpdateFor = "I"
                FrmTransaction.Update_Ac = True
                FrmTransaction.AcUpdateFor = "S"
                .LblCash.Text = "Cash Paid"
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
            End If
            ' The combos are filled for every transaction type, including types whose godown or
            ' salesman combo was hidden above.
            AddCombo("Select Godown from GodownMast Order By Godown", .CmbGodown, "")
            ' Only accounts in the SALE department are listed as salesmen.
            AddCombo("Select Account_Name from AcMaster Where Department='SALE'", .CmbSalesMan, " ")
            ' The area combo is filled for every type, and this method never hides it.
            AddCombo("Select Area from AreaMast order by Area", .CmbArea, "")
            ' This runs after the combos are filled. It sets Sale Delivery Challan's analysis
            ' flags, which the earlier challan blocks leave alone.
            If FrmTransaction.LblTransactionType.Text = "Sale Delivery Challan" Then
                FrmTransaction.UseStockAnalisys = True
                FrmTransaction.UseProfitAnalisys = False
                FrmTransaction.CmbSalesMan.Visible = False
                FrmTransaction.LblSalesMan.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same type rules as SetAsPerTrType, applied to FrmTranPesticide. Pesticide Sale joins the
    ''' cash, credit and wholesale sale branch.
    ''' </summary>
    Public Sub SetAsPerTrTypePesticide()
        ' As in SetAsPerTrType, only this flag and LblQTip are reset. The other flags carry over
        ' from earlier use of the form.
        FrmTranPesticide.UseStockAnalisys = False
        FrmTranPesticide.LblQTip.Visible = False
        With FrmTranPesticide
            If .LblTransactionType.Text = "Purchase Order" Then
                .LblTNo.Text = "P.O. No"
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblGodown.Visible = False
                .CmbGodown.Visible = False
                .LblCash.Visible = False
                .TxtCash.Visible = False
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
                ' As in SetAsPerTrType, orders leave Update_Stock, Update_Ac, StockUpdateFor and
                ' AcUpdateFor as they were.
                FrmTranPesticide.UseStockAnalisys = True
                FrmTranPesticide.UseProfitAnalisys = False
            End If
            If .LblTransactionType.Text = "Sale Order" Then
                .LblTNo.Text = "S.O. No"
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblGodown.Visible = False
                .CmbGodown.Visible = False
                .LblCash.Visible = False
                .TxtCash.Visible = False
                FrmTranPesticide.UseStockAnalisys = True
                FrmTranPesticide.UseProfitAnalisys = False
                FrmTranPesticide.LblQTip.Visible = True
            End If
            ' Challans on this form also hide PanelGross and every payment control.
            If .LblTransactionType.Text = "Purchase Delivery Challan" Or .LblTransactionType.Text = "Sale Delivery Challan" Then
                .LblTNo.Text = "D.C. No"
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtDCDate.Visible = False
                .PanelGross.Visible = False
                .LblCash.Visible = False
                .TxtCash.Visible = False
                .cmbPaytype.Visible = False
                .CmbCashBank.Visible = False
                .LblCashBank.Visible = False
                .lblPaytype.Visible = False
            End If
            If .LblTransactionType.Text = "Purchase Delivery Challan" Then
                FrmTranPesticide.Update_Stock = True
                FrmTranPesticide.StockUpdateFor = "I"
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
            End If
            If .LblTransactionType.Text = "Credit Purchase" Or .LblTransactionType.Text = "Cash Purchase" Then
                Dim SqlStr As String
                SqlStr = "Select * from ModuleSelection where ModuleName='Purchase Order' and IsRequired='YES'"
                ' These are the same ModuleSelection queries used for FrmTransaction. One setting
                ' therefore controls the link fields on both forms.
                If RowStatus(SqlStr) = False Then
                    FrmTranPesticide.CmbOrderNo.Visible = False
                    FrmTranPesticide.LblOrderNo.Visible = False
                    FrmTranPesticide.TxtOrderDate.Visible = False
                End If
                SqlStr = "Select * from ModuleSelection where ModuleName='Purchase Delivery Challan' and IsRequired='YES'"
                If RowStatus(SqlStr) = False Then
                    FrmTranPesticide.CmbDCNo.Visible = False
                    FrmTranPesticide.LblDCNo.Visible = False
                    FrmTranPesticide.TxtDCDate.Visible = False
                End If
                FrmTranPesticide.Update_Stock = True
                FrmTranPesticide.StockUpdateFor = "I"
                .LblTNo.Text = "Tr. No"
                FrmTranPesticide.Update_Stock = True
                FrmTranPesticide.StockUpdateFor = "I"
                FrmTranPesticide.Update_Ac = True
                FrmTranPesticide.AcUpdateFor = "P"
                FrmTranPesticide.UseStockAnalisys = True
                FrmTranPesticide.UseProfitAnalisys = False
                .LblCash.Text = "Cash Paid"
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
            End If
            If .LblTransactionType.Text = "Quotation" Then
                .LblTNo.Text = "Quotation No"
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblGodown.Visible = False
                .CmbGodown.Visible = False
                .LblCash.Visible = False
                .TxtCash.Visible = False
            End If
            If .LblTransactionType.Text = "Sale Delivery Challan" Then
                FrmTranPesticide.Update_Stock = True
                FrmTranPesticide.StockUpdateFor = "O"
            End If
            ' Pesticide Sale takes the same order and challan rules, stock direction "O" and
            ' account side "S" as the other sales.
            If .LblTransactionType.Text = "Cash Sale" Or .LblTransactionType.Text = "Credit Sale" Or .LblTransactionType.Text = "WholeSale" Or FrmTranPesticide.LblTransactionType.Text = "Pesticide Sale" Then
                Dim SqlStr As String
                SqlStr = "Select * from ModuleSelection where ModuleName='Sale Order' and IsRequired='YES'"
                If RowStatus(SqlStr) = False Then
                    FrmTranPesticide.CmbOrderNo.Visible = False
                    FrmTranPesticide.LblOrderNo.Visible = False
                    FrmTranPesticide.TxtOrderDate.Visible = False
                End If
                SqlStr = "Select * from ModuleSelection where ModuleName='Sale Delivery Challan' and IsRequired='YES'"
                If RowStatus(SqlStr) = False Then
                    FrmTranPesticide.CmbDCNo.Visible = False
                    FrmTranPesticide.LblDCNo.Visible = False
                    FrmTranPesticide.TxtDCDate.Visible = False
                End If
                FrmTranPesticide.Update_Stock = True
                FrmTranPesticide.StockUpdateFor = "O"
                .LblTNo.Text = "Inv. No"
                FrmTranPesticide.UseStockAnalisys = True
                FrmTranPesticide.UseProfitAnalisys = True
                FrmTranPesticide.Update_Stock = True
                FrmTranPesticide.StockUpdateFor = "O"
                FrmTranPesticide.Update_Ac = True
                FrmTranPesticide.AcUpdateFor = "S"
                .LblCash.Text = "Cash Received"
                ' ChkBarcode follows UseBarcode here as well, and this includes Pesticide Sale.
                If UseBarcode = True Then
                    .ChkBarcode.Visible = True
                    .ChkBarcode.Checked = True
                Else
                    .ChkBarcode.Visible = False
                    .ChkBarcode.Checked = False
                End If
                FrmTranPesticide.LblQTip.Visible = True
            End If
            ' Purchase Return here also sends stock outward, posts on the purchase side and turns
            ' on both analysis flags.
            If .LblTransactionType.Text = "Purchase Return" Then
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblTNo.Text = "Entry No"
                FrmTranPesticide.UseStockAnalisys = True
                FrmTranPesticide.UseProfitAnalisys = True
                FrmTranPesticide.Update_Stock = True
                FrmTranPesticide.StockUpdateFor = "O"
                FrmTranPesticide.Update_Ac = True
                FrmTranPesticide.AcUpdateFor = "P"
                .LblCash.Text = "Cash Received"
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
            End If
            If .LblTransactionType.Text = "Sale Return" Then
                .LblOrderNo.Visible = False
                .CmbOrderNo.Visible = False
                .LblDCNo.Visible = False
                .CmbDCNo.Visible = False
                .TxtOrderDate.Visible = False
                .TxtDCDate.Visible = False
                .LblTNo.Text = "Entry No"
                ' Sale Return leaves UseProfitAnalisys untouched on this form too.
                FrmTranPesticide.UseStockAnalisys = False
                FrmTranPesticide.Update_Stock = True
                FrmTranPesticide.StockUpdateFor = "I"
                FrmTranPesticide.Update_Ac = True
                FrmTranPesticide.AcUpdateFor = "S"
                .LblCash.Text = "Cash Paid"
                .CmbSalesMan.Visible = False
                .LblSalesMan.Visible = False
            End If
            ' The combos are filled for every type, as in SetAsPerTrType.
            AddCombo("Select Godown from GodownMast Order By Godown", .CmbGodown, "")
            ' This is the same salesman query as in SetAsPerTrType, so only SALE department
            ' accounts are listed.
            AddCombo("Select Account_Name from AcMaster Where Department='SALE'", .CmbSalesMan, " ")
            AddCombo("Select Area from AreaMast order by Area", .CmbArea, "")
            ' Sale Delivery Challan's analysis flags and salesman hiding are applied last, after
            ' the combos are filled, as on FrmTransaction.
            If FrmTranPesticide.LblTransactionType.Text = "Sale Delivery Challan" Then
                FrmTranPesticide.UseStockAnalisys = True
                FrmTranPesticide.UseProfitAnalisys = False
                FrmTranPesticide.CmbSalesMan.Visible = False
                FrmTranPesticide.LblSalesMan.Visible = False
            End If
        End With
    End Sub
End Module
