''' <summary>
''' Turns a chosen field and keyword into a filtered, sorted SQL query for the calling form to run.
''' The caller first calls StockMaster or POHeader. Each sets the base SELECT, the searchable
''' columns in Fields and their combo captions. A button click then sets strState (True only for
''' Search) and, for Search, strSQL, and closes the form so the caller can read them.
''' </summary>
Public Class frmStockMasterSearch
    Public strState As Boolean = False
    Public strSQL As String = ""
    Private strSelect As String = ""
    Private Fields() As String

    Public Sub StockMaster()
        strSelect = "SELECT StockId, StockCode, StockDesc, StockDesc1, StockGroup, StockCategory, StockBarcode" _
            & " ,StockUnitPrice, StockRemark1, StockRemark2, StockUOM" _
            & " ,(Case When StockIsValid = 1 Then 'YES' Else 'NO' End) as StockIsValid" _
            & " FROM StockMaster WHERE 1 = 1 "
        ' Fields and the captions below share one order, because the selected combo index picks
        ' the column.
        Fields = New String() {"StockCode", "StockDesc", "StockGroup", "StockCategory", "StockBarcode"}
        SearchCombo1.Items.AddRange(New String() {"Stock Code", "Stock Desc", "Stock Group", "Stock Category", "Barcode"})
        SearchCombo1.SelectedIndex = 0
    End Sub

    Public Sub POHeader()
        strSelect = "SELECT POHId, POHNo, POHDate, POHStatus, POHAmount, POHRemark FROM POHeader WHERE 1 = 1 "
        Fields = New String() {"POHNo", "POHVendorCode", "POHStatus"}
        SearchCombo1.Items.AddRange(New String() {"PO No", "Vendor", "Status"})
        SearchCombo1.SelectedIndex = 0
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        strState = True
        ' The enquiry reads strSQL as plain text, so the keyword is escaped as frmVendorMasterSearch does.
        strSQL = strSelect & " AND " & Fields(SearchCombo1.SelectedIndex) & " Like '%" & RpStr(SearchText1.Text & "") & "%' "
        ' Results always sort on the first field, such as StockCode, whichever field was searched.
        strSQL &= " Order By " & Fields(0) & " "
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        strState = False
        Me.Close()
    End Sub
End Class
