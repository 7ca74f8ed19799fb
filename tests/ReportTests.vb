''' <summary>
''' Checks the two report forms against rows inserted directly through the record classes, bypassing
''' the entry forms. The master report is checked once for each index of its report combo. The
''' purchase report is checked for which orders fall inside a date range and in what order they
''' appear.
''' </summary>
Public Class ReportTests
    Inherits OnCatalog

    Public Sub New(ByVal Db As Catalog)
        MyBase.New(Db)
    End Sub

    <Fact>
    Public Sub EachMasterReportListsItsRowsByCode()
        Dim Id As String = ""
        ' B is inserted before A, so seeing A first shows that the report sorts by code and not by
        ' insertion order.
        For Each Code As String In {"B", "A"}
            Call New cStockMaster With {.StockCode = "S" & Code, .StockDesc = "Stock " & Code}.InsertRecord(Id)
            Call New cStockGroup With {.StockGroupCode = "G" & Code, .StockGroupDesc = "Group " & Code}.InsertRecord(Id)
            Call New cStockCategory With {.StockCategoryCode = "C" & Code, .StockCategoryDesc = "Category " & Code}.InsertRecord(Id)
            ' Only vendors get a city, so the vendor report at index 3 is checked on City, while
            ' the others are checked on Valid, which reads "NO" for these records.
            Call New cVendorMaster With {.VendorCode = "V" & Code, .VendorDesc = "Vendor " & Code, .VendorCity = "Ipoh"}.InsertRecord(Id)
            Call New cVendorGroup With {.VendorGroupCode = "W" & Code, .VendorGroupDesc = "Vendor group " & Code}.InsertRecord(Id)
        Next
        Dim F As frmReportMaster = UI.Open(Of frmReportMaster)()
        ' Each entry is the joined codes, then row 0's description, then its Valid or City cell.
        Dim Expected() As String = {"SA,SB Stock A NO", "GA,GB Group A NO", "CA,CB Category A NO", "VA,VB Vendor A Ipoh", "WA,WB Vendor group A NO"}
        For I As Integer = 0 To Expected.Length - 1
            F.cboReport.SelectedIndex = I
            F.btnPreview.PerformClick()
            Assert.Equal(Expected(I), String.Join(",", Column(F.DGV, "Code")) & " " & F.DGV.Rows(0).Cells("Description").Value & " " & F.DGV.Rows(0).Cells(If(I = 3, "City", "Valid")).Value)
        Next
        F.Close()
    End Sub

    <Fact>
    Public Sub PurchaseReportShowsTheLinesDatedInTheRangeBothDaysIncluded()
        Dim Id As String = ""
        Call New cStockMaster With {.StockCode = "S1", .StockDesc = "Nail"}.InsertRecord(Id)
        ' These orders get numbers 000001 to 000005 in this order; 2/28 and 4/1 fall outside
        ' March, while 3/31 at 11:30 PM must still count although it is later than midnight on the
        ' To date.
        For Each Day As Date In {#3/15/2026#, #2/28/2026#, #3/31/2026 11:30:00 PM#, #4/1/2026#, #3/1/2026#}
            Dim PO As New cPOHeader With {.POHDate = Day.ToString(), .POHVendorCode = "V1", .POHStatus = "OPEN", .POHAmount = "5"}
            PO.Lines.Add({"S1", "Nail", "PCS", "2", "2.5", "5"})
            Assert.True(PO.InsertRecord(Id))
        Next
        Dim F As frmReportPurchase = UI.Open(Of frmReportPurchase)()
        ' The From date opens on today.
        Assert.Equal(Today, F.DateFrom.Value.Date)
        F.DateFrom.Value = #3/1/2026#
        F.DateTo.Value = #3/31/2026#
        F.btnPreview.PerformClick()
        ' The orders are listed by date rather than number: 000005 (3/1), 000001 (3/15), 000003
        ' (3/31 late).
        Assert.Equal({"000005", "000001", "000003"}, Column(F.DGV, "PO No"))
        ' Appending "" turns an empty cell into an empty string, so every column still adds one
        ' word to the joined text.
        Assert.Equal("V1 OPEN S1 Nail PCS 2 2.5 5", String.Join(" ", {"Vendor", "Status", "Stock Code", "Description", "UOM", "Quantity", "Unit Price", "Amount"}.Select(Function(C) F.DGV.Rows(0).Cells(C).Value & "")))
        F.Close()
    End Sub
End Class
