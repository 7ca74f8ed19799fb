''' <summary>
''' A stock master enquiry screen: on load it styles the grid, adds bound columns and fills it with
''' every StockMaster row sorted by code. Search opens a dialog whose SQL, if it is accepted,
''' replaces the grid contents. Add and Edit open the entry form, and Delete removes the stock
''' record and then its StockVendor rows by code. After Add, Edit or Delete, the grid is reloaded
''' with GenerateQuery, so any earlier search filter is dropped. Edit and Delete act on the first
''' selected row and find it through the hidden "ID" and "StockCode" cells.
''' </summary>
Public Class frmStockMasterEnquiry

    ''' <summary>
    ''' Set to True only while SearchAction rebinds DGV, and reset to False afterwards.
    ''' </summary>
    Private IsLoading As Boolean = False

    Private Sub AssignColumn()
        ' Only the columns added below are shown, so StockDesc1, which the query returns, gets no
        ' column.
        DGV.AutoGenerateColumns = False
        With DGV
            .Columns.Add("StockCode", "Code")
            ' Columns.Add appends, so Count - 1 always addresses the column just added.
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "StockCode"

            .Columns.Add("StockDesc", "Description")
            .Columns(.Columns.Count - 1).Width = 200
            .Columns(.Columns.Count - 1).DataPropertyName = "StockDesc"

            .Columns.Add("StockGroup", "Group")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "StockGroup"

            .Columns.Add("StockCategory", "Category")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "StockCategory"

            .Columns.Add("StockBarcode", "Barcode")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "StockBarcode"

            .Columns.Add("StockUnitPrice", "U.Price")
            .Columns(.Columns.Count - 1).Width = 60
            .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(.Columns.Count - 1).DataPropertyName = "StockUnitPrice"

            .Columns.Add("StockUOM", "UOM")
            .Columns(.Columns.Count - 1).Width = 60
            .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(.Columns.Count - 1).DataPropertyName = "StockUOM"

            ' This column is bound to the YES/NO text built in GenerateQuery, not to the raw flag.
            .Columns.Add("StockIsValid", "Valid")
            .Columns(.Columns.Count - 1).Width = 40
            .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(.Columns.Count - 1).DataPropertyName = "StockIsValid"

            .Columns.Add("StockRemark1", "Remark1")
            .Columns(.Columns.Count - 1).Width = 200
            .Columns(.Columns.Count - 1).DataPropertyName = "StockRemark1"

            .Columns.Add("StockRemark2", "Remark2")
            .Columns(.Columns.Count - 1).Width = 200
            .Columns(.Columns.Count - 1).DataPropertyName = "StockRemark2"

            'Hidden ID
            .Columns.Add("ID", "Id")
            ' EditAction and DeleteAction read this hidden cell by the name "ID" to get the record
            ' id.
            .Columns(.Columns.Count - 1).Visible = False
            .Columns(.Columns.Count - 1).DataPropertyName = "StockID"
        End With
    End Sub

    Private Sub frmStockMasterEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Styling and columns must be set before SearchAction binds DataSource, or the grid would
        ' generate its own columns.
        SetDataGridView()
        AssignColumn()
        SearchAction(GenerateQuery)
    End Sub

    Private Function GenerateQuery() As String
        Dim strSQL As String = ""
        strSQL += "SELECT"
        strSQL += " StockId"
        strSQL += " ,StockCode"
        strSQL += " ,StockDesc"
        strSQL += " ,StockDesc1"
        strSQL += " ,StockGroup"
        strSQL += " ,StockCategory"
        strSQL += " ,StockBarcode"
        strSQL += " ,StockUnitPrice"
        strSQL += " ,StockRemark1"
        strSQL += " ,StockRemark2"
        strSQL += " ,StockUOM"
        strSQL += " ,(Case When StockIsValid = 1 Then 'YES' Else 'NO' End) as StockIsValid"
        strSQL += " FROM"
        strSQL += " StockMaster"
        ' This condition is always true, so no rows are filtered out.
        strSQL += " WHERE 1 = 1 "
        strSQL += " Order By StockCode "
        Return strSQL
    End Function

    Private Sub SetDataGridView()
        With DGV
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 8, FontStyle.Regular)
            .DefaultCellStyle.Font = New Font("Tahoma", 8, FontStyle.Regular)
            .RowHeadersVisible = False
            .ColumnHeadersHeight = 19
            .RowTemplate.Height = 19
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ReadOnly = True
            ' Any rows left in the grid are cleared before the first bind.
            .Rows.Clear()
        End With
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        EditAction()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim frm As New frmStockMasterSearch
        With frm
            .StockMaster()
            .ShowDialog()
            .Dispose()
            ' The dialog's fields are read after Dispose; if strState is False, the grid keeps its
            ' current rows.
            If .strState = False Then Exit Sub
            SearchAction(.strSQL)
        End With
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddAction()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditAction()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteAction()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub SearchAction(ByVal Query As String)
        IsLoading = True
        DGV.DataSource = SystemFunction.LoadDataToDGV(Query)
        ' The first row is selected so Edit and Delete have a target; with zero rows nothing is
        ' selected and both exit early.
        If DGV.Rows.Count > 0 Then DGV.Rows(0).Selected = True
        IsLoading = False
    End Sub

    Private Sub AddAction()
        Dim frm As New frmStockMasterEntry
        With frm
            .strState = "add"
            .LoadCategoryCombo(.StockCategory)
            .LoadGroupCombo(.StockGroup)
            .ShowDialog()
            .Dispose()
            ' The list is reloaded whether or not anything was saved.
            SearchAction(GenerateQuery)
        End With
    End Sub

    Private Sub EditAction()
        If DGV.SelectedRows.Count < 1 Then Exit Sub
        Dim frm As New frmStockMasterEntry
        With frm
            .strState = "edit"
            .LoadCategoryCombo(.StockCategory)
            .LoadGroupCombo(.StockGroup)
            ' The record is loaded by the hidden id, and the code is locked because DeleteAction
            ' matches StockVendor rows by this code.
            .LoadInformation(CStr(DGV.SelectedRows(0).Cells("ID").Value))
            .StockCode.ReadOnly = True
            .ShowDialog()
            .Dispose()
            SearchAction(GenerateQuery)
        End With
    End Sub

    Private Sub DeleteAction()
        If DGV.SelectedRows.Count < 1 Then Exit Sub
        ' If the confirmation returns False, nothing is deleted.
        If SystemFunction.Alert("Delete " & DGV.SelectedRows(0).Cells("StockCode").Value & " ?", "2") = False Then Exit Sub
        Dim obj As New cStockMaster
        With obj
            ' If the stock delete fails, the method exits before any StockVendor rows are touched.
            If .DeleteRecord(CStr(DGV.SelectedRows(0).Cells("ID").Value)) = False Then
                SystemFunction.Alert("Delete Record Failed", "1")
                Exit Sub
            End If
        End With
        obj = Nothing

        'Delete Stock Vendor for that product
        Dim strSQLVendor As String = ""
        ' The grid has not been reloaded yet, so the selected row still holds the deleted code;
        ' single quotes are doubled, so O'Neil becomes 'O''Neil'.
        strSQLVendor = "Delete From StockVendor Where StockVendorStockCode = '" & Replace(Convert.ToString(DGV.SelectedRows(0).Cells("StockCode").Value), "'", "''") & "'"
        ' The result of the vendor delete is not checked.
        DataHandler.ExecuteSQL(strSQLVendor, "")

        ' The list is reloaded so the deleted row disappears and the first remaining row is
        ' selected.
        SearchAction(GenerateQuery)
    End Sub

    Private Sub CancelAction()

    End Sub
End Class
