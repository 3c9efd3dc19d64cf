' Lets the user pick a report object stored in ReportPrintSetting for one setting group,
' highlights the matching label on a mock page layout, and loads that object's saved properties
' into editor controls. Load takes the group from GlobalData.TransactionType, fills the object and
' font lists, and wires GetProperties to line labels on the form and to every label in the four
' sections. Choosing an object runs AllDisable and CancelSelection first, then re-enables only the
' editors that apply to the row's ObjType, so nothing from an earlier selection stays editable or
' highlighted.
Imports HPLib.DBHandel

Partial Public Class FrmPrintSetting
    Inherits System.Windows.Forms.Form

    Private Sub FrmPrintSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without any further step.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmPrintSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblSettingFor.Text = GlobalData.TransactionType
        ' The group name is consumed here and cleared, so whoever opens this form again must set
        ' TransactionType first or the label and every query below use an empty group.
        GlobalData.TransactionType = ""
        ' Doubling single quotes keeps a quote in the group name from ending the SQL literal; SrNo
        ' sets the order objects appear in the list.
        AddCombo("Select ObjName from ReportPrintSetting where SettingFor='" & LblSettingFor.Text.Replace("'", "''") & "' Order By SrNo", CmbControls, "")
        ' Lists the name of every installed font family so CmbFont.Text can later be matched
        ' against the stored Font_Name.
        For Each F As FontFamily In FontFamily.Families
            CmbFont.Items.Add(F.GetName(1))
        Next
        ' Called only after both lists are filled.
        GetValueFromDB()

        For Each C As Control In Me.Controls
            If TypeOf C Is Label Then
                ' The expression evaluates as (C.Width = 1) = True, so only one-pixel-wide labels,
                ' which draw vertical lines, are made clickable among the form's direct children;
                ' the next check does the same for one-pixel-high horizontal lines.
                If C.Width = 1 = True Then
                    AddHandler C.Click, AddressOf GetProperties
                End If
                If C.Height = 1 = True Then
                    AddHandler C.Click, AddressOf GetProperties
                End If
            End If
        Next

        ' Inside the sections, every label is clickable regardless of size.
        For Each C As Control In Section2.Controls
            If TypeOf C Is Label Then
                AddHandler C.Click, AddressOf GetProperties
            End If
        Next

        For Each C As Control In GroupHeaderSection1.Controls
            If TypeOf C Is Label Then
                AddHandler C.Click, AddressOf GetProperties
            End If
        Next

        For Each C As Control In Section3.Controls
            If TypeOf C Is Label Then
                AddHandler C.Click, AddressOf GetProperties
            End If
        Next

        For Each C As Control In Section5.Controls
            If TypeOf C Is Label Then
                AddHandler C.Click, AddressOf GetProperties
            End If
        Next


    End Sub

    ''' <summary>
    ''' Undoes the red highlight and border from an earlier selection, covering the same labels that
    ''' Load wires up: thin line labels on the form and all labels in the sections.
    ''' </summary>
    Private Sub CancelSelection()
        For Each C As Control In Me.Controls
            If TypeOf C Is Label Then
                Dim L As Label = CType(C, Label)
                If L.Height = 1 = True Then
                    L.BorderStyle = BorderStyle.None
                    L.BackColor = Color.LightGray
                End If
                If L.Width = 1 = True Then
                    L.BorderStyle = BorderStyle.None
                    L.BackColor = Color.LightGray
                End If
            End If
        Next

        For Each C As Control In Section2.Controls
            If TypeOf C Is Label Then
                Dim L As Label = CType(C, Label)
                L.BorderStyle = BorderStyle.None
                L.BackColor = Color.LightGray
            End If
        Next

        For Each C As Control In GroupHeaderSection1.Controls
            If TypeOf C Is Label Then
                Dim L As Label = CType(C, Label)
                L.BorderStyle = BorderStyle.None
                L.BackColor = Color.LightGray
            End If
        Next

        For Each C As Control In Section3.Controls
            If TypeOf C Is Label Then
                Dim L As Label = CType(C, Label)
                L.BorderStyle = BorderStyle.None
                L.BackColor = Color.LightGray
            End If
        Next

        For Each C As Control In Section5.Controls
            If TypeOf C Is Label Then
                Dim L As Label = CType(C, Label)
                L.BorderStyle = BorderStyle.None
                L.BackColor = Color.LightGray
            End If
        Next
    End Sub

    Private Sub CmbControls_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbControls.SelectedIndexChanged
        ' An empty selection leaves the editors and highlight exactly as they were.
        If CmbControls.Text = "" Then Exit Sub
        ' Everything is disabled first so that each ObjType branch below only has to enable what
        ' it needs.
        AllDisable()
        Try
            CancelSelection()
            ' The True argument searches nested containers by Name, so ObjName values must equal
            ' control names; when none match, indexing (0) throws, the empty Catch swallows it,
            ' and the stored properties still load with nothing highlighted.
            Dim d As Control = Me.Controls.Find(CmbControls.Text, True)(0)
            If TypeOf d Is System.Windows.Forms.Label Then
                Dim l As Label = CType(d, Label)
                ' Lines are one pixel thick, so only larger labels get a border; red marks either
                ' kind.
                If l.Height > 1 And l.Width > 1 Then
                    l.BorderStyle = BorderStyle.FixedSingle
                End If
                l.BackColor = Color.Red

            End If

        Catch ex As Exception
        End Try

        Dim rsstpropertype As DataRow
        ' ViewRecord yields Nothing when no row matches, leaving every editor disabled.
        rsstpropertype = ViewRecord("Select * from ReportPrintSetting where ObjName='" & CmbControls.Text.Replace("'", "''") & "' and SettingFor='" & LblSettingFor.Text.Replace("'", "''") & "'")
        If IsNothing(rsstpropertype) = False Then
            ' A vertical line only has a horizontal position, so only Display and Left are
            ' editable; a horizontal line below gets Top instead.
            If rsstpropertype("ObjType").ToString = "VLINE" = True Then
                CmbDisplay.Enabled = True
                CmbLeft.Enabled = True
                CmbDisplay.Text = rsstpropertype("Display").ToString
                ' Val reads the leading number of the text, so "12.5" gives 12.5 and a null
                ' column, which ToString makes empty, gives 0.
                CmbLeft.Value = Val(rsstpropertype("Location_Left").ToString)
            End If
            If rsstpropertype("ObjType").ToString = "HLINE" = True Then
                CmbDisplay.Enabled = True
                CmbTop.Enabled = True
                CmbDisplay.Text = rsstpropertype("Display").ToString
                CmbTop.Value = Val(rsstpropertype("Location_Top").ToString)
            End If

            ' Images get position and size but no text or font settings.
            If rsstpropertype("ObjType").ToString = "IMAGE" = True Then
                CmbDisplay.Enabled = True
                CmbTop.Enabled = True
                CmbLeft.Enabled = True
                CmbHeight.Enabled = True
                CmbWidth.Enabled = True
                CmbDisplay.Text = rsstpropertype("Display").ToString
                CmbTop.Value = Val(rsstpropertype("Location_Top").ToString)
                CmbLeft.Value = Val(rsstpropertype("Location_Left").ToString)
                CmbHeight.Value = Val(rsstpropertype("Size_Height").ToString)
                CmbWidth.Value = Val(rsstpropertype("Size_Width").ToString)
            End If


            ' Fields and text boxes are the only types that enable caption, alignment and font
            ' editors; an ObjType matching none of the four branches leaves everything disabled.
            If rsstpropertype("ObjType").ToString = "Field" = True Or rsstpropertype("ObjType").ToString = "TextBox" = True Then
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
                CmbDisplay.Text = rsstpropertype("Display").ToString
                CmbTop.Value = Val(rsstpropertype("Location_Top").ToString)
                CmbLeft.Value = Val(rsstpropertype("Location_Left").ToString)
                CmbHeight.Value = Val(rsstpropertype("Size_Height").ToString)
                CmbWidth.Value = Val(rsstpropertype("Size_Width").ToString)
                TxtText.Text = rsstpropertype("Obj_Caption").ToString
                CmbAlign.Text = rsstpropertype("Obj_Align").ToString
                CmbFont.Text = rsstpropertype("Font_Name").ToString
                CmbFontSize.Value = Val(rsstpropertype("Font_Size").ToString)
                CmbBold.Text = rsstpropertype("Font_Bold").ToString
                CmbItalic.Text = rsstpropertype("Font_Italic").ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every property editor to disabled; called at the start of each selection change.
    ''' </summary>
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
End Class
