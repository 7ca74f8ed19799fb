''' <summary>
''' Exercises the purchase-order enquiry and entry forms end to end, seeding two vendors and two
''' stock items first. Each test queues a step with UI.OnForm, then clicks the enquiry button that
''' opens frmPOEntry, so the step is already waiting when that form appears. Results are read from
''' the enquiry grid and also straight from the tables through Scalar. The timer in UI answers every
''' alert, and the alert texts are compared in order at the end.
''' </summary>
Public Class POTests
    Inherits OnCatalog

    Public Sub New(ByVal Db As Catalog)
        MyBase.New(Db)
        ' Id only receives what InsertRecord passes back by reference; its value is never checked.
        Dim Id As String = ""
        Call New cVendorMaster With {.VendorCode = "V1", .VendorDesc = "One"}.InsertRecord(Id)
        Call New cVendorMaster With {.VendorCode = "V2", .VendorDesc = "Two"}.InsertRecord(Id)
        Call New cStockMaster With {.StockCode = "S1", .StockDesc = "Nail", .StockUOM = "PCS", .StockUnitPrice = "2.50"}.InsertRecord(Id)
        Call New cStockMaster With {.StockCode = "S2", .StockDesc = "Glue", .StockUOM = "BOX", .StockUnitPrice = "10"}.InsertRecord(Id)
    End Sub

    ''' <summary>A line as a user types it: the stock code, then the quantity (and the price where given).</summary>
    Private Shared Sub AddLine(ByVal E As frmPOEntry, ByVal Code As String, ByVal Qty As String, Optional ByVal Price As String = Nothing)
        ' Rows.Add returns the new row's index, and that index fetches the row so its cells can be
        ' set by column name.
        Dim Row As DataGridViewRow = E.DGVLines.Rows(E.DGVLines.Rows.Add())
        Row.Cells("PODStockCode").Value = Code
        Row.Cells("PODQty").Value = Qty
        ' When no price is given the cell is left for the form to fill; in the first order S1
        ' takes its master price of 2.50.
        If Price IsNot Nothing Then Row.Cells("PODUnitPrice").Value = Price
    End Sub

    <Fact>
    Public Sub PurchaseOrdersAddEditSearchDelete()
        Dim F As frmPOEnquiry = UI.Open(Of frmPOEnquiry)()
        Dim Total As String = ""
        ' Queued before btnAdd is clicked, so the step runs on the entry form that the click
        ' opens.
        UI.OnForm(Of frmPOEntry)(Sub(E)
                                     E.POHVendorCode.Text = "V1"
                                     E.POHRemark.Text = "first"
                                     AddLine(E, "S1", "4")
                                     AddLine(E, "S2", "3")
                                     ' The form total, read before saving: 4 × 2.50 + 3 × 10 =
                                     ' 40.00.
                                     Total = E.POHAmount.Text
                                     E.btnSave.PerformClick()
                                 End Sub)
        ' The assertions below rely on the queued step having saved before this click returns.
        F.btnAdd.PerformClick()
        Assert.Equal("40.00", Total)
        Assert.Equal({"000001"}, Column(F.DGV, "POHNo"))
        ' The stored amount reads "40" while the form showed "40.00".
        Assert.Equal("40", Scalar("Select POHAmount From POHeader"))
        Assert.Equal("Nail PCS 2.5 10", Scalar("Select PODDesc || ' ' || PODUOM || ' ' || PODUnitPrice || ' ' || PODAmount From PODetail Where PODStockCode = 'S1'"))
        ' Saving an order writes each line's price and PO number back to the stock master as its
        ' last purchase price.
        Assert.Equal("2.50 000001", Scalar("Select StockLastUnitPrice || ' ' || StockLastUnitPricePONo From StockMaster Where StockCode = 'S1'"))

        UI.OnForm(Of frmPOEntry)(Sub(E)
                                     E.POHVendorCode.Text = "V2"
                                     ' The typed price of 12 overrides S2's master price of 10,
                                     ' and S2's last-price fields then follow order 000002.
                                     AddLine(E, "S2", "2", "12")
                                     E.btnSave.PerformClick()
                                 End Sub)
        F.btnAdd.PerformClick()
        Assert.Equal({"000001", "000002"}, Column(F.DGV, "POHNo"))
        Assert.Equal("12 000002", Scalar("Select StockLastUnitPrice || ' ' || StockLastUnitPricePONo From StockMaster Where StockCode = 'S2'"))

        Dim Loaded As String = ""
        ' Row 0 is order 000001, since the grid lists orders by number.
        ClickRow(F.DGV, 0)
        UI.OnForm(Of frmPOEntry)(Sub(E)
                                     ' Rows.Count here is every row of the line grid as loaded,
                                     ' which is 3 for an order saved with two lines.
                                     Loaded = E.POHNo.Text & " " & E.POHVendorCode.Text & " " & E.DGVLines.Rows.Count & " " & E.POHAmount.Text
                                     E.POHStatus.Text = "CLOSED"
                                     ' Cutting S1's quantity from 4 to 2 gives 2 × 2.50 + 3 × 10 =
                                     ' 35, which is checked below together with the CLOSED status.
                                     E.DGVLines.Rows(0).Cells("PODQty").Value = "2"
                                     E.btnSave.PerformClick()
                                 End Sub)
        F.btnEdit.PerformClick()
        Assert.Equal("000001 V1 3 40.00", Loaded)
        Assert.Equal("CLOSED 35", Scalar("Select POHStatus || ' ' || POHAmount From POHeader Where POHNo = '000001'"))
        ' Three detail rows remain: two for 000001 and one for 000002, so the update did not
        ' duplicate lines.
        Assert.Equal("3", Scalar("Select Count(*) From PODetail"))

        ' Each entry holds a search field index, a keyword and the expected comma-joined PO
        ' numbers; "002" matches only 000002, and an empty keyword brings both back.
        For Each Field As Object() In {New Object() {0, "002", "000002"}, New Object() {1, "V1", "000001"}, New Object() {2, "CLOSED", "000001"}, New Object() {0, "", "000001,000002"}}
            SearchThrough(Of frmStockMasterSearch)(F.btnSearch, Field(0), Field(1))
            Assert.Equal(Field(2), String.Join(",", Column(F.DGV, "POHNo")))
        Next

        ' After the last, unfiltered search, row 1 is order 000002.
        ClickRow(F.DGV, 1)
        F.btnDelete.PerformClick()
        Assert.Equal({"000001"}, Column(F.DGV, "POHNo"))
        ' Deleting 000002 removes its single detail row, so the count drops from 3 to 2.
        Assert.Equal("2", Scalar("Select Count(*) From PODetail"))
        ' Editing asks "Update it?" where adding asks "Save it?".
        Assert.Equal({"Save it?", "Save it?", "Update it?", "Delete 000002 ?"}, UI.Alerts)
        F.Close()
    End Sub

    <Fact>
    Public Sub PurchaseOrderWithoutVendorOrLinesIsRefused()
        ' Two saves on one entry form: the first has a line but no vendor, the second has a vendor
        ' but no line, and both are refused after the confirmation.
        Dim F As frmPOEnquiry = UI.Open(Of frmPOEnquiry)()
        UI.OnForm(Of frmPOEntry)(Sub(E)
                                     AddLine(E, "S1", "1")
                                     E.btnSave.PerformClick()
                                     E.POHVendorCode.Text = "V1"
                                     E.DGVLines.Rows.RemoveAt(0)
                                     E.btnSave.PerformClick()
                                     ' Exit ends the entry form, so the btnAdd click below can
                                     ' return.
                                     E.btnExit.PerformClick()
                                 End Sub)
        F.btnAdd.PerformClick()
        Assert.Equal({"Save it?", "Vendor can't be blank!", "Save it?", "PO has no line!"}, UI.Alerts)
        Assert.Equal("0", Scalar("Select Count(*) From POHeader"))
        ' The PO running number stays at 0, so a refused save does not use up a number.
        Assert.Equal("0", Scalar("Select RunningLastNo From RunningTable Where RunningType = 'PO'"))
        F.Close()
    End Sub
End Class
