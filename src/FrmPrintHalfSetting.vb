' Lets the user place and style the objects of a half-page print layout stored in
' ReportHalfPrintSetting, with labels on this form as a live preview. On load the SettingFor key
' moves from TransactionType into LblSettingFor, and every query then filters on that label.
' GetValueFromDB lays out the preview labels from the stored rows. Clicking a label or picking a
' name in CmbControls loads that row into the editor controls, whose change events call
' SetControlasPerProperty to move or restyle the matching label at once. BtnSave writes the editor
' values back to the row, and stored positions and sizes are 15 times the on-screen pixel values.
Imports HPLib.DBHandel
Imports System.Data.OleDb
Public Class FrmPrintHalfSetting

    Private Sub FrmPrintHalfSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Order matters here: LblSettingFor must hold the key before AddCombo and GetValueFromDB build
    ''' their queries from it. The click handlers are wired only after the labels have been laid
    ''' out.
    ''' </summary>
    Private Sub FrmPrintHalfSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblSettingFor.Text = TransactionType
        ' TransactionType is read once and then emptied. From here on, LblSettingFor is the only
        ' place the key lives for this form.
        TransactionType = ""
        ' The object names come from ObjName, ordered by SrNo and limited to the current
        ' SettingFor. Quotes are doubled so that a key containing an apostrophe still forms valid
        ' SQL.
        AddCombo("Select ObjName from ReportHalfPrintSetting where SettingFor='" & LblSettingFor.Text.Replace("'", "''") & "' Order By SrNo", CmbControls, "")
        Dim ObjFonts As FontFamily
        For Each ObjFonts In FontFamily.Families
            CmbFont.Items.Add(ObjFonts.GetName(1))
        Next
        GetValueFromDB()
        ' Among labels sitting directly on the form, only those exactly 1 pixel wide or 1 pixel
        ' high are made clickable. Other labels placed directly on the form get no handler.
        For Each ObjCtrl As Control In Me.Controls
            If TypeOf ObjCtrl Is Label Then
                If ObjCtrl.Width = 1 Then
                    AddHandler ObjCtrl.Click, AddressOf GetProperties
                End If
                If ObjCtrl.Height = 1 Then
                    AddHandler ObjCtrl.Click, AddressOf GetProperties
                End If
            End If
        Next
        ' Every label inside the four section containers becomes clickable, whatever its size.
        For Each ObjCtrl As Control In Section2.Controls
            If TypeOf ObjCtrl Is Label Then
                AddHandler ObjCtrl.Click, AddressOf GetProperties
            End If
        Next
        For Each ObjCtrl As Control In GroupHeaderSection1.Controls
            If TypeOf ObjCtrl Is Label Then
                AddHandler ObjCtrl.Click, AddressOf GetProperties
            End If
        Next
        For Each ObjCtrl As Control In Section3.Controls
            If TypeOf ObjCtrl Is Label Then
                AddHandler ObjCtrl.Click, AddressOf GetProperties
            End If
        Next
        For Each ObjCtrl As Control In Section5.Controls
            If TypeOf ObjCtrl Is Label Then
                AddHandler ObjCtrl.Click, AddressOf GetProperties
            End If
        Next

    End Sub
    ''' <summary>
    ''' Clears the red highlight and border from the same set of labels that the load handler makes
    ''' clickable. It uses the same rule: 1-pixel-thick labels on the form itself, and all labels in
    ''' the four sections.
    ''' </summary>
    Private Sub CancelSelection()
        For Each ObjCtrl As Control In Me.Controls
            If TypeOf ObjCtrl Is Label Then
                Dim LblMain As Label = ObjCtrl
                If LblMain.Height = 1 Then
                    LblMain.BorderStyle = BorderStyle.None
                    LblMain.BackColor = Color.LightGray
                End If
                If LblMain.Width = 1 Then
                    LblMain.BorderStyle = BorderStyle.None
                    LblMain.BackColor = Color.LightGray
                End If
            End If
        Next
        For Each ObjCtrl As Control In Section2.Controls
            If TypeOf ObjCtrl Is Label Then
                Dim LblMain As Label = ObjCtrl
                LblMain.BorderStyle = BorderStyle.None
                LblMain.BackColor = Color.LightGray
            End If
        Next
        For Each ObjCtrl As Control In GroupHeaderSection1.Controls
            If TypeOf ObjCtrl Is Label Then
                Dim LblMain As Label = ObjCtrl
                LblMain.BorderStyle = BorderStyle.None
                LblMain.BackColor = Color.LightGray
            End If
        Next
        For Each ObjCtrl As Control In Section3.Controls
            If TypeOf ObjCtrl Is Label Then
                Dim LblMain As Label = ObjCtrl
                LblMain.BorderStyle = BorderStyle.None
                LblMain.BackColor = Color.LightGray
            End If
        Next
        For Each ObjCtrl As Control In Section5.Controls
            If TypeOf ObjCtrl Is Label Then
                Dim LblMain As Label = ObjCtrl
                LblMain.BorderStyle = BorderStyle.None
                LblMain.BackColor = Color.LightGray
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads the chosen object's stored row into the editors. Each assignment to an editor raises
    ''' that editor's change event, so SetControlasPerProperty also pushes every loaded value
    ''' straight onto the preview label.
    ''' </summary>
    Private Sub CmbControls_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbControls.SelectedIndexChanged
        If CmbControls.Text = "" Then Exit Sub
        ' Every editor is disabled first. Only the editors that match the row's ObjType are
        ' re-enabled below, so a type not listed here leaves all of them disabled.
        AllDisable()
        Try
            CancelSelection()
            ' Controls.Find searches nested containers too. If no control has this name, indexing
            ' the empty array throws, and the empty Catch skips the highlight while the row is
            ' still loaded below.
            Dim ObjCtrl As Control = Controls.Find(CmbControls.Text, True)(0)
            If TypeOf ObjCtrl Is Label Then
                Dim LblMain As Label = ObjCtrl
                ' Only labels thicker than 1 pixel both ways get a border. Line labels show the
                ' selection by their red colour alone.
                If LblMain.Height > 1 And LblMain.Width > 1 Then
                    LblMain.BorderStyle = BorderStyle.FixedSingle
                End If
                LblMain.BackColor = Color.Red
            End If
        Catch ex As Exception

        End Try
        ' Assumes ViewRecord returns Nothing when no row matches; every editor then stays
        ' disabled.
        Dim DRSetting As DataRow = ViewRecord("Select * from ReportHalfPrintSetting where ObjName='" & CmbControls.Text.Replace("'", "''") & "' and SettingFor='" & LblSettingFor.Text.Replace("'", "''") & "'")
        If Not IsNothing(DRSetting) Then
            ' The ObjType checks are exact, case-sensitive string compares. VLINE edits only Left
            ' and HLINE only Top, while IMAGE also edits size, and Field or TextBox edit size,
            ' caption, alignment and font as well.
            If DRSetting("ObjType").ToString = "VLINE" Then
                CmbDisplay.Enabled = True
                CmbLeft.Enabled = True
                CmbDisplay.Text = DRSetting.Item("Display").ToString
                ' Val turns an empty or non-numeric cell into 0, so a missing value loads as 0.
                CmbLeft.Value = Val(DRSetting.Item("Location_Left").ToString)
            End If
            If DRSetting("ObjType").ToString = "HLINE" Then
                CmbDisplay.Enabled = True
                CmbTop.Enabled = True
                CmbDisplay.Text = DRSetting.Item("Display").ToString
                CmbTop.Value = Val(DRSetting.Item("Location_Top").ToString)
            End If
            If DRSetting("ObjType").ToString = "IMAGE" Then
                CmbDisplay.Enabled = True
                CmbTop.Enabled = True
                CmbLeft.Enabled = True
                CmbHeight.Enabled = True
                CmbWidth.Enabled = True
                CmbDisplay.Text = DRSetting.Item("Display").ToString
                CmbTop.Value = Val(DRSetting.Item("Location_Top").ToString)
                CmbLeft.Value = Val(DRSetting.Item("Location_Left").ToString)
                CmbHeight.Value = Val(DRSetting.Item("Size_Height").ToString)
                CmbWidth.Value = Val(DRSetting.Item("Size_Width").ToString)
            End If
            If DRSetting("ObjType").ToString = "Field" Or DRSetting("ObjType").ToString = "TextBox" Then
                CmbDisplay.Enabled = True
                CmbTop.Enabled = True
                CmbLeft.Enabled = True
                CmbHeight.Enabled = True
                CmbWidth.Enabled = True
                TxtText.Enabled = True
                CmbAlign.Enabled = True
                CmbFont.Enabled = True
                CmbFontSize.Enabled = True
                CmbBold.Enabled = True
                CmbItalic.Enabled = True
                CmbDisplay.Text = DRSetting.Item("Display").ToString
                CmbTop.Value = Val(DRSetting.Item("Location_Top").ToString)
                CmbLeft.Value = Val(DRSetting.Item("Location_Left").ToString)
                CmbHeight.Value = Val(DRSetting.Item("Size_Height").ToString)
                CmbWidth.Value = Val(DRSetting.Item("Size_Width").ToString)
                TxtText.Text = DRSetting.Item("Obj_Caption").ToString
                CmbAlign.Text = DRSetting.Item("Obj_Align").ToString
                CmbFont.Text = DRSetting.Item("Font_Name").ToString
                CmbFontSize.Value = Val(DRSetting.Item("Font_Size").ToString)
                CmbBold.Text = DRSetting.Item("Font_Bold").ToString
                CmbItalic.Text = DRSetting.Item("Font_Italic").ToString
            End If
        End If
    End Sub
    Private Sub AllDisable()
        CmbDisplay.Enabled = False
        CmbTop.Enabled = False
        CmbLeft.Enabled = False
        CmbHeight.Enabled = False
        CmbWidth.Enabled = False
        TxtText.Enabled = False
        CmbAlign.Enabled = False
        CmbFont.Enabled = False
        CmbFontSize.Enabled = False
        CmbBold.Enabled = False
        CmbItalic.Enabled = False
    End Sub
    ''' <summary>
    ''' Saves the editors back to the selected object's row. The same WHERE clause feeds both a
    ''' DataSet that gets updated and a ViewRecord lookup that decides the ObjType branch.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If CmbControls.Text = "" Then
            MsgBox("Select Control!", vbCritical, Me.Text)
            CmbControls.Focus()
            Exit Sub
        End If
        Dim SqlStr As String = "Select * from ReportHalfPrintSetting where ObjName='" & CmbControls.Text.Replace("'", "''") & "' and SettingFor='" & LblSettingFor.Text.Replace("'", "''") & "'"
        Dim daMain As New OleDbDataAdapter(SqlStr, Cnstr)
        ' The command builder generates the UPDATE from the SELECT. That needs
        ' ReportHalfPrintSetting to expose key information for the row being changed.
        Dim cmdMain As New OleDbCommandBuilder(daMain)
        Dim dsMain As New DataSet
        daMain.Fill(dsMain, "RptSetting")
        Dim DRSetting As DataRow = ViewRecord(SqlStr)
        If Not IsNothing(DRSetting) Then
            ' Rows(0) is taken on the assumption that ObjName together with SettingFor selects one
            ' row. Any further matches are left untouched.
            Dim DR1 As DataRow = dsMain.Tables("RptSetting").Rows(0)
            ' Each branch writes only the columns its editors enabled, mirroring the load code.
            ' For a VLINE, for example, only Display and Location_Left change.
            If DRSetting("ObjType").ToString = "VLINE" Then
                DR1.Item("Display") = CmbDisplay.Text
                DR1.Item("Location_Left") = CmbLeft.Value
            End If
            If DRSetting("ObjType").ToString = "HLINE" Then
                DR1.Item("Display") = CmbDisplay.Text
                DR1.Item("Location_Top") = CmbTop.Value
            End If
            If DRSetting("ObjType").ToString = "IMAGE" Then
                DR1.Item("Display") = CmbDisplay.Text
                DR1.Item("Location_Top") = CmbTop.Value
                DR1.Item("Location_Left") = CmbLeft.Value
                DR1.Item("Size_Height") = CmbHeight.Value
                DR1.Item("Size_Width") = CmbWidth.Value
            End If
            If DRSetting("ObjType").ToString = "Field" Or DRSetting("ObjType").ToString = "TextBox" Then
                DR1.Item("Display") = CmbDisplay.Text
                DR1.Item("Location_Top") = CmbTop.Value
                DR1.Item("Location_Left") = CmbLeft.Value
                DR1.Item("Size_Height") = CmbHeight.Value
                DR1.Item("Size_Width") = CmbWidth.Value
                DR1.Item("Obj_Caption") = TxtText.Text
                DR1.Item("Obj_Align") = CmbAlign.Text
                DR1.Item("Font_Name") = CmbFont.Text
                DR1.Item("Font_Size") = CmbFontSize.Value
                DR1.Item("Font_Bold") = CmbBold.Text
                DR1.Item("Font_Italic") = CmbItalic.Text
            End If
            ' Only the modified row is sent back; if no ObjType branch matched, the row is
            ' unchanged.
            daMain.Update(dsMain, "RptSetting")
        End If
        daMain = Nothing
        dsMain = Nothing
        cmdMain = Nothing
        ' The log entry and the success message run only when a row was found.
        If Not IsNothing(DRSetting) Then
            UpdateLog("UPDATE", "Print Half Setting", 0)
            MsgBox("Setting Sucessfully Updated!", vbInformation, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Applies every stored row for this SettingFor to the label of the same name, in SrNo order.
    ''' Each row sits in its own Try, so a missing control or a bad value skips only that row.
    ''' </summary>
    Private Sub GetValueFromDB()
        Dim SqlStr As String = "Select * from ReportHalfPrintSetting where SettingFor='" & LblSettingFor.Text.Replace("'", "''") & "' Order By SrNo"
        Dim DtbMain As DataTable = GridSet(SqlStr)
        For RwIndex As Integer = 0 To DtbMain.Rows.Count - 1
            Dim DRRec As DataRow = DtbMain.Rows(RwIndex)
            Try
                ' CancelSelection runs once per row, so no label stays highlighted after loading.
                CancelSelection()
                Dim ObjCtrl As Control = Controls.Find(DRRec("ObjName").ToString, True)(0)
                Dim ObjLbl As Label = Nothing
                If TypeOf ObjCtrl Is Label Then
                    ObjLbl = ObjCtrl
                End If
                If Not IsNothing(ObjLbl) Then
                    ' Display must be exactly "Y" to show the label; any other value hides it.
                    If DRRec.Item("Display") = "Y" Then
                        ObjLbl.Visible = True
                    Else
                        ObjLbl.Visible = False
                    End If
                    If DRRec("ObjType").ToString() = "VLINE" Then
                        ' Stored values are divided by 15 to get pixels. For example, a stored
                        ' Location_Left of 1500 puts the line at Left 100.
                        ObjLbl.Left = Val(DRRec("Location_Left").ToString()) / 15
                    End If
                    If DRRec("ObjType").ToString() = "HLINE" Then
                        ' DataRow column lookup falls back to case-insensitive matching, so
                        ' "Location_TOP" reads the same column as Location_Top.
                        ObjLbl.Top = Val(DRRec("Location_TOP").ToString()) / 15
                    End If
                    If DRRec("ObjType").ToString = "IMAGE" Then
                        ObjLbl.Top = Val(DRRec("Location_Top").ToString) / 15
                        ObjLbl.Left = Val(DRRec("Location_Left").ToString) / 15
                        ObjLbl.Height = Val(DRRec("Size_Height").ToString) / 15
                        ObjLbl.Width = Val(DRRec("Size_Width").ToString) / 15
                    End If
                    If DRRec("ObjType").ToString = "Field" Or DRRec("ObjType").ToString = "TextBox" Then
                        ObjLbl.Top = Val(DRRec("Location_Top").ToString) / 15
                        ObjLbl.Left = Val(DRRec("Location_Left").ToString) / 15
                        ObjLbl.Height = Val(DRRec("Size_Height").ToString) / 15
                        ObjLbl.Width = Val(DRRec("Size_Width").ToString) / 15
                        ObjLbl.Text = DRRec("Obj_Caption").ToString
                        ' An Obj_Align other than Left, Right or Center leaves the label's current
                        ' alignment as it is.
                        If DRRec("Obj_Align").ToString = "Left" Then
                            ObjLbl.TextAlign = ContentAlignment.TopLeft
                        End If
                        If DRRec("Obj_Align").ToString = "Right" Then
                            ObjLbl.TextAlign = ContentAlignment.TopRight
                        End If
                        If DRRec("Obj_Align").ToString = "Center" Then
                            ObjLbl.TextAlign = ContentAlignment.TopCenter
                        End If
                        ' The font blocks can run one after another. Bold "Y" with Italic "N" runs
                        ' only this block. Bold "Y" with Italic "Y" runs this block and then the
                        ' italic block, which replaces the font with Bold Or Italic.
                        If DRRec("Font_Bold").ToString = "Y" Then
                            Dim FontSize As Single = Val(DRRec("Font_Size").ToString)
                            Dim ObjFont As Font = New Font(DRRec("Font_Name").ToString, FontSize, FontStyle.Bold)
                            ObjLbl.Font = ObjFont
                        End If
                        If DRRec("Font_Italic").ToString = "Y" Then
                            Dim FontSize As Single = Val(DRRec("Font_Size").ToString)
                            Dim ObjFont As Font = New Font(DRRec("Font_Name").ToString, FontSize, If(DRRec("Font_Bold").ToString = "Y", FontStyle.Bold Or FontStyle.Italic, FontStyle.Italic))
                            ObjLbl.Font = ObjFont
                        End If
                        ' Regular style needs both flags to be exactly "N". Any other pair that
                        ' contains no "Y", such as empty values, leaves the label's font
                        ' unchanged.
                        If DRRec("Font_Italic").ToString = "N" And DRRec("Font_Bold").ToString = "N" Then
                            Dim FontSize As Single = Val(DRRec("Font_Size").ToString)
                            Dim ObjFont As Font = New Font(DRRec("Font_Name").ToString, FontSize, FontStyle.Regular)
                            ObjLbl.Font = ObjFont
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Shared click handler for the preview labels. When the label's name matches a listed item,
    ''' setting the combo text selects that item, which raises SelectedIndexChanged and loads the
    ''' row.
    ''' </summary>
    Private Sub GetProperties(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is Label Then
            Dim ObjLbl As Label = sender
            CmbControls.Text = ObjLbl.Name
        End If
    End Sub

    Private Sub CmbTop_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTop.ValueChanged
        SetControlasPerProperty("TOP")
    End Sub
    ''' <summary>
    ''' Mirrors one editor value onto the label named in CmbControls, chosen by PropertyName. The
    ''' Catch swallows both a name with no matching control and invalid font values.
    ''' </summary>
    Private Sub SetControlasPerProperty(ByVal PropertyName As String)
        If CmbControls.Text = "" Then Exit Sub
        Try
            Dim ObjCtrl As Control = Me.Controls.Find(CmbControls.Text, True)(0)
            If TypeOf ObjCtrl Is Label Then
                Dim ObjLbl As Label = ObjCtrl
                If PropertyName = "TOP" Then
                    ' Editor values are in stored units, so they are divided by 15 here just as on
                    ' load. A CmbTop value of 300 sets Top to 20.
                    ObjLbl.Top = Val(CmbTop.Value) / 15
                End If
                If PropertyName = "LEFT" Then
                    ObjLbl.Left = Val(CmbLeft.Value) / 15
                End If
                If PropertyName = "HEIGHT" Then
                    ObjLbl.Height = Val(CmbHeight.Value) / 15
                End If
                If PropertyName = "WIDTH" Then
                    ObjLbl.Width = Val(CmbWidth.Value) / 15
                End If
                If PropertyName = "TEXT" Then
                    ObjLbl.Text = TxtText.Text
                End If
                If PropertyName = "ALIGN" Then
                    If CmbAlign.Text = "Left" Then
                        ObjLbl.TextAlign = ContentAlignment.TopLeft
                    End If
                    If CmbAlign.Text = "Right" Then
                        ObjLbl.TextAlign = ContentAlignment.TopRight
                    End If
                    If CmbAlign.Text = "Center" Then
                        ObjLbl.TextAlign = ContentAlignment.TopCenter
                    End If
                End If
                If PropertyName = "FONT" Then
                    ' FONT and FONT SIZE both rebuild the font in regular style from the current
                    ' name and size, so any bold or italic shown before is dropped.
                    ObjLbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value))
                End If
                If PropertyName = "FONT SIZE" Then
                    ObjLbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value))
                End If
                If PropertyName = "BOLD" Then
                    ' BOLD and ITALIC each build the font with only their own style. Turning
                    ' Italic to "Y" therefore shows italic without bold, even when CmbBold is "Y".
                    If CmbBold.Text = "Y" Then
                        ObjLbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value), FontStyle.Bold)
                    Else
                        ObjLbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value), FontStyle.Regular)
                    End If
                End If
                If PropertyName = "ITALIC" Then
                    If CmbItalic.Text = "Y" Then
                        ObjLbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value), FontStyle.Italic)
                    Else
                        ObjLbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value), FontStyle.Regular)
                    End If
                End If
                If PropertyName = "DISPLAY" Then
                    ' Matches the load rule: only "Y" shows the label.
                    If CmbDisplay.Text = "Y" Then
                        ObjLbl.Visible = True
                    Else
                        ObjLbl.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Like the other editor handlers below, this passes a fixed property name to
    ''' SetControlasPerProperty. These events also fire while CmbControls_SelectedIndexChanged fills
    ''' the editors.
    ''' </summary>
    Private Sub CmbLeft_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbLeft.ValueChanged
        SetControlasPerProperty("LEFT")
    End Sub

    Private Sub CmbHeight_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbHeight.ValueChanged
        SetControlasPerProperty("HEIGHT")
    End Sub

    Private Sub CmbWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWidth.ValueChanged
        SetControlasPerProperty("WIDTH")
    End Sub

    ''' <summary>
    ''' Every keystroke in TxtText updates the preview caption right away.
    ''' </summary>
    Private Sub TxtText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtText.TextChanged
        SetControlasPerProperty("TEXT")
    End Sub

    Private Sub CmbAlign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAlign.SelectedIndexChanged
        SetControlasPerProperty("ALIGN")
    End Sub

    Private Sub CmbFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbFont.SelectedIndexChanged
        SetControlasPerProperty("FONT")
    End Sub

    Private Sub CmbFontSize_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFontSize.ValueChanged
        SetControlasPerProperty("FONT SIZE")
    End Sub

    Private Sub CmbBold_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBold.SelectedIndexChanged
        SetControlasPerProperty("BOLD")
    End Sub

    Private Sub CmbItalic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItalic.SelectedIndexChanged
        SetControlasPerProperty("ITALIC")
    End Sub

    ''' <summary>
    ''' A change to Display shows or hides the preview label immediately, before anything is saved.
    ''' </summary>
    Private Sub CmbDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDisplay.SelectedIndexChanged
        SetControlasPerProperty("DISPLAY")
    End Sub
End Class
