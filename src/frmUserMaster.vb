''' <summary>
''' Lists users from the UserMaster table in a grid, shows the selected user's details in edit
''' controls, and adds, updates or deletes a user through one cUserMaster object. The form works as
''' a small state machine. strState is "" while browsing and "add" or "edit" during entry. During
''' entry btnDelete and btnExit take the captions Save and Cancel, and their click handlers dispatch
''' on those captions. SearchAction rebinds the grid from GenerateQuery under the IsLoading flag,
''' and grid selection feeds the hidden ID column into LoadInformation. On load, the grid setup and
''' columns must exist before CancelAction puts the form into browse mode.
''' </summary>
Public Class frmUserMaster

    ''' <summary>
    ''' Empty while browsing, "add" or "edit" during entry; SaveAction chooses insert or update from
    ''' it, and Escape closes the form only when it is empty.
    ''' </summary>
    Private strState As String
    ''' <summary>
    ''' One instance is reused for load, save and delete, so its properties carry over between
    ''' calls; each action sets UserId before using it.
    ''' </summary>
    Dim pUserMaster As New cUserMaster
    ''' <summary>
    ''' True only while SearchAction rebinds the grid, so DGV_SelectionChanged ignores the selection
    ''' events raised by binding.
    ''' </summary>
    Dim IsLoading As Boolean = False

#Region "Public Function"

    ''' <summary>
    ''' Columns bind by DataPropertyName to the aliases GenerateQuery selects, and the hidden
    ''' column's name "ID" is what the selection handlers read; running this twice would duplicate
    ''' columns and search items.
    ''' </summary>
    Private Sub AssignColumn()
        Me.DGV.AutoGenerateColumns = False
        '=========================================================
        ' Property Column Header Usercode Name Is Valid
        '=========================================================
        With Me.DGV
            .Columns.Add("ID", "Id")
            ' Each setting targets the column just added, found as the last index Count - 1.
            .Columns(.Columns.Count - 1).Visible = False
            .Columns(.Columns.Count - 1).DataPropertyName = "UserID"

            .Columns.Add("UserCode", "Code")
            .Columns(.Columns.Count - 1).Width = 75
            .Columns(.Columns.Count - 1).DataPropertyName = "UserCode"

            .Columns.Add("UserName", "Name")
            .Columns(.Columns.Count - 1).Width = 200
            .Columns(.Columns.Count - 1).DataPropertyName = "UserName"

            .Columns.Add("UserIsValid", "Valid")
            .Columns(.Columns.Count - 1).Width = 40
            .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(.Columns.Count - 1).DataPropertyName = "UserIsValid"
        End With

        '=========================================================
        ' Add Item in drop down list for search by selection
        '=========================================================
        With cboSearch
            .Items.Add("CODE")
            .Items.Add("NAME")
            ' Preselecting an item keeps cboSearch.SelectedItem non-null when GenerateQuery reads
            ' it.
            .SelectedIndex = 0
        End With

    End Sub

    ''' <summary>
    ''' WHERE 1 = 1 lets the optional filter always be appended with And; for CODE the search text,
    ''' passed through RpStr, becomes And UserCode Like '%text%' before sorting by code.
    ''' </summary>
    Private Function GenerateQuery() As String
        '===============================================================================
        ' Create SQL Query String Depend on UI Earch Section Base On Value Same Format
        '===============================================================================

        Dim strSqlText As String = ""
        strSqlText += "SELECT"
        strSqlText += " UserId"
        strSqlText += " ,UserCode"
        strSqlText += " ,UserName"
        ' The flag is turned into YES/NO text for the grid's Valid column, while the detail
        ' checkbox reads the raw flag through cUserMaster.
        strSqlText += " ,(Case When UserIsValid = 1 Then 'YES' Else 'NO' End) as UserIsValid"
        strSqlText += " FROM"
        strSqlText += " UserMaster"
        strSqlText += " WHERE 1 = 1 "

        ' UCase makes the match case-insensitive; an item other than CODE or NAME adds no filter.
        Select Case UCase(cboSearch.SelectedItem.ToString())
            Case "CODE"
                strSqlText += " And UserCode Like '%" & RpStr(txtSearch.Text) & "%' "
            Case "NAME"
                strSqlText += " And UserName Like '%" & RpStr(txtSearch.Text) & "%' "
        End Select

        strSqlText += " Order By UserCode "

        Return strSqlText

    End Function

    ''' <summary>
    ''' UserID is not touched here, so it changes only through code.
    ''' </summary>
    Private Sub InitControl(ByVal bolAction As Boolean)
     
        UserCode.Enabled = bolAction
        UserName.Enabled = bolAction
        UserLevel.Enabled = bolAction
        UserPass.Enabled = bolAction
        UserIsValid.Enabled = bolAction

    End Sub


    Private Sub DefaultValue()

        UserID.Text = ""
        UserCode.Text = ""
        UserName.Text = ""
        ' USER is the caption for level 0 in both LoadInformation and SaveAction.
        UserLevel.Text = "USER"
        UserPass.Text = ""
        UserIsValid.Checked = True
       
    End Sub


    Private Sub LoadInformation(ByVal strParentCode As String)
        With pUserMaster
            .UserId = strParentCode

            If .LoadInfor() Then
                UserID.Text = .UserId
                UserCode.Text = .UserCode
                UserName.Text = .UserName
                ' Levels map 0 to USER, 1 to MANAGER and any other value to ADMIN; SaveAction maps
                ' these captions back to "0", "1" and "2".
                If (.UserLevel = 0) Then
                    UserLevel.Text = "USER"
                ElseIf (.UserLevel = 1) Then
                    UserLevel.Text = "MANAGER"
                Else
                    UserLevel.Text = "ADMIN"
                End If
                UserPass.Text = .UserPass
                UserIsValid.Checked = IIf(.UserIsValid = "1", True, False)
                ' Edit and Delete are enabled only after a successful load, so they act on the
                ' record shown.
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                DefaultValue()
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If

        End With
    End Sub

#End Region

#Region "Main Action"

    Private Sub AddAction()

        strState = "add"

        DefaultValue()
        InitControl(True)

        GSearch.Enabled = False

        btnAdd.Enabled = False
        btnEdit.Enabled = False
        ' btnDelete doubles as Save: btnDelete_Click dispatches on this caption, so it must match
        ' the string tested there exactly.
        btnDelete.Text = "&Save"
        btnDelete.Enabled = True
        btnExit.Text = "&Cancel"

        UserCode.Focus()

    End Sub

    Private Sub EditAction()

        ' Editing needs a loaded record; with a blank id the form stays in browse mode.
        If Trim(UserID.Text) = "" Then Exit Sub

        strState = "edit"

        InitControl(True)
        ' Code stays locked in edit mode so the record's code cannot change on update.
        UserCode.Enabled = False

        GSearch.Enabled = False

        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Text = "&Save"
        btnDelete.Enabled = True
        btnExit.Text = "&Cancel"

        UserName.Focus()

    End Sub

    Private Sub SaveAction()

        If strState = "add" Then
            ' Alert(..., 2) must return True for the save to go ahead; otherwise the form stays in
            ' entry mode.
            If Not (Alert("Save it?", 2)) Then Exit Sub
        Else
            If Not (Alert("Update it?", 2)) Then Exit Sub
        End If

        With pUserMaster
            .UserId = UserID.Text
            .UserCode = UserCode.Text
            .UserName = UserName.Text
            ' If the text matches none of the three captions, UserLevel keeps whatever the shared
            ' object last held.
            If UserLevel.Text = "USER" Then
                .UserLevel = "0"
            ElseIf UserLevel.Text = "MANAGER" Then
                .UserLevel = "1"
            ElseIf UserLevel.Text = "ADMIN" Then
                .UserLevel = "2"
            End If

            .UserPass = UserPass.Text
            .UserIsValid = IIf(UserIsValid.Checked, "1", "0")

            If strState = "add" Then
                ' A failed insert or update exits here and leaves the form in entry mode so the
                ' user can retry; a successful insert copies the new UserId back.
                If Not (.InsertRecord()) Then Exit Sub
                UserID.Text = .UserId
            Else
                If Not (.UpdateRecord) Then Exit Sub
            End If
        End With

        ' The grid refresh runs under IsLoading, so the details shown are not replaced by the
        ' selection of row 0.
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

        ' The check counts grid rows, and the record deleted is whichever id UserID.Text holds.
        If DGV.Rows.Count <= 0 Then Exit Sub

        If Not (Alert("Delete '" & UserCode.Text & "'?", 2)) Then Exit Sub

        '=====================================
        ' Perform Delete Action
        '======================================
        pUserMaster.UserId = UserID.Text
        pUserMaster.DeleteRecord()

        SearchAction()
        ' Afterwards the detail is cleared and Edit/Delete stay disabled until another row is
        ' selected.
        DefaultValue()
        btnEdit.Enabled = False
        btnDelete.Enabled = False

    End Sub

    Private Sub CancelAction()

        ' Clearing strState returns to browse mode, which Escape and the Exit caption check rely
        ' on.
        strState = ""
        DefaultValue()
        InitControl(False)
        UserID.Text = ""
        GSearch.Enabled = True

        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnEdit.Text = "&Edit"
        btnDelete.Text = "&Delete"
        btnDelete.Enabled = False
        btnExit.Text = "E&xit"

    End Sub

    Private Sub SearchAction()

        IsLoading = True
        Me.DGV.DataSource = LoadDataToDGV(GenerateQuery())
        If DGV.Rows.Count > 0 Then
            ' Selecting row 0 happens while IsLoading is set, so details load only on a later
            ' selection change or click.
            DGV.Rows(0).Selected = True
        End If
        IsLoading = False

    End Sub

#End Region

    ''' <summary>
    ''' SetDataGridView and AssignColumn must run before CancelAction, which sets the captions
    ''' btnExit_Click and btnDelete_Click test.
    ''' </summary>
    Private Sub frmUserMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetDataGridView()
        AssignColumn()
        CancelAction()
    End Sub

#Region "UI Event Action"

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

            ' Starts with no rows before AssignColumn adds columns and SearchAction binds data.
            .Rows.Clear()

        End With

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        SearchAction()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' The guard avoids setting index 0 on an empty list.
        If cboSearch.Items.Count > 0 Then
            cboSearch.SelectedIndex = 0
        End If
        txtSearch.Text = ""
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The caption marks the mode: "E&xit" while browsing, "&Cancel" during entry.
        If btnExit.Text = "E&xit" Then
            Me.Close()
        Else
            CancelAction()
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddAction()
    End Sub


    Private Sub DGV_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.SelectionChanged
        If IsLoading = True Then Exit Sub
        If DGV.SelectedRows.Count <= 0 Then
            Exit Sub
        End If
        LoadInformation(DGV.SelectedRows(0).Cells("ID").Value)
    End Sub

    ''' <summary>
    ''' CellClick reloads even when the selection does not change, e.g. clicking the row
    ''' SearchAction preselected or a row whose details Cancel cleared.
    ''' </summary>
    Private Sub DGV_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        If DGV.SelectedRows.Count <= 0 Then Exit Sub
        LoadInformation(DGV.SelectedRows(0).Cells("ID").Value)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditAction()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Select Case btnDelete.Text
            Case "&Delete"
                DeleteAction()
            Case "&Save"
                SaveAction()
        End Select
    End Sub

    Private Sub KeyEvent_FunctionKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then
            Me.DGV.Focus()
        ElseIf e.KeyCode = Keys.F1 And btnAdd.Enabled Then
            AddAction()
        ElseIf e.KeyCode = Keys.F5 Then
            SearchAction()
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape mirrors btnExit: it closes while browsing and cancels during entry.
            If strState = "" Then
                Me.Close()
            Else
                CancelAction()
            End If
        End If
    End Sub

#End Region

End Class
