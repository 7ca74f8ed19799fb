''' <summary>
''' Maintains vendor group records through a grid with a detail panel: SearchAction fills DGV from
''' the SQL built by GenerateQuery, selecting a row calls LoadInformation to copy one record from
''' pVendorGroup into the edit fields, and the Add, Edit, Save and Delete actions write back through
''' the same cVendorGroup object. strState, together with the captions of btnDelete and btnExit,
''' encodes the mode. In add or edit mode btnDelete reads Save and btnExit reads Cancel, and the
''' click handlers dispatch on that text. On load the grid is styled and given its columns, then
''' CancelAction puts the form into browse mode. IsLoading stops selection events from reloading the
''' fields while the grid is rebound.
''' </summary>
Public Class frmVendorGroup

    ''' <summary>
    ''' Holds "add" during AddAction, "edit" during EditAction and "" otherwise; SaveAction and the
    ''' Escape key branch on it.
    ''' </summary>
    Private strState As String
    Private pVendorGroup As New cVendorGroup
    ''' <summary>
    ''' True only inside SearchAction, so the selection events raised by rebinding DGV are ignored.
    ''' </summary>
    Private IsLoading As Boolean = False

    ''' <summary>
    ''' Columns bind by DataPropertyName to the aliases in GenerateQuery, and AutoGenerateColumns is
    ''' off so the selected VendorGroupDesc1 gets no column.
    ''' </summary>
    Private Sub AssignColumn()
        '// Sets custom DGV Column
        DGV.AutoGenerateColumns = False

        With DGV

            .Columns.Add("VendorGroupCode", "Code")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorGroupCode"

            .Columns.Add("VendorGroupDesc", "Description")
            .Columns(.Columns.Count - 1).Width = 200
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorGroupDesc"

            .Columns.Add("VendorGroupIsValid", "Valid")
            .Columns(.Columns.Count - 1).Width = 40
            .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorGroupIsValid"

            ' The hidden column is named "ID" but binds VendorGroupID; the selection handlers read
            ' the key with Cells("ID").
            .Columns.Add("ID", "Id")
            .Columns(.Columns.Count - 1).Visible = False
            .Columns(.Columns.Count - 1).DataPropertyName = "VendorGroupID"

        End With

        ' These captions must match the Case labels in GenerateQuery after UCase, and index 0
        ' keeps SelectedItem from being Nothing there.
        With cboSearch
            .Items.Add("Group Code")
            .Items.Add("Group Desc")
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' "WHERE 1 = 1" lets the optional filter start with "And". For example, "Group Desc" with the
    ''' text abc gives "... WHERE 1 = 1 And VendorGroupDesc Like '%abc%' Order By VendorGroupCode".
    ''' Empty text gives '%%', which matches every non-null value.
    ''' </summary>
    Private Function GenerateQuery() As String
        Dim Query As String = ""

        Query = Query & "SELECT"
        Query = Query & " VendorGroupId"
        Query = Query & " ,VendorGroupCode"
        Query = Query & " ,VendorGroupDesc"
        Query = Query & " ,VendorGroupDesc1"
        ' The flag is turned into YES/NO text for display only; LoadInformation takes the real
        ' flag from FetchById, not from the grid.
        Query = Query & " ,(Case When VendorGroupIsValid = 1 Then 'YES' Else 'NO' End) as VendorGroupIsValid"
        Query = Query & " FROM"
        Query = Query & " VendorGroup"
        Query = Query & " WHERE 1 = 1 "
        Select Case UCase(cboSearch.SelectedItem.ToString)
            Case "GROUP CODE"
                Query = Query & " And VendorGroupCode Like '%" & RpStr(txtSearch.Text) & "%' "
            Case "GROUP DESC"
                Query = Query & " And VendorGroupDesc Like '%" & RpStr(txtSearch.Text) & "%' "
        End Select
        Query = Query & " Order By VendorGroupCode "
        Return Query
    End Function

    ''' <summary>
    ''' Toggles only the editable fields; VendorGroupID is never enabled here.
    ''' </summary>
    Private Sub InitControl(ByVal bolAction As Boolean)
        VendorGroupCode.Enabled = bolAction
        VendorGroupDesc.Enabled = bolAction
        VendorGroupDesc1.Enabled = bolAction
        VendorGroupIsValid.Enabled = bolAction
    End Sub

    Private Sub DefaultValue()
        VendorGroupID.Text = ""
        VendorGroupCode.Text = ""
        VendorGroupDesc.Text = ""
        VendorGroupDesc1.Text = ""
        ' New records start out valid.
        VendorGroupIsValid.Checked = True
    End Sub

    ''' <summary>
    ''' The argument is the id from the hidden grid column. If FetchById returns False, the fields
    ''' are cleared and Edit and Delete are disabled, so those buttons are only live with a loaded
    ''' record.
    ''' </summary>
    Private Sub LoadInformation(ByVal strParentCode As String)
        With pVendorGroup
            If .FetchById(strParentCode) Then
                VendorGroupID.Text = .VendorGroupId
                VendorGroupCode.Text = .VendorGroupCode
                VendorGroupDesc.Text = .VendorGroupDesc
                VendorGroupDesc1.Text = .VendorGroupDesc1
                ' The stored flag counts as valid only when it equals "1".
                VendorGroupIsValid.Checked = IIf(.VendorGroupIsValid = "1", True, False)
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
        strState = "add"
        DefaultValue()
        InitControl(True)
        ' Searching stays off until SaveAction or CancelAction turns it back on.
        GSearch.Enabled = False
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        ' btnDelete doubles as Save; btnDelete_Click selects on this exact caption, so the texts
        ' must stay in step.
        btnDelete.Text = "&Save"
        btnDelete.Enabled = True
        btnExit.Text = "&Cancel"
        VendorGroupCode.Focus()
    End Sub

    Private Sub EditAction()
        ' An empty id means no record is loaded, so there is nothing to edit.
        If Trim(VendorGroupID.Text) = "" Then
            Exit Sub
        End If
        strState = "edit"
        InitControl(True)
        ' The code stays locked while editing; UpdateRecord is keyed by the id, not the code.
        VendorGroupCode.Enabled = False
        GSearch.Enabled = False
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Text = "&Save"
        btnDelete.Enabled = True
        btnExit.Text = "&Cancel"
        VendorGroupDesc.Focus()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, copies the fields into pVendorGroup, then inserts or updates by
    ''' strState. If either call returns False the method exits with the form still in add or edit
    ''' mode, so the user can correct the input and save again.
    ''' </summary>
    Private Sub SaveAction()
        If strState = "add" Then
            If Not Alert("Save it?", 2) Then
                Exit Sub
            End If
        Else
            If Not Alert("Update it?", 2) Then
                Exit Sub
            End If
        End If
        Dim strId As String = ""
        With pVendorGroup
            .VendorGroupId = VendorGroupID.Text
            .VendorGroupCode = VendorGroupCode.Text
            .VendorGroupDesc = VendorGroupDesc.Text
            .VendorGroupDesc1 = VendorGroupDesc1.Text
            .VendorGroupIsValid = IIf(VendorGroupIsValid.Checked, "1", "0")

            If strState = "add" Then
                ' The new id placed in strId by InsertRecord is written to VendorGroupID, so the
                ' saved record stays loaded.
                If Not .InsertRecord(strId) Then Exit Sub
                VendorGroupID.Text = strId
            Else
                If Not .UpdateRecord(VendorGroupID.Text) Then Exit Sub
            End If
        End With

        ' SearchAction highlights row 0 while IsLoading is set, so the fields keep showing the
        ' saved record rather than that row.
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
        ' Only checks that the grid has rows; the key deleted is whatever VendorGroupID holds.
        If DGV.Rows.Count <= 0 Then Exit Sub

        If Not Alert("Delete '" & VendorGroupCode.Text & "'?", 2) Then
            Exit Sub
        End If

        pVendorGroup.DeleteRecord(VendorGroupID.Text)

        ' The grid is re-queried and the fields cleared whatever DeleteRecord returns.
        Call SearchAction()
        Call DefaultValue()

        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub

    Private Sub CancelAction()
        strState = ""
        DefaultValue()
        InitControl(False)
        VendorGroupID.Text = ""
        GSearch.Enabled = True
        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnEdit.Text = "&Edit"
        btnDelete.Text = "&Delete"
        btnDelete.Enabled = False
        btnExit.Text = "E&xit"
    End Sub

    ''' <summary>
    ''' Rebinding raises SelectionChanged; IsLoading set around it keeps those events from calling
    ''' LoadInformation.
    ''' </summary>
    Private Sub SearchAction()
        IsLoading = True
        DGV.DataSource = LoadDataToDGV(GenerateQuery)

        If DGV.Rows.Count > 0 Then
            DGV.Rows(0).Selected = True
        End If
        IsLoading = False
    End Sub

    ''' <summary>
    ''' SetDataGridView must run before AssignColumn adds columns. CancelAction then sets browse
    ''' mode; the grid stays empty until a search runs.
    ''' </summary>
    Private Sub frmVendorGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetDataGridView()
        Call AssignColumn()
        Call CancelAction()
    End Sub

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
        If cboSearch.Items.Count > 0 Then
            cboSearch.SelectedIndex = 0
        End If
        txtSearch.Text = ""
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The caption is the mode flag: "E&xit" means browse mode, so the form closes; otherwise
        ' the edit is cancelled.
        If btnExit.Text = "E&xit" Then
            Me.Close()
        Else
            Call CancelAction()
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Call AddAction()
    End Sub

    Private Sub DGV_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.SelectionChanged
        If IsLoading Then Exit Sub
        If DGV.SelectedRows.Count <= 0 Then Exit Sub
        Call LoadInformation(DGV.SelectedRows(0).Cells("ID").Value)
    End Sub

    ''' <summary>
    ''' Reloads even when the row is already selected, for example clicking it again after Cancel
    ''' cleared the fields, when SelectionChanged would not fire.
    ''' </summary>
    Private Sub DGV_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        If Not DGV.SelectedRows.Count > 0 Then Exit Sub
        Call LoadInformation(DGV.SelectedRows(0).Cells("ID").Value)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Call EditAction()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Select Case btnDelete.Text
            Case "&Delete"
                Call DeleteAction()
            Case "&Save"
                Call SaveAction()
        End Select
    End Sub

    ''' <summary>
    ''' F1 requires btnAdd to be enabled, so it cannot restart Add mid-edit. F5 refreshes in any
    ''' mode. Escape closes in browse mode and cancels otherwise.
    ''' </summary>
    Private Sub KeyEvent_FunctionKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F11 Then
            DGV.Focus()
        End If

        If e.KeyCode = Keys.F1 And btnAdd.Enabled Then
            Call AddAction()
        End If

        If e.KeyCode = Keys.F5 Then
            Call SearchAction()
        End If

        If e.KeyCode = Keys.Escape Then
            If strState = "" Then
                Me.Close()
            Else
                Call CancelAction()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each key is checked against the text with the key appended at the end, not at the caret. For
    ''' example, "12" then "3" tests "123" and is allowed.
    ''' </summary>
    Private Sub NumericOnlyKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim strTXT As TextBox = CType(sender, TextBox)

        If IsNumeric(e.KeyChar) And Not e.KeyChar = "-" Then ' numbers
            e.Handled = Not IsNumeric(strTXT.Text & e.KeyChar)

        ElseIf e.KeyChar = "." Then ' if point/semicolon
            ' "12" plus "." tests "12." and is allowed, while "1.2" plus "." tests "1.2." and is
            ' blocked, unless the selected text is ".".
            If Not strTXT.SelectedText = "." = True And Not IsNumeric(strTXT.Text & e.KeyChar) = True Then
                e.Handled = True
            End If
        ElseIf e.KeyChar = "-" Then ' if minus
            ' A minus is accepted only with the caret at position 0 and no leading "-" already
            ' present.
            If Not strTXT.SelectionStart = 0 = True Or Microsoft.VisualBasic.Left(strTXT.Text, 1) = "-" = True Then
                e.Handled = True
            End If
        ElseIf Not Char.IsControl(e.KeyChar) Then 'if anykey
            e.Handled = True
        End If
    End Sub


End Class
