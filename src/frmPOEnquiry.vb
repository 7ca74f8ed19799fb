' Lists purchase order headers in a read-only grid and starts add, edit and delete work on the
' selected order. On load the grid is styled, its columns are bound to fields of the POHeader
' query, and the full list is fetched. Each add, edit or delete ends by reloading that full list.
' The hidden ID column carries the POHId that edit and delete pass on. The search button can
' replace the default query with SQL built by another form.
Imports PurchaseOrderSystem.SystemFunction

Public Class frmPOEnquiry

    ''' <summary>
    ''' Set to True only while SearchAction rebinds the grid.
    ''' </summary>
    Private IsLoading As Boolean = False

    Private Sub AssignColumn()

        ' With auto-generation off, only the columns added below appear; otherwise binding would
        ' add a column for every field of the query.
        DGV.AutoGenerateColumns = False

        With DGV
            .Columns.Add("POHDate", "Date")
            .Columns(.Columns.Count - 1).Width = 100
            .Columns(.Columns.Count - 1).DataPropertyName = "POHDate"

            .Columns.Add("POHNo", "No")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "POHNo"

            .Columns.Add("POHStatus", "Status")
            .Columns(.Columns.Count - 1).Width = 50
            .Columns(.Columns.Count - 1).DataPropertyName = "POHStatus"

            .Columns.Add("POHAmount", "Amount")
            .Columns(.Columns.Count - 1).Width = 150
            .Columns(.Columns.Count - 1).DataPropertyName = "POHAmount"

            .Columns.Add("POHRemark", "Remark")
            .Columns(.Columns.Count - 1).Width = 250
            .Columns(.Columns.Count - 1).DataPropertyName = "POHRemark"

            ' The column is named "ID" but bound to POHId, and EditAction and DeleteAction read
            ' the cell by the name "ID", so renaming it breaks both.
            .Columns.Add("ID", "Id")
            .Columns(.Columns.Count - 1).Visible = False
            .Columns(.Columns.Count - 1).DataPropertyName = "POHId"
        End With
    End Sub

    Private Sub frmPOEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is styled and cleared first, then columns are added so their DataPropertyName
        ' values are in place before the data is bound.
        SetDataGridView()
        AssignColumn()
        SearchAction(GenerateQuery())
    End Sub

    Private Function GenerateQuery() As String

        Dim lsQuery As String = ""

        lsQuery += "SELECT"
        lsQuery += " POHId"
        lsQuery += " ,POHNo"
        lsQuery += " ,POHDate"
        lsQuery += " ,POHStatus"
        lsQuery += " ,POHAmount"
        lsQuery += " ,POHRemark"
        lsQuery += " FROM"
        lsQuery += " POHeader"
        ' WHERE 1 = 1 lets further AND conditions be appended without checking whether a WHERE
        ' clause already exists.
        lsQuery += " WHERE 1 = 1 "
        lsQuery += " Order By POHNo "

        Return lsQuery
    End Function

    Private Sub SetDataGridView()
        With DGV
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
            .DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)

            .RowHeadersVisible = False
            .ColumnHeadersHeight = 19
            .RowTemplate.Height = 19
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ReadOnly = True

            .Rows.Clear()
        End With
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        EditAction()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim lfrmSearch As New frmStockMasterSearch

        With lfrmSearch
            .POHeader()
            .ShowDialog()
            .Dispose()

            ' ShowDialog blocks until the search form closes. If its strState is false the grid
            ' keeps its current rows; otherwise strSQL replaces the default query.
            If Not .strState Then Exit Sub

            SearchAction(.strSQL)

            lfrmSearch = Nothing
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

        DGV.DataSource = LoadDataToDGV(Query)

        ' Selecting the first row gives Edit and Delete a target right after a reload. On an empty
        ' result nothing is selected, and both actions exit early.
        If DGV.Rows.Count > 0 Then
            DGV.Rows(0).Selected = True
        End If

        IsLoading = False
    End Sub

    Private Sub AddAction()

        Dim lfrmPOEntry As New frmPOEntry

        With lfrmPOEntry
            .strState = "add"
            ' Both combo boxes start on their first item. In edit mode LoadInformation runs after
            ' this, so it can overwrite these defaults.
            .POHCurrencyCode.SelectedIndex = 0
            .POHStatus.SelectedIndex = 0
            .ShowDialog()
            .Dispose()

            ' The list reloads whether or not anything was saved in the entry form.
            SearchAction(GenerateQuery())

            lfrmPOEntry = Nothing
        End With
    End Sub

    Private Sub EditAction()

        If DGV.SelectedRows.Count < 1 Then Exit Sub

        Dim lfrmPOEntry As New frmPOEntry

        With lfrmPOEntry
            .strState = "edit"
            .POHCurrencyCode.SelectedIndex = 0
            .POHStatus.SelectedIndex = 0
            .LoadInformation(DGV.SelectedRows(0).Cells.Item("ID").Value)
            .ShowDialog()
            .Dispose()

            SearchAction(GenerateQuery())

            lfrmPOEntry = Nothing
        End With

    End Sub

    Private Sub DeleteAction()

        If DGV.SelectedRows.Count < 1 Then Exit Sub

        ' The order number is shown in the prompt, and a False result from Alert leaves the record
        ' untouched.
        If Not Alert("Delete " & DGV.SelectedRows(0).Cells.Item("POHNo").Value & " ?", "2") Then Exit Sub

        Dim lcPOHeader As New cPOHeader

        With lcPOHeader
            ' A failed delete is reported, but the list is still reloaded afterwards.
            If Not .DeleteRecord(DGV.SelectedRows(0).Cells.Item("ID").Value) Then
                Alert("Delete Record Failed", "1")
            End If
            lcPOHeader = Nothing
        End With

        SearchAction(GenerateQuery())

    End Sub

    Private Sub CancelAction()

    End Sub

End Class
