' Lets the user adjust print-layout settings that are stored as rows of the ReportPrintSetting
' table, keyed by ObjName and by the text shown in LblSettingFor. GetValueFromDB reads every row
' for that SettingFor value and applies visibility, position, size, caption, alignment and font to
' the Label of the same name found anywhere on the form. Each editor control's change handler
' passes a keyword to SetControlasPerProperty, so the label named in CmbControls previews the edit
' straight away. BtnSave_Click writes the editor values back to that label's row, and the row's
' ObjType decides which columns are written. Stored coordinates are 15 times the pixel values used
' on screen.
Imports System.Data.OleDb
Imports HPLib

Partial Public Class FrmPrintSetting
    Inherits System.Windows.Forms.Form

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The name in CmbControls is the ObjName key of the row to update, so an empty selection
        ' cannot match a row.
        If CmbControls.Text = "" Then
            MsgBox("Select Control!", MsgBoxStyle.Critical, Me.Text)
            CmbControls.Focus()
            Exit Sub
        End If

        Dim Adp As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim Cb As OleDb.OleDbCommandBuilder
        Dim Qry As String
        Dim RsTmp As DataRow
        Dim NewRow As DataRow
        ' Single quotes are doubled so that a name containing an apostrophe stays inside the SQL
        ' literal. The query can match several rows, but only the first one filled is edited.
        Qry = "Select * from ReportPrintSetting where ObjName='" & Replace(CmbControls.Text, "'", "''") & "' and SettingFor='" & Replace(LblSettingFor.Text, "'", "''") & "'"
        Adp = New OleDb.OleDbDataAdapter(Qry, DBHandel.Cnstr)
        ' The command builder creates the UPDATE command from this SELECT, so that Adp.Update can
        ' write the edited row. It can only do this when the query returns key column information.
        Cb = New OleDb.OleDbCommandBuilder(Adp)

        ds = New DataSet
        Adp.Fill(ds, "RptSetting")

        ' The same query runs a second time through ViewRecord. That result is used only to test
        ' whether a row exists and to read its ObjType. The edits go to the dataset row, and when
        ' no row is found nothing is saved.
        RsTmp = DBHandel.ViewRecord(Qry)
        If IsNothing(RsTmp) = False Then

            ' Rows(0) relies on Fill having returned the same row that ViewRecord found.
            NewRow = ds.Tables("RptSetting").Rows(0)

            ' The ObjType comparisons are case-sensitive. "VLINE", "HLINE" and "IMAGE" are upper
            ' case, while "Field" and "TextBox" are mixed case. A row whose type matches none of
            ' these keeps its columns unchanged, but Update still runs and the success message
            ' still appears.
            If RsTmp.Item("ObjType").ToString = "VLINE" Then
                NewRow.Item("Display") = CmbDisplay.Text
                ' Editor values are stored as they are, not as pixels. GetValueFromDB divides them
                ' by 15, so a stored left of 1500 places the label at 100 pixels.
                NewRow.Item("Location_Left") = CmbLeft.Value
            End If
            If RsTmp.Item("ObjType").ToString = "HLINE" Then
                NewRow.Item("Display") = CmbDisplay.Text
                NewRow.Item("Location_Top") = CmbTop.Value
            End If
            If RsTmp.Item("ObjType").ToString = "IMAGE" Then
                NewRow.Item("Display") = CmbDisplay.Text
                NewRow.Item("Location_Top") = CmbTop.Value
                NewRow.Item("Location_Left") = CmbLeft.Value
                NewRow.Item("Size_Height") = CmbHeight.Value
                NewRow.Item("Size_Width") = CmbWidth.Value
            End If
            If RsTmp.Item("ObjType").ToString = "Field" Or RsTmp.Item("ObjType").ToString = "TextBox" Then
                NewRow.Item("Display") = CmbDisplay.Text
                NewRow.Item("Location_Top") = CmbTop.Value
                NewRow.Item("Location_Left") = CmbLeft.Value
                NewRow.Item("Size_Height") = CmbHeight.Value
                NewRow.Item("Size_Width") = CmbWidth.Value
                NewRow.Item("Obj_Caption") = TxtText.Text
                NewRow.Item("Obj_Align") = CmbAlign.Text
                NewRow.Item("Font_Name") = CmbFont.Text
                NewRow.Item("Font_Size") = CmbFontSize.Value
                NewRow.Item("Font_Bold") = CmbBold.Text
                NewRow.Item("Font_Italic") = CmbItalic.Text
            End If

            ' Update sends only rows whose values changed, using the generated UPDATE command.
            Adp.Update(ds, "RptSetting")
        End If

        Adp = Nothing
        ds = Nothing
        Cb = Nothing
        ' The log entry and the success message come after the If block. They appear only when
        ' a row was found.
        If IsNothing(RsTmp) = False Then
            ' The log entry uses a fixed activity text, whatever the SettingFor value is.
            GlobalData.UpdateLog("UPDATE", "Print A4 Setting", 0)
            MsgBox("Setting Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Applies every saved row for the current SettingFor value to the form's labels. A row that
    ''' fails at any step is skipped from that point on, and the loop moves to the next row.
    ''' </summary>
    Private Sub GetValueFromDB()

        Dim Query As String
        Dim Rsgrid As DataTable
        Dim ctrl As System.Windows.Forms.Control
        Dim lbl As Label
        Dim Font1 As System.Drawing.Font
        ' Rows are applied in SrNo order, so if two rows share an ObjName, the later row's values
        ' win.
        Query = "Select * from ReportPrintSetting where SettingFor='" & Replace(LblSettingFor.Text, "'", "''") & "' Order By SrNo"
        Rsgrid = DBHandel.GridSet(Query)
        Dim font4 As Single
        Dim font5 As Single
        Dim font6 As Single
        For i As Integer = 0 To Rsgrid.Rows.Count - 1
            Dim RsTmp As DataRow = Rsgrid.Rows(i)
            Try
                CancelSelection()
                ' The search covers child containers too. Indexing (0) throws when no control has
                ' that name, and the empty Catch then skips only this row.
                ctrl = Me.Controls.Find(RsTmp.Item("ObjName").ToString, True)(0)
                lbl = Nothing
                ' Controls of any other type are left untouched.
                If TypeOf ctrl Is Label Then
                    lbl = ctrl
                End If
                If IsNothing(lbl) = False Then
                    ' Only "Y" shows the label; "N" or any other value hides it.
                    If RsTmp.Item("Display") = "Y" Then
                        lbl.Visible = True
                    Else
                        lbl.Visible = False
                    End If
                    If RsTmp.Item("ObjType").ToString = "VLINE" Then
                        ' Val turns non-numeric text into 0, and CInt rounds to the nearest whole
                        ' number. For example, a stored value of 1522 gives 1522 / 15 = 101.47,
                        ' which becomes 101 pixels.
                        lbl.Left = CInt(Val(RsTmp.Item("Location_Left").ToString) / 15)
                    End If
                    If RsTmp.Item("ObjType").ToString = "HLINE" Then
                        lbl.Top = CInt(Val(RsTmp.Item("Location_TOP").ToString) / 15)
                    End If
                    If RsTmp.Item("ObjType").ToString = "IMAGE" Then
                        lbl.Top = CInt(Val(RsTmp.Item("Location_Top").ToString) / 15)
                        lbl.Left = CInt(Val(RsTmp.Item("Location_Left").ToString) / 15)
                        lbl.Height = CInt(Val(RsTmp.Item("Size_Height").ToString) / 15)
                        lbl.Width = CInt(Val(RsTmp.Item("Size_Width").ToString) / 15)
                    End If
                    If RsTmp.Item("ObjType").ToString = "Field" Or RsTmp.Item("ObjType").ToString = "TextBox" Then

                        lbl.Top = CInt(Val(RsTmp.Item("Location_Top").ToString) / 15)
                        lbl.Left = CInt(Val(RsTmp.Item("Location_Left").ToString) / 15)
                        lbl.Height = CInt(Val(RsTmp.Item("Size_Height").ToString) / 15)
                        lbl.Width = CInt(Val(RsTmp.Item("Size_Width").ToString) / 15)
                        lbl.Text = RsTmp.Item("Obj_Caption").ToString

                        ' Only "Left", "Right" and "Center" are recognised. Any other value keeps
                        ' the label's current alignment.
                        If RsTmp.Item("Obj_Align").ToString = "Left" Then
                            lbl.TextAlign = ContentAlignment.TopLeft
                        End If
                        If RsTmp.Item("Obj_Align").ToString = "Right" Then
                            lbl.TextAlign = ContentAlignment.TopRight
                        End If
                        If RsTmp.Item("Obj_Align").ToString = "Center" Then
                            lbl.TextAlign = ContentAlignment.TopCenter
                        End If
                        ' The font is replaced only when a flag is "Y" or both flags are "N".
                        ' Other values keep the current font.
                        If RsTmp.Item("Font_Bold").ToString = "Y" Then
                            ' Bold = "Y" with Italic = "N" gives a bold font. If both are "Y", the
                            ' italic branch below replaces this font with Bold Or Italic. Val lets
                            ' fractional sizes such as "10.5" through. A size of 0 makes the Font
                            ' constructor throw, which skips the row.
                            font4 = CSng(Val(RsTmp.Item("Font_Size").ToString))
                            Font1 = New Font(RsTmp.Item("Font_Name").ToString, font4, FontStyle.Bold)
                            lbl.Font = Font1
                        End If
                        If RsTmp.Item("Font_Italic").ToString = "Y" Then
                            font5 = CSng(Val(RsTmp.Item("Font_Size").ToString))
                            ' The style is worked out again here so that a label marked both bold
                            ' and italic keeps its bold.
                            Font1 = New Font(RsTmp.Item("Font_Name").ToString, font5, If(RsTmp.Item("Font_Bold").ToString = "Y", FontStyle.Bold Or FontStyle.Italic, FontStyle.Italic))
                            lbl.Font = Font1
                        End If

                        If RsTmp.Item("Font_Italic").ToString = "N" And RsTmp.Item("Font_Bold").ToString = "N" Then
                            font6 = CSng(Val(RsTmp.Item("Font_Size").ToString))
                            Font1 = New Font(RsTmp.Item("Font_Name").ToString, font6, FontStyle.Regular)
                            lbl.Font = Font1
                        End If
                    End If

                End If
            Catch ex As Exception

            End Try
        Next

    End Sub

    ''' <summary>
    ''' Copies the clicked label's name into CmbControls, which picks the row that Save will update.
    ''' The method has no Handles clause, so it runs only for the events it is attached to with
    ''' AddHandler.
    ''' </summary>
    Private Sub GetProperties(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is Label Then
            Dim lbl As Label = sender
            CmbControls.Text = lbl.Name
        End If
    End Sub

    ''' <summary>
    ''' Each editor handler passes a keyword that must exactly match one of the upper-case strings
    ''' tested in SetControlasPerProperty. An unmatched keyword does nothing. These events also fire
    ''' when the editors are set from code.
    ''' </summary>
    Private Sub CmbTop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTop.ValueChanged
        SetControlasPerProperty("TOP")

    End Sub

    ''' <summary>
    ''' Applies a single editor value to the selected label. Exactly one branch matches each
    ''' keyword, and any error is silently ignored, so an unknown control name or an invalid font
    ''' leaves the preview unchanged.
    ''' </summary>
    Private Sub SetControlasPerProperty(ByVal PropertyName As String)
        If CmbControls.Text = "" Then
            Exit Sub
        End If
        Dim ctrl As System.Windows.Forms.Control
        Dim lbl As Label = Nothing
        Try
            ctrl = Me.Controls.Find(CmbControls.Text, True)(0)
            If TypeOf ctrl Is Label Then
                lbl = ctrl
            End If
            If IsNothing(lbl) = False Then
                If PropertyName = "TOP" Then
                    ' This uses the same divide-by-15 scale as loading, so a value of 3000 moves
                    ' the label to 200 pixels.
                    lbl.Top = CInt(Val(CmbTop.Value) / 15)
                End If
                If PropertyName = "LEFT" Then
                    lbl.Left = CInt(Val(CmbLeft.Value) / 15)
                End If
                If PropertyName = "HEIGHT" Then
                    lbl.Height = CInt(Val(CmbHeight.Value) / 15)
                End If
                If PropertyName = "WIDTH" Then
                    lbl.Width = CInt(Val(CmbWidth.Value) / 15)
                End If

                If PropertyName = "TEXT" Then
                    lbl.Text = TxtText.Text
                End If
                If PropertyName = "ALIGN" Then
                    If CmbAlign.Text = "Left" Then
                        lbl.TextAlign = ContentAlignment.TopLeft
                    End If
                    If CmbAlign.Text = "Right" Then
                        lbl.TextAlign = ContentAlignment.TopRight
                    End If
                    If CmbAlign.Text = "Center" Then
                        lbl.TextAlign = ContentAlignment.TopCenter
                    End If

                End If
                If PropertyName = "FONT" Then

                    ' Both FONT and FONT SIZE rebuild the font in the regular style, so the
                    ' preview drops any bold or italic until those editors change again.
                    lbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value))
                End If
                If PropertyName = "FONT SIZE" Then
                    lbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value))
                End If

                If PropertyName = "BOLD" Then
                    If CmbBold.Text = "Y" Then
                        ' BOLD and ITALIC each set one style alone, unlike loading, which combines
                        ' them. Changing italic therefore clears a previewed bold.
                        lbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value), FontStyle.Bold)
                    Else
                        lbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value), FontStyle.Regular)
                    End If
                End If
                If PropertyName = "ITALIC" Then
                    If CmbItalic.Text = "Y" Then
                        lbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value), FontStyle.Italic)
                    Else
                        lbl.Font = New Font(CmbFont.Text, Convert.ToSingle(CmbFontSize.Value), FontStyle.Regular)
                    End If
                End If
                If PropertyName = "DISPLAY" Then
                    If CmbDisplay.Text = "Y" Then
                        ' This mirrors the loading rule: only "Y" shows the label, and every other
                        ' value hides it.
                        lbl.Visible = True
                    Else
                        lbl.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub CmbLeft_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbLeft.ValueChanged
        SetControlasPerProperty("LEFT")
    End Sub

    Private Sub CmbHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbHeight.ValueChanged
        SetControlasPerProperty("HEIGHT")
    End Sub

    Private Sub CmbWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWidth.ValueChanged
        SetControlasPerProperty("WIDTH")
    End Sub

    Private Sub TxtText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtText.TextChanged
        SetControlasPerProperty("TEXT")
    End Sub

    Private Sub CmbAlign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAlign.SelectedIndexChanged
        SetControlasPerProperty("ALIGN")
    End Sub

    Private Sub CmbFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbFont.SelectedIndexChanged
        SetControlasPerProperty("FONT")

    End Sub

    Private Sub CmbFontSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbFontSize.ValueChanged
        SetControlasPerProperty("FONT SIZE")

    End Sub

    Private Sub CmbBold_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBold.SelectedIndexChanged
        SetControlasPerProperty("BOLD")
    End Sub

    Private Sub CmbItalic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItalic.SelectedIndexChanged
        SetControlasPerProperty("ITALIC")
    End Sub

    ''' <summary>
    ''' Visibility changes at once in the preview, but it is only written to the Display column when
    ''' Save is clicked.
    ''' </summary>
    Private Sub CmbDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDisplay.SelectedIndexChanged
        SetControlasPerProperty("DISPLAY")

    End Sub
End Class
