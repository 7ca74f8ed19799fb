''' <summary>
''' Shows one master table, chosen in cboReport, in a read-only grid; Preview runs the query at the
''' combo's selected index and binds the resulting table.
''' </summary>
Public Class frmReportMaster
    ' One query a master report, with the columns that the master's own screen lists.
    Private Queries() As String = { _
        "SELECT StockCode AS [Code], StockDesc AS [Description], StockGroup AS [Group], StockCategory AS [Category], StockBarcode AS [Barcode], StockUnitPrice AS [U.Price], StockUOM AS [UOM], (Case When StockIsValid = 1 Then 'YES' Else 'NO' End) AS [Valid], StockRemark1 AS [Remark1], StockRemark2 AS [Remark2] FROM StockMaster Order By StockCode", _
        "SELECT StockGroupCode AS [Code], StockGroupDesc AS [Description], (Case When StockGroupIsValid = 1 Then 'YES' Else 'NO' End) AS [Valid] FROM StockGroup Order By StockGroupCode", _
        "SELECT StockCategoryCode AS [Code], StockCategoryDesc AS [Description], (Case When StockCategoryIsValid = 1 Then 'YES' Else 'NO' End) AS [Valid] FROM StockCategory Order By StockCategoryCode", _
        "SELECT VendorCode AS [Code], VendorDesc AS [Description], VendorGroup AS [Group], VendorCountry AS [Country], VendorState AS [State], VendorCity AS [City] FROM VendorMaster Order By VendorCode", _
        "SELECT VendorGroupCode AS [Code], VendorGroupDesc AS [Description], (Case When VendorGroupIsValid = 1 Then 'YES' Else 'NO' End) AS [Valid] FROM VendorGroup Order By VendorGroupCode"}

    Private Sub frmReportMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Queries are picked by position, so the combo's items must be in the same order as the
        ' array. Selecting 0 here gives a Preview pressed straight after opening a valid index.
        cboReport.SelectedIndex = 0
        ' The grid is for viewing only: cells cannot be edited and no blank new row is offered.
        DGV.ReadOnly = True
        DGV.AllowUserToAddRows = False
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Each preview replaces the DataSource, so the columns follow the chosen query's aliases:
        ' ten for stock, three (Code, Description, Valid) for group and category.
        DGV.DataSource = GetDataTable(Queries(cboReport.SelectedIndex))
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
