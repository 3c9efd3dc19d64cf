' Edits the one CompanyInfo row whose CmpCode equals CmpName in the main database. Loading wires
' Enter-key navigation and label fonts, then reads that row, adds the BillTopLine column to the
' table if it is missing, and fills the text boxes and two logo pictures. The two link handlers
' load logo images from disk and set PhotoChange flags. Saving writes every text field back and
' changes a logo column only when its flag was set.
Imports System.IO

Public Class FrmCompanyInfo

  Private Sub FrmCompanyInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    ' Escape closes the form and drops any unsaved edits.
    If e.KeyCode = Keys.Escape Then Me.Close()
  End Sub
  Private Sub FrmCompanyInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim Ctrl As Control
    SetFocusColor(Me)
    For Each Ctrl In Me.Controls
      ' Only the form's direct children are checked, so controls inside panels or group boxes get
      ' no Enter handler.
      If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Or TypeOf Ctrl Is MaskedTextBox Then
        AddHandler Ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
      End If
      If TypeOf Ctrl Is Label Then
        ' Labels with an empty Tag take SysFnt; a label with any Tag keeps its designer font.
        If Ctrl.Tag = "" Then Ctrl.Font = SysFnt
      End If
    Next Ctrl

    'Populate Company Name
    Dim Cmd As String
    Dim Tbl As DataTable
    Dim RowNos As Integer
    Dim DrRow As DataRow
    ' Single quotes are doubled so a name such as O'Neil stays inside the SQL literal.
    Cmd = "Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'"
    Tbl = ViewTableFromOtherDB(Cmd, MainDbCnStr)
    If Tbl.Rows.Count > 0 Then
      Dim Response As Boolean = False
      ' The table's column names are searched for BillTopLine. When it is absent, the database
      ' gets the column and so does the in-memory table, so the read of BillTopLine below does not
      ' throw on an older schema.
      For RowNos = 0 To Tbl.Columns.Count - 1
        If Tbl.Columns(RowNos).ColumnName = "BillTopLine" Then Response = True
      Next RowNos
      If Response = False Then
        ExecuteCMDfromOtherDB("Alter table CompanyInfo Add BillTopLine varchar(255)", MainDbCnStr)
        Tbl.Columns.Add("BillTopLine", GetType(String))
      End If
      DrRow = Tbl.Rows(0)
      TxtCmpCode.Text = DrRow("CmpCode").ToString
      TxtCmpName.Text = DrRow("CmpName").ToString
      TxtAdd1.Text = DrRow("Address1").ToString
      TxtAdd2.Text = DrRow("Address2").ToString
      TxtAdd3.Text = DrRow("Address3").ToString
      TxtAdd4.Text = DrRow("Address4").ToString
      TxtAdd5.Text = DrRow("Address5").ToString
      TxtLicenNos.Text = DrRow("LicenNos").ToString
      txtTerms.Text = DrRow("Terms").ToString
      TxtDeclearation.Text = DrRow("Declearation").ToString
      TxtForSign.Text = DrRow("ForSign").ToString
      TxtMobileNo.Text = DrRow("MobileNo").ToString
      TxtBillTopLine.Text = DrRow("BillTopLine").ToString

      If IsDBNull(DrRow("Logo")) = False Then
        Dim Data As Byte() = CType(DrRow("Logo"), Byte())
        Dim Stream As New MemoryStream(Data)
        Dim Bmp As Bitmap
        ' Copying into a new Bitmap separates the image from the MemoryStream, so the stream can
        ' be closed while the picture box keeps a usable image.
        Using Src As New Bitmap(Stream)
          Bmp = New Bitmap(Src)
        End Using
        Stream.Close()
        PicPhoto.Image = Bmp
      End If

      If IsDBNull(DrRow("Logo2")) = False Then
        Dim Data As Byte() = CType(DrRow("Logo2"), Byte())
        Dim Stream As New MemoryStream(Data)
        Dim Bmp As Bitmap
        Using Src As New Bitmap(Stream)
          Bmp = New Bitmap(Src)
        End Using
        Stream.Close()
        picphoto2.Image = Bmp
      End If

    End If

    ' For the DEMO company, the name and first address line cannot be edited.
    If CmpName = "DEMO" Then
      TxtCmpName.ReadOnly = True
      TxtAdd1.ReadOnly = True
    End If

  End Sub

  Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
    Dim Da As New OleDb.OleDbDataAdapter("Select * from CompanyInfo where CmpCode=?", MainDbCnStr)
    Da.SelectCommand.Parameters.AddWithValue("@CmpCode", CmpName)
    Dim Cb As New OleDb.OleDbCommandBuilder(Da)
    Dim ds As New DataSet
    Da.Fill(ds, "Tbl1")
    Dim Dr As DataRow
    ' Rows(0) throws when no row matches CmpName, so Save expects the row that Load showed.
    Dr = ds.Tables("Tbl1").Rows(0)

    Dr("CmpCode") = TxtCmpCode.Text
    Dr("CmpName") = TxtCmpName.Text
    Dr("Address1") = TxtAdd1.Text
    Dr("Address2") = TxtAdd2.Text
    Dr("Address3") = TxtAdd3.Text
    Dr("Address4") = TxtAdd4.Text
    Dr("Address5") = TxtAdd5.Text
    Dr("LicenNos") = TxtLicenNos.Text
    Dr("Terms") = txtTerms.Text
    Dr("Declearation") = TxtDeclearation.Text
    Dr("ForSign") = TxtForSign.Text
    Dr("MobileNo") = TxtMobileNo.Text
    Dr("BillTopLine") = TxtBillTopLine.Text

    ' PhotoChange is set only by a successful file pick. Otherwise the stored Logo bytes are left
    ' exactly as read.
    If PhotoChange = True Then
      If IsNothing(PicPhoto.Image) = False Then
        Dim BMP As Bitmap
        Dim Stream As MemoryStream
        BMP = PicPhoto.Image
        Stream = New MemoryStream
        ' The logo is always re-encoded as BMP, so a picked JPEG or PNG is stored uncompressed.
        BMP.Save(Stream, Imaging.ImageFormat.Bmp)
        Dim BMA() As Byte = Stream.ToArray()
        Dr("Logo") = BMA
        Stream.Close()
      Else
        Dr("Logo") = DBNull.Value
      End If
    End If

    If PhotoChange2 = True Then
      If IsNothing(picphoto2.Image) = False Then
        Dim BMP As Bitmap
        Dim Stream As MemoryStream
        BMP = picphoto2.Image
        Stream = New MemoryStream
        BMP.Save(Stream, Imaging.ImageFormat.Bmp)
        Dim BMA() As Byte = Stream.ToArray()
        Dr("Logo2") = BMA
        Stream.Close()
      Else
        Dr("Logo2") = DBNull.Value
      End If
    End If

    ' The command builder derives the UPDATE from the select, so nothing reaches the database
    ' before this call. The log entry and message follow only if it succeeds.
    Da.Update(ds, "Tbl1")
    UpdateLog("UPDATE", "Company Info", 0)
    MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)

  End Sub

  Private Sub LnkSelect_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkSelect.LinkClicked
    Dim Response As Integer
    Response = OpenFileDialog1.ShowDialog
    ' Cancel leaves the logo and its flag untouched.
    If Response = DialogResult.OK Then
      ' The old image is disposed after the swap. Copying into a new Bitmap releases the file that
      ' Image.FromFile would otherwise keep locked.
      Dim OldImg As Image = PicPhoto.Image
      Using Img As Image = Image.FromFile(OpenFileDialog1.FileName)
        PicPhoto.Image = New Bitmap(Img)
      End Using
      If OldImg IsNot Nothing Then OldImg.Dispose()
      PhotoChange = True
    End If
  End Sub

  ''' <summary>
  ''' Both flags start False each time the form opens, so a save without a new pick leaves both logo
  ''' columns unchanged.
  ''' </summary>
  Private PhotoChange As Boolean = False
  Private PhotoChange2 As Boolean = False

  Private Sub Linkselect2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Linkselect2.LinkClicked
    Dim Response As Integer
    Response = OpenFileDialog1.ShowDialog
    If Response = DialogResult.OK Then
      ' Uses the same dialog and dispose-and-copy steps as the first logo, but for the Logo2
      ' picture and its own flag.
      Dim OldImg As Image = picphoto2.Image
      Using Img As Image = Image.FromFile(OpenFileDialog1.FileName)
        picphoto2.Image = New Bitmap(Img)
      End Using
      If OldImg IsNot Nothing Then OldImg.Dispose()
      PhotoChange2 = True
    End If

  End Sub
End Class
