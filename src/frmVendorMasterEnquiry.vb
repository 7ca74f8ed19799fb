''' <summary>
''' Lists vendor records in a read-only grid and routes add, edit, delete and search requests to
''' other forms and classes. On load the grid is styled, its columns are bound by data property
''' name, and it is filled from the default all-vendors query. Add and edit open the entry form
''' modally, and once it closes the grid is reloaded with the default query. Delete asks for
''' confirmation and then reloads. Edit and delete act on the first selected row and read its hidden
''' "ID" column, so AssignColumn must have run before either action.
''' </summary>
Public Class frmVendorMasterEnquiry
    ''' <summary>
    ''' True only while SearchAction rebinds the grid; nothing in the shown code reads it.
    ''' </summary>
    Dim IsLoading As Boolean = False

    Private Sub AssignColumn()
        ' With auto generation off, only the columns added below appear, so the query's
        ' VendorIsValid field is fetched but not shown.
        DGV.AutoGenerateColumns = False
        With Me.DGV
            .Columns.Add("VendorCode", "Code")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorCode"

            .Columns.Add("VendorDesc", "Description")
            .Columns(.Columns.Count - 1).Width = 200
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorDesc"

            .Columns.Add("VendorGroup", "Group")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorGroup"

            .Columns.Add("VendorCountry", "Country")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorCountry"

            .Columns.Add("VendorState", "State")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorState"

            .Columns.Add("VendorCity", "City")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorCity"

            ' The column is named "ID" but bound to VendorID, and EditAction and DeleteAction look
            ' it up by the name "ID".
            .Columns.Add("ID", "Id")
            .Columns(.Columns.Count - 1).Visible = False
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorID"
        End With
    End Sub

    Private Sub frmVendorMasterEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Styling must run before the columns are added and the data is bound.
        SetDataGridView()

        AssignColumn()

        SearchAction(GenerateQuery)
    End Sub

    Private Function GenerateQuery() As String
        Dim str As String = ""
        str += "Select"
        str += " VendorID"
        str += " ,VendorCode"
        str += " ,VendorDesc"
        str += " ,VendorGroup"
        str += " ,VendorCountry"
        str += " ,VendorState"
        str += " ,VendorCity"
        ' Turns the stored flag into YES or NO text; any value other than 1 becomes NO.
        str += " ,(Case When VendorIsValid = 1 Then 'YES' Else 'NO' End) as VendorIsValid"
        str += " FROM"
        str += " VendorMaster"
        ' This condition is always true, so every vendor is returned, sorted by code.
        str += " WHERE 1 = 1 "
        str += " Order By VendorCode "
        Return str
    End Function
    Private Sub SetDataGridView()
        With Me.DGV
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' Single selection with full-row mode makes SelectedRows(0) the one row the user
            ' picked.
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
    Private Sub DGV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        EditAction()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With New frmVendorMasterSearch
            .VendorMaster()
            .ShowDialog()
            .Dispose()
            ' If the search form's strState is False, the grid keeps its current rows; otherwise
            ' strSQL replaces them.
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

        Me.DGV.DataSource = SystemFunction.LoadDataToDGV(Query)
        ' Selecting the first row lets Edit and Delete work right after a reload; on an empty
        ' result nothing is selected and both actions exit early.
        If Me.DGV.Rows.Count > 0 Then Me.DGV.Rows(0).Selected = True

        IsLoading = False
    End Sub
    Private Sub AddAction()
        With New frmVendorMasterEntry
            .strState = "add"
            .LoadGroupCombo(.VendorGroup)
            .ShowDialog()
            .Dispose()
            SearchAction(GenerateQuery)
        End With
    End Sub
    Private Sub EditAction()
        ' Without a selected row there is no ID to edit, so nothing opens.
        If Me.DGV.SelectedRows.Count < 1 Then Exit Sub

        With New frmVendorMasterEntry
            .strState = "edit"
            .LoadGroupCombo(.VendorGroup)
            .LoadInformation(CStr(Me.DGV.SelectedRows(0).Cells("ID").Value))

            ' Locks the code field so an edit cannot change the vendor code.
            .VendorCode.ReadOnly = True
            .ShowDialog()
            .Dispose()

            SearchAction(GenerateQuery)
        End With
    End Sub
    Private Sub DeleteAction()
        If Me.DGV.SelectedRows.Count < 1 Then Exit Sub

        ' A False return from the confirmation prompt cancels the delete.
        If Not SystemFunction.Alert("Delete " & Me.DGV.SelectedRows(0).Cells("VendorCode").Value & " ?", "2") Then Exit Sub

        With New cVendorMaster
            ' A False result only shows an alert, and the grid is reloaded either way.
            If .DeleteRecord(CStr(Me.DGV.SelectedRows(0).Cells("ID").Value)) = False Then
                SystemFunction.Alert("Delete Record Failed", "1")
            End If
        End With

        SearchAction(GenerateQuery)
    End Sub
    Private Sub CancelAction()
    End Sub
End Class
