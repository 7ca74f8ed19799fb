''' <summary>
''' Windows form for browsing, searching, adding, editing and deleting stock group records. The grid
''' is filled from SQL that GenerateQuery builds and LoadDataToDGV runs. Picking a row loads that
''' record into the detail fields through pStockGroup.FetchById. The mode is kept in strState and
''' also in button captions: btnDelete doubles as Save and btnExit as Cancel, and their click
''' handlers branch on the exact caption text, so the captions set in AddAction, EditAction,
''' SaveAction and CancelAction must match those handlers. IsLoading stops selection events from
''' loading details while the grid is being rebound.
''' </summary>
Public Class frmStockGroup
    ''' <summary>
    ''' Holds "add", "edit" or "" while browsing; SaveAction chooses insert or update from it, and
    ''' Escape closes the form only when it is empty.
    ''' </summary>
    Dim strState As String
    Dim pStockGroup As New cStockGroup
    ''' <summary>
    ''' True only inside SearchAction, so rows selected by the rebinding itself do not trigger
    ''' LoadInformation.
    ''' </summary>
    Dim IsLoading As Boolean = False

#Region "User Function"

    Private Sub AssignColumn()
        ' Turned off so only these four columns appear, even though the query also returns
        ' StockGroupDesc1.
        DGV.AutoGenerateColumns = False

        With DGV
            .Columns.Add("StockGroupCode", "Code")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "StockGroupCode"

            .Columns.Add("StockGroupDesc", "Description")
            .Columns(.Columns.Count - 1).Width = 200
            .Columns(.Columns.Count - 1).DataPropertyName = "StockGroupDesc"

            ' Shows the 'YES'/'NO' text produced by the CASE expression in GenerateQuery, not the
            ' stored flag.
            .Columns.Add("StockGroupIsValid", "Valid")
            .Columns(.Columns.Count - 1).Width = 40
            .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(.Columns.Count - 1).DataPropertyName = "StockGroupIsValid"

            ' The selection handlers read the record id from this hidden column by the name "ID",
            ' so renaming it breaks detail loading.
            .Columns.Add("ID", "Id")
            .Columns(.Columns.Count - 1).Visible = False
            .Columns(.Columns.Count - 1).DataPropertyName = "StockGroupID"
        End With

        ' These item texts, upper-cased, must equal the Case labels in GenerateQuery, or no filter
        ' is applied.
        With Me.cboSearch
            .Items.Add("Group Code")
            .Items.Add("Group Desc")
            .SelectedIndex = 0
        End With
    End Sub

    Private Function GenerateQuery() As String
        Dim strSQL As String = ""

        strSQL += "SELECT"
        strSQL += " StockGroupId"
        strSQL += " ,StockGroupCode"
        strSQL += " ,StockGroupDesc"
        strSQL += " ,StockGroupDesc1"
        strSQL += " ,(Case When StockGroupIsValid = 1 Then 'YES' Else 'NO' End) as StockGroupIsValid"
        strSQL += " FROM"
        strSQL += " StockGroup"
        ' "1 = 1" lets each optional filter start with " And". Example: "Group Code" with search
        ' text AB appends " And StockGroupCode Like '%AB%' ". Empty text gives '%%', which matches
        ' every non-null code.
        strSQL += " WHERE 1 = 1 "

        'filter user search

        Select Case UCase(cboSearch.SelectedItem.ToString())
            Case "GROUP CODE"
                ' The search text goes through RpStr before it is placed inside the quoted
                ' pattern.
                strSQL += " And StockGroupCode Like '%" & RpStr(txtSearch.Text) & "%' "

            Case "GROUP DESC"
                strSQL += " And StockGroupDesc Like '%" & RpStr(txtSearch.Text) & "%' "
        End Select

        strSQL += " Order By StockGroupCode "

        Return strSQL
    End Function

    ''' <summary>
    ''' StockGroupID is never enabled here, so the id cannot be typed in.
    ''' </summary>
    Private Sub InitControl(ByVal bolAction As Boolean)
        StockGroupCode.Enabled = bolAction
        StockGroupDesc.Enabled = bolAction
        StockGroupDesc1.Enabled = bolAction
        StockGroupIsValid.Enabled = bolAction
    End Sub

    Private Sub DefaultValue()
        StockGroupID.Text = ""
        StockGroupCode.Text = ""
        StockGroupDesc.Text = ""
        StockGroupDesc1.Text = ""
        ' New records start out marked valid.
        StockGroupIsValid.Checked = True
    End Sub

    ''' <summary>
    ''' Loads the record whose id came from the grid. If FetchById fails, the fields are cleared and
    ''' Edit/Delete are disabled, so no stale id can be edited or deleted. The valid flag is held as
    ''' the string "1" or "0".
    ''' </summary>
    Private Sub LoadInformation(ByVal strParentCode As String)
        With pStockGroup
            If .FetchById(strParentCode) = True Then
                StockGroupID.Text = .StockGroupId
                StockGroupCode.Text = .StockGroupCode
                StockGroupDesc.Text = .StockGroupDesc
                StockGroupDesc1.Text = .StockGroupDesc1
                StockGroupIsValid.Checked = IIf(.StockGroupIsValid = "1", True, False)

                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                Call DefaultValue()

                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        End With
    End Sub

    Private Sub AddAction()
        ' Entering add mode relabels btnDelete "&Save" and btnExit "&Cancel", which
        ' btnDelete_Click and btnExit_Click dispatch on.
        strState = "add"

        'Initialize control
        DefaultValue()
        InitControl(True)

        'Initialize Datagrid
        GSearch.Enabled = False

        'Initialize Button
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Text = "&Save"
        btnDelete.Enabled = True
        btnExit.Text = "&Cancel"

        'SetFocus
        StockGroupCode.Focus()
    End Sub

    Private Sub EditAction()
        ' An empty id means no record is loaded, so edit mode is not entered.
        If Trim(StockGroupID.Text) = "" Then Exit Sub

        strState = "edit"

        'Initialize control
        InitControl(True)
        ' The code stays locked while editing because the update is keyed by the id and the code
        ' is the record's visible key.
        StockGroupCode.Enabled = False

        'Initialize Datagrid
        GSearch.Enabled = False

        'Initialize Button
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Text = "&Save"
        btnDelete.Enabled = True
        btnExit.Text = "&Cancel"

        'SetFocus
        StockGroupDesc.Focus()

    End Sub

    Private Sub SaveAction()
        Dim strNewId As String

        ' Declining the confirmation, or a failed insert or update further down, exits early and
        ' leaves the form in add or edit mode with the typed values intact.
        If strState = "add" Then
            If Alert("Save it?", 2) = False Then Exit Sub
        Else
            If Alert("Update it?", 2) = False Then Exit Sub
        End If

        strNewId = ""

        With pStockGroup
            .StockGroupId = StockGroupID.Text
            .StockGroupCode = StockGroupCode.Text
            .StockGroupDesc = StockGroupDesc.Text
            .StockGroupDesc1 = StockGroupDesc1.Text
            .StockGroupIsValid = IIf(StockGroupIsValid.Checked = True, "1", "0")

            If strState = "add" Then
                If .InsertRecord(strNewId) = False Then Exit Sub
                ' The id handed back in strNewId becomes the current record's id, so a later Edit
                ' or Delete targets the new row.
                StockGroupID.Text = strNewId
            Else
                If .UpdateRecord(StockGroupID.Text) = False Then Exit Sub
            End If
        End With

        ' IsLoading is set during this reload, so selecting the first row does not overwrite the
        ' fields of the record just saved.
        SearchAction()

        strState = ""

        'Initialize control
        InitControl(False)

        'Initialize Datagrid
        GSearch.Enabled = True

        'Initialize Button
        btnAdd.Enabled = True
        btnEdit.Enabled = True
        btnEdit.Text = "&Edit"
        btnDelete.Text = "&Delete"
        btnDelete.Enabled = True
        btnExit.Text = "E&xit"
    End Sub

    Private Sub DeleteAction()
        ' Deletes by the loaded id; afterwards the grid is reloaded and the fields cleared, and
        ' Edit/Delete stay disabled until a row is picked.
        If DGV.Rows.Count <= 0 Then Exit Sub
        If Alert("Delete '" & StockGroupCode.Text & "'?", 2) = False Then Exit Sub

        pStockGroup.DeleteRecord(StockGroupID.Text)

        'reload record
        Call SearchAction()

        'Initialize control
        DefaultValue()

        'Initialize Button
        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Also called from form load, so it defines the startup state: browse mode, fields locked and
    ''' empty, only Add enabled.
    ''' </summary>
    Private Sub CancelAction()
        strState = ""

        'Initialize control
        Call DefaultValue()
        Call InitControl(False)
        StockGroupID.Text = ""

        'Initialize Datagrid
        GSearch.Enabled = True

        'Initialize Button
        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnEdit.Text = "&Edit"
        btnDelete.Text = "&Delete"
        btnDelete.Enabled = False
        btnExit.Text = "E&xit"
    End Sub

    Private Sub SearchAction()
        IsLoading = True

        DGV.DataSource = LoadDataToDGV(GenerateQuery)

        ' This selection is made while IsLoading is True, so the detail fields are not refreshed
        ' until the user picks a row.
        If DGV.Rows.Count > 0 Then
            DGV.Rows(0).Selected = True
        End If

        IsLoading = False
    End Sub

#End Region

#Region "Control Event"

    Private Sub frmStockGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initialize Datagrid
        Call SetDataGridView()
        Call AssignColumn()

        ' The grid stays empty until the first search, because load does not call SearchAction.
        Call CancelAction()
    End Sub

    Private Sub SetDataGridView()
        With DGV
            'Allowing word wrap in DataGridView
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

            ' SelectionMode
            .MultiSelect = False
            ' Single full-row selection makes SelectedRows(0) the row the handlers read the id
            ' from.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 8, FontStyle.Regular)
            .DefaultCellStyle.Font = New Font("Tahoma", 8, FontStyle.Regular)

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

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call SearchAction()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If cboSearch.Items.Count > 0 Then cboSearch.SelectedIndex = 0
        txtSearch.Text = ""
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The caption decides the action: "E&xit" in browse mode closes the form, otherwise
        ' pending add or edit is cancelled.
        If Me.btnExit.Text = "E&xit" Then
            Me.Close()
        Else
            CancelAction()
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Call AddAction()
    End Sub

    Private Sub DGV_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.SelectionChanged
        If IsLoading = True Then Exit Sub
        If DGV.SelectedRows.Count <= 0 Then Exit Sub
        ' Passes the hidden ID cell value, which LoadInformation hands to FetchById.
        Call LoadInformation(DGV.SelectedRows(0).Cells("ID").Value)
    End Sub

    ''' <summary>
    ''' Clicking the already selected row raises no SelectionChanged, so this reloads it. It is not
    ''' guarded by IsLoading.
    ''' </summary>
    Private Sub DGV_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        If DGV.SelectedRows.Count <= 0 Then Exit Sub
        Call LoadInformation(DGV.SelectedRows(0).Cells("ID").Value)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Call EditAction()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Same button, two roles chosen by its current caption.
        Select Case btnDelete.Text
            Case "&Delete"
                Call DeleteAction()
            Case "&Save"
                Call SaveAction()
        End Select
    End Sub

    Private Sub KeyEvent_FunctionKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then
            DGV.Focus()
        ElseIf e.KeyCode = Keys.F1 And btnAdd.Enabled Then
            Call AddAction()
        ElseIf e.KeyCode = Keys.F5 Then
            Call SearchAction()
        ElseIf e.KeyCode = Keys.Escape Then
            If strState = "" Then
                Me.Close()
            Else
                Call CancelAction()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause; it casts sender to TextBox, so it suits only TextBox KeyPress events.
    ''' </summary>
    Private Sub NumericOnlyKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        Dim txtControl As TextBox = DirectCast(sender, TextBox)

        ' A digit is kept only if the resulting text is still numeric; "." is kept if it replaces
        ' a selected "." or the result is numeric, so "1.2" plus "." is rejected; "-" is kept only
        ' at the start when the text has no leading "-".
        If IsNumeric(e.KeyChar) And e.KeyChar <> "-" Then
            'Do not allow user to key an invalid number
            e.Handled = Not IsNumeric(txtControl.Text & e.KeyChar)
        ElseIf e.KeyChar = "." Then
            'Do not allow user to key . twice
            If Not (txtControl.SelectedText = "." Or IsNumeric(txtControl.Text & e.KeyChar)) Then e.Handled = True
        ElseIf e.KeyChar = "-" Then
            'Do not allow user to key - if not in first position
            If Not (txtControl.SelectionStart = 0) Or (Strings.Left(txtControl.Text, 1) = "-") Then e.Handled = True
        ElseIf Not Char.IsControl(e.KeyChar) Then
            ' Any other printable character is rejected, while control keys such as Backspace pass
            ' through.
            e.Handled = True
        End If
    End Sub

#End Region

End Class
