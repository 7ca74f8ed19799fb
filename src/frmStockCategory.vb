''' <summary>
''' Maintains stock category records through a grid for browsing and a set of detail controls for
''' viewing, adding and editing. Load configures the grid and the search combo, then enters browse
''' mode, where a search binds query results to the grid and a row selection fetches that record by
''' its hidden ID into the detail controls. Add and Edit set strState and relabel the Delete and
''' Exit buttons as Save and Cancel, and the button handlers branch on those captions. So strState
''' and the button captions together hold the form's mode, and every action method must leave them
''' consistent. A successful save writes the detail controls through pStockCategory, re-runs the
''' search and returns to browse mode.
''' </summary>
Public Class frmStockCategory
#Region " Local Variable "
    ' Conditional state of system
    Private strState As String
    ' Local object
    Private pStockCategory As New cStockCategory
    ' Determine data is being loaded
    Private IsLoading As Boolean = False
#End Region
    ' Standard assign the column
    Private Sub AssignColumn()
        ' With auto-generation off, only these four columns appear, and each one binds through
        ' DataPropertyName to a column alias produced by GenerateQuery's SELECT.
        DGV.AutoGenerateColumns = False
        With DGV
            .Columns.Add("StockCategoryCode", "Code")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "StockCategoryCode"
            .Columns.Add("StockCategoryDesc", "Description")
            .Columns(.Columns.Count - 1).Width = 200
            .Columns(.Columns.Count - 1).DataPropertyName = "StockCategoryDesc"
            .Columns.Add("StockCategoryIsValid", "Valid")
            .Columns(.Columns.Count - 1).Width = 40
            .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(.Columns.Count - 1).DataPropertyName = "StockCategoryIsValid"
            ' This hidden column is named "ID", and that name (not the header) is what the
            ' selection handlers look up through Cells("ID") to get the record key.
            .Columns.Add("ID", "Id")
            .Columns(.Columns.Count - 1).Visible = False
            .Columns(.Columns.Count - 1).DataPropertyName = "StockCategoryID"
        End With
        With cboSearch
            .Items.Add("Category Code")
            .Items.Add("Category Desc")
            ' Selecting the first item up front means GenerateQuery never finds SelectedItem
            ' empty.
            .SelectedIndex = 0
        End With
    End Sub
    ' Standard format for query
    Private Function GenerateQuery() As String
        Dim strSql As String = ""
        strSql &= "SELECT"
        strSql &= " StockCategoryId"
        strSql &= " ,StockCategoryCode"
        strSql &= " ,StockCategoryDesc"
        strSql &= " ,StockCategoryDesc1"
        ' The grid receives YES/NO text here, whereas LoadInformation reads validity from the
        ' record object and compares it with "1".
        strSql &= " ,(Case When StockCategoryIsValid = 1 Then 'YES' Else 'NO' End) as StockCategoryIsValid"
        strSql &= " FROM"
        strSql &= " StockCategory"
        ' The always-true condition lets each optional filter begin with " And" without checking
        ' whether it is the first condition.
        strSql &= " WHERE 1 = 1 "
        ' The selected item is upper-cased before matching, so "Category Desc" becomes "CATEGORY
        ' DESC" and filters on description. An item matching neither case adds no filter and
        ' returns every row, and empty search text gives Like '%%', which matches all non-null
        ' values.
        Select Case UCase(cboSearch.SelectedItem.ToString())
            Case "CATEGORY CODE"
                strSql &= " And StockCategoryCode Like '%" & RpStr(txtSearch.Text) & "%' "
            Case "CATEGORY DESC"
                strSql &= " And StockCategoryDesc Like '%" & RpStr(txtSearch.Text) & "%' "
        End Select
        strSql &= " Order By StockCategoryCode "
        GenerateQuery = strSql
    End Function
    ' Initialise control such memo, disable etc..
    Private Sub InitControl(ByVal bolAction As Boolean)
        ' The hidden ID control is not toggled here, so it is only ever set in code.
        StockCategoryCode.Enabled = bolAction
        StockCategoryDesc.Enabled = bolAction
        StockCategoryDesc1.Enabled = bolAction
        StockCategoryIsValid.Enabled = bolAction
    End Sub
    ' Assign control with default value
    Private Sub DefaultValue()
        StockCategoryID.Text = ""
        StockCategoryCode.Text = ""
        StockCategoryDesc.Text = ""
        StockCategoryDesc1.Text = ""
        ' New records default to valid.
        StockCategoryIsValid.Checked = True
    End Sub
    ' Assign control with value
    Private Sub LoadInformation(ByVal strParentCode As String)
        With pStockCategory
            ' If the fetch fails, the details are cleared and Edit/Delete are disabled, so no
            ' action targets a stale ID.
            If .FetchById(strParentCode) = True Then
                StockCategoryID.Text = .StockCategoryId
                StockCategoryCode.Text = .StockCategoryCode
                StockCategoryDesc.Text = .StockCategoryDesc
                StockCategoryDesc1.Text = .StockCategoryDesc1
                StockCategoryIsValid.Checked = IIf(.StockCategoryIsValid = "1", True, False)
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                DefaultValue()
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        End With
    End Sub
    Private Sub AddAction()
        ' Relabelling Delete as Save makes btnDelete_Click route to SaveAction, and relabelling
        ' Exit as Cancel makes btnExit_Click cancel instead of closing.
        strState = "add"
        DefaultValue()
        InitControl(True)
        GSearch.Enabled = False
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Text = "&Save"
        btnDelete.Enabled = True
        btnExit.Text = "&Cancel"
        StockCategoryCode.Focus()
    End Sub
    Private Sub EditAction()
        ' Editing needs a loaded record. The code field is then locked, so only description and
        ' validity can change.
        If Trim(StockCategoryID.Text) = "" Then Exit Sub
        strState = "edit"
        InitControl(True)
        StockCategoryCode.Enabled = False
        GSearch.Enabled = False
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Text = "&Save"
        btnDelete.Enabled = True
        btnExit.Text = "&Cancel"
        StockCategoryDesc.Focus()
    End Sub
    Private Sub SaveAction()
        Dim strID As String
        If strState = "add" Then
            ' If the user declines, nothing is written and the form stays in add or edit mode.
            If Not Alert("Save it?", 2) Then Exit Sub
        Else
            If Not Alert("Update it?", 2) Then Exit Sub
        End If
        strID = ""
        With pStockCategory
            .StockCategoryId = StockCategoryID.Text
            .StockCategoryCode = StockCategoryCode.Text
            .StockCategoryDesc = StockCategoryDesc.Text
            .StockCategoryDesc1 = StockCategoryDesc1.Text
            .StockCategoryIsValid = IIf(StockCategoryIsValid.Checked, "1", "0")
            If strState = "add" Then
                ' A failed insert or update exits early and leaves the form in its current mode,
                ' so the user can correct the entry and save again. After an insert, the value in
                ' strID is copied into the ID field.
                If Not .InsertRecord(strID) Then Exit Sub
                StockCategoryID.Text = strID
            Else
                If Not .UpdateRecord(StockCategoryID.Text) Then Exit Sub
            End If
        End With
        ' Re-searching selects the first row while IsLoading is set, so the detail controls keep
        ' showing the record just saved rather than that row.
        SearchAction()
        strState = ""
        InitControl(False)
        GSearch.Enabled = True
        btnAdd.Enabled = True
        btnEdit.Enabled = True
        btnEdit.Text = "&Edit"
        btnDelete.Text = "&Delete"
        btnDelete.Enabled = True
        btnExit.Text = "E&xit"
    End Sub
    Private Sub DeleteAction()
        ' After a delete, the refreshed grid's first row is selected without being loaded, so Edit
        ' and Delete stay disabled until the user picks a row.
        If DGV.Rows.Count <= 0 Then Exit Sub
        If Not Alert("Delete '" & StockCategoryCode.Text & "'?", 2) Then Exit Sub
        pStockCategory.DeleteRecord(StockCategoryID.Text)
        SearchAction()
        DefaultValue()
        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub
    Private Sub CancelAction()
        strState = ""
        DefaultValue()
        InitControl(False)
        StockCategoryID.Text = ""
        GSearch.Enabled = True
        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnEdit.Text = "&Edit"
        btnDelete.Text = "&Delete"
        btnDelete.Enabled = False
        btnExit.Text = "E&xit"
    End Sub
    Private Sub SearchAction()
        ' The flag suppresses the SelectionChanged events that rebinding and the first-row
        ' selection raise, so no record loads during a refresh.
        IsLoading = True
        DGV.DataSource = LoadDataToDGV(GenerateQuery)
        If DGV.Rows.Count > 0 Then DGV.Rows(0).Selected = True
        IsLoading = False
    End Sub
    Private Sub frmStockCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetDataGridView()
        AssignColumn()
        ' CancelAction puts the form into browse mode with disabled controls and an empty grid
        ' until the first search.
        CancelAction()
    End Sub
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
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .ReadOnly = True
            .Rows.Clear()
        End With
    End Sub
    ' Standard
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        SearchAction()
    End Sub
    ' Standard
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing only resets the criteria and does not re-run the search.
        If cboSearch.Items.Count > 0 Then cboSearch.SelectedIndex = 0
        txtSearch.Text = ""
    End Sub
    ' Standard
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The caption must exactly match the text the action methods assign, ampersand included.
        ' Otherwise Exit would cancel instead of close, or the reverse.
        If btnExit.Text = "E&xit" Then
            Me.Close()
        Else
            CancelAction()
        End If
    End Sub
    ' Standard
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddAction()
    End Sub
    ' Standard
    Private Sub DGV_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.SelectionChanged
        ' The guard avoids reading SelectedRows(0) when no row is selected.
        If IsLoading Then Exit Sub
        If DGV.SelectedRows.Count <= 0 Then Exit Sub
        ' The hidden ID cell's value becomes the key passed to FetchById.
        LoadInformation(Me.DGV.SelectedRows(0).Cells("ID").Value)
    End Sub
    ' Standard
    Private Sub DGV_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        ' Clicking reloads even when the selection has not changed, for example on the first row
        ' after a search, where SelectionChanged was suppressed.
        If Not DGV.SelectedRows.Count > 0 Then Exit Sub
        LoadInformation(Me.DGV.SelectedRows(0).Cells("ID").Value)
    End Sub
    ' Standard
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditAction()
    End Sub
    ' Standard
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The caption set by the add, edit and cancel paths decides whether this button deletes or
        ' saves.
        Select Case btnDelete.Text
            Case "&Delete"
                DeleteAction()
            Case "&Save"
                SaveAction()
        End Select
    End Sub
    ' Standard
    Private Sub KeyEvent_FunctionKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 is allowed only while Add is enabled, that is, in browse mode. F5 searches in any
        ' mode. Escape decides by strState instead of a caption, closing the form in browse mode
        ' and cancelling otherwise.
        If e.KeyCode = Keys.F11 Then
            Me.DGV.Focus()
        ElseIf e.KeyCode = Keys.F1 And btnAdd.Enabled Then
            AddAction()
        ElseIf e.KeyCode = Keys.F5 Then
            SearchAction()
        ElseIf e.KeyCode = Keys.Escape Then
            If strState = "" Then
                Me.Close()
            Else
                CancelAction()
            End If
        End If
    End Sub

    Private Sub GB_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GB.Enter

    End Sub
End Class
