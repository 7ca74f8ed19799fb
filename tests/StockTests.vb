''' <summary>
''' Drives the stock enquiry and entry forms, seeding a group, a category, two vendors and a second
''' stock item. A picture file is made, then chosen through a file dialog that UI.OnFileDialog
''' answers. The first test adds S1, edits its vendor and UOM lists, searches on each field and
''' deletes it. It checks the grid, the tables and the ordered alert texts. The second test calls
''' cStockMaster's validation directly, with no form.
''' </summary>
Public Class StockTests
    Inherits OnCatalog

    Public Sub New(ByVal Db As Catalog)
        MyBase.New(Db)
    End Sub

    <Fact>
    Public Sub StockAddEditSearchVendorsUnitsDelete()
        Dim Id As String = ""
        Call New cStockGroup With {.StockGroupCode = "HW", .StockGroupDesc = "Hardware"}.InsertRecord(Id)
        Call New cStockCategory With {.StockCategoryCode = "TOOLS", .StockCategoryDesc = "Tools"}.InsertRecord(Id)
        Call New cVendorMaster With {.VendorCode = "V1", .VendorDesc = "One"}.InsertRecord(Id)
        Call New cVendorMaster With {.VendorCode = "V2", .VendorDesc = "Two"}.InsertRecord(Id)
        ' S2, with barcode 222, gives every search a row it must leave out.
        Call New cStockMaster With {.StockCode = "S2", .StockDesc = "Other", .StockBarcode = "222"}.InsertRecord(Id)
        Dim Picture As String = IO.Path.Combine(Db.Folder, "stock.png")
        ' A 4×4 PNG in the catalog folder, which is deleted along with the catalog.
        Using Image As New Drawing.Bitmap(4, 4)
            Image.Save(Picture, Drawing.Imaging.ImageFormat.Png)
        End Using

        Dim F As frmStockMasterEnquiry = UI.Open(Of frmStockMasterEnquiry)()
        UI.OnForm(Of frmStockMasterEntry)(Sub(E)
                                              E.StockCode.Text = "S1"
                                              E.StockDesc.Text = "Hammer"
                                              E.StockGroup.Text = "HW"
                                              E.StockCategory.Text = "TOOLS"
                                              E.StockBarcode.Text = "111"
                                              E.StockUnitPrice.Text = "9.50"
                                              ' Queued just before Browse, so it answers the file
                                              ' dialog that Browse opens.
                                              UI.OnFileDialog(Picture)
                                              E.btnBrowse.PerformClick()
                                              E.btnSave.PerformClick()
                                          End Sub)
        F.btnAdd.PerformClick()
        Assert.Equal({"S1", "S2"}, Column(F.DGV, "StockCode"))
        Assert.Equal("HW TOOLS", Scalar("Select StockGroup || ' ' || StockCategory From StockMaster Where StockCode = 'S1'"))
        ' The stored image must be byte for byte the file that was chosen.
        Assert.Equal(IO.File.ReadAllBytes(Picture), CType(GetDataTable("Select StockImage From StockMaster Where StockCode = 'S1'").Rows(0)(0), Byte()))

        Dim Shown As Boolean
        ClickRow(F.DGV, 0)
        UI.OnForm(Of frmStockMasterEntry)(Sub(E)
                                              ' Checks that the group and the picture reload; And
                                              ' evaluates both sides.
                                              Shown = E.StockGroup.Text = "HW" And E.StockPic.Image IsNot Nothing
                                              E.StockDesc.Text = "Claw hammer"
                                              ' V1 is added twice; the second attempt is skipped
                                              ' with the "V1Is Duplicated. Auto Skip" alert,
                                              ' leaving V1 and V2.
                                              For Each Vendor As String In {"V1", "V2", "V1"}
                                                  E.StockVendorVendorCode.Text = Vendor
                                                  E.StockVendorUnitPrice.Text = "8"
                                                  E.btnAddVendor.PerformClick()
                                              Next
                                              ' Two UOM rows, BOX first and then PCS.
                                              E.StockUOMCode.Text = "BOX"
                                              E.StockUOMRate.Text = "12"
                                              E.btnAddUOM.PerformClick()
                                              E.StockUOMCode.Text = "PCS"
                                              E.btnAddUOM.PerformClick()
                                              ' Deleting row 0 of each grid removes V1 and BOX,
                                              ' leaving V2 and PCS as asserted below.
                                              ClickRow(E.DGVVendor, 0)
                                              E.btnDeleteVendor.PerformClick()
                                              ClickRow(E.DGVUOM, 0)
                                              E.btnDeleteUOM.PerformClick()
                                              E.btnSave.PerformClick()
                                          End Sub)
        F.btnEdit.PerformClick()
        Assert.True(Shown)
        Assert.Equal("Claw hammer", Scalar("Select StockDesc From StockMaster Where StockCode = 'S1'"))
        Assert.Equal("V2", Scalar("Select group_concat(StockVendorVendorCode) From StockVendor Where StockVendorStockCode = 'S1'"))
        Dim Link As New cStockVendor
        ' Looking up by stock code loads the one remaining link, whose id must match the table's.
        Assert.True(Link.FetchByCode("S1"))
        Assert.Equal(Scalar("Select StockVendorId From StockVendor Where StockVendorStockCode = 'S1'"), Link.StockVendorId)
        Assert.Equal("PCS", Scalar("Select group_concat(StockUOMCode) From StockUOM Where StockUOMStockCode = 'S1'"))
        ' Saving an edit without browsing keeps the stored picture unchanged.
        Assert.Equal(IO.File.ReadAllBytes(Picture), CType(GetDataTable("Select StockImage From StockMaster Where StockCode = 'S1'").Rows(0)(0), Byte()))

        ' Field index and keyword pairs: "claw" in lower case matches "Claw hammer", "TOOL" is
        ' part of TOOLS, and "11" is part of barcode 111; each search must leave out S2.
        For Each Field As Object() In {New Object() {0, "S1"}, New Object() {1, "claw"}, New Object() {2, "HW"}, New Object() {3, "TOOL"}, New Object() {4, "11"}}
            SearchThrough(Of frmStockMasterSearch)(F.btnSearch, Field(0), Field(1))
            Assert.Equal({"S1"}, Column(F.DGV, "StockCode"))
        Next

        ' There is no row click here: after the last search the grid holds only S1, so S1 is
        ' deleted.
        F.btnDelete.PerformClick()
        Assert.Equal({"S2"}, Column(F.DGV, "StockCode"))
        ' Deleting the stock item also removes its vendor link.
        Assert.Equal("0", Scalar("Select Count(*) From StockVendor"))
        Assert.Equal({"Save it?", "V1Is Duplicated. Auto Skip", "Update it?", "Delete S1 ?"}, UI.Alerts)
        F.Close()
    End Sub

    <Fact>
    Public Sub StockRecordRules()
        Dim Id As String = ""
        ' A code of a single space counts as blank; each failed check raises one alert, in the
        ' order asserted at the end.
        Assert.False(New cStockMaster With {.StockCode = " ", .StockDesc = "D"}.RecordIsValid("add"))
        Assert.False(New cStockMaster With {.StockCode = "A1", .StockDesc = ""}.RecordIsValid("edit"))
        Assert.True(New cStockMaster With {.StockCode = "A1", .StockDesc = "D"}.InsertRecord(Id))
        ' Once A1 exists, adding it again is refused as a duplicate, while editing it is accepted.
        Assert.False(New cStockMaster With {.StockCode = "A1", .StockDesc = "D"}.RecordIsValid("add"))
        Assert.True(New cStockMaster With {.StockCode = "A1", .StockDesc = "D"}.RecordIsValid("edit"))
        Assert.Equal({"Stock Code can't be blank!", "Stock Description can't be blank!", "Stock Code Duplicated!"}, UI.Alerts)
    End Sub
End Class
