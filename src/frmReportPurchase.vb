''' <summary>
''' Lists purchase order lines, one row for each PODetail line joined to its header, over a date
''' range chosen with DateFrom and DateTo, sorted by date and PO number.
''' </summary>
Public Class frmReportPurchase

    Private Sub frmReportPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateFrom.Value = Today
        DateTo.Value = Today
        DGV.ReadOnly = True
        DGV.AllowUserToAddRows = False
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim strSQL As String = ""
        strSQL &= "SELECT POHNo AS [PO No], POHDate AS [Date], POHVendorCode AS [Vendor], POHStatus AS [Status]"
        strSQL &= " ,PODStockCode AS [Stock Code], PODDesc AS [Description], PODUOM AS [UOM], PODQty AS [Quantity], PODUnitPrice AS [Unit Price], PODAmount AS [Amount]"
        strSQL &= " FROM POHeader INNER JOIN PODetail ON PODPOHId = POHId"
        ' Both days are included: up to the start of the day after To.
        strSQL &= " WHERE POHDate >= ? AND POHDate < ?"
        strSQL &= " Order By POHDate, POHNo"
        ' Both bounds drop the time of day. From day 1 to day 3 covers midnight of day 1 up to,
        ' but not including, midnight of day 4; a From later than To returns no rows.
        DGV.DataSource = GetDataTable(strSQL, DateFrom.Value.Date, DateTo.Value.Date.AddDays(1))
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
