Imports PurchaseOrderSystem.SystemFunction
''' <summary>
''' Entry screen for one stock item, backed by a cStockMaster, with two sub-lists, the item's
''' vendors and its units of measure, kept in StockVendor and StockUOM under the stock code.
''' LoadInformation fills the controls from FetchById, and SaveAction copies them back into pStock
''' and inserts or updates according to strState. Sub-list rows are added and deleted at once
''' through cStockVendor and cStockUOM, independently of Save, and each change reloads both grids.
''' </summary>
Public Class frmStockMasterEntry
    Dim pStock As New cStockMaster
    Public strState As String = "add"
    ' The picture file chosen through Browse, uploaded on save.
    Dim strImagePath As String = ""

    Private Sub frmStockMasterEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the vendor picker that Add Vendor reads.
        DR = GetDataReader("SELECT VendorCode FROM VendorMaster Order by VendorCode")
        Do While DR.Read()
            StockVendorVendorCode.Items.Add(DR("VendorCode"))
        Loop
        DR.Close()
        ' LoadLists filters by StockCode.Text, so it shows the rows for whatever code the box
        ' holds at this moment.
        LoadLists()
    End Sub

    Sub LoadInformation(ByVal strParentId As String)
        With pStock
            If .FetchById(strParentId) Then
                StockID.Text = .StockId
                StockCode.Text = .StockCode
                StockDesc.Text = .StockDesc
                StockDesc1.Text = .StockDesc1
                StockGroup.Text = .StockGroup
                StockCategory.Text = .StockCategory
                StockBarcode.Text = .StockBarcode
                StockUOM.Text = .StockUOM
                StockUnitPrice.Text = .StockUnitPrice
                StockLastUnitPrice.Text = .StockLastUnitPrice
                StockLastUnitPriceDate.Text = .StockLastUnitPriceDate
                StockLastUnitPricePONo.Text = .StockLastUnitPricePONo
                StockLength.Text = .StockLength
                StockWidth.Text = .StockWidth
                StockHeight.Text = .StockHeight
                StockWeight.Text = .StockWeight
                StockM3.Text = .StockM3
                StockQtyInCtn.Text = .StockQtyInCtn
                StockRemark1.Text = .StockRemark1
                StockRemark2.Text = .StockRemark2
                ' Only "1", the value SaveAction writes for a checked box, ticks Valid. The
                ' picture is shown only when bytes were loaded.
                StockIsValid.Checked = IIf(.StockIsValid = "1", True, False)
                If .StockPic IsNot Nothing Then ShowPicture(.StockPic)
            End If
        End With
    End Sub

    'Load list into combo box [Stock Group]
    Public Sub LoadGroupCombo(ByRef TmpCbo As ComboBox)
        LoadCodeCombo(TmpCbo, "SELECT StockGroupCode FROM StockGroup Order by StockGroupCode")
    End Sub

    'Load list into combo box [Stock Category]
    Public Sub LoadCategoryCombo(ByRef TmpCbo As ComboBox)
        LoadCodeCombo(TmpCbo, "SELECT StockCategoryCode FROM StockCategory Order by StockCategoryCode")
    End Sub

    ''' <summary>
    ''' Every list begins with "[NONE]", which is selected, so a combo offers a no-choice entry even
    ''' when the table is empty. Codes are appended to whatever the combo already holds.
    ''' </summary>
    Private Sub LoadCodeCombo(ByVal TmpCbo As ComboBox, ByVal strSQL As String)
        DR = GetDataReader(strSQL)
        TmpCbo.Items.Add("[NONE]")
        Do While DR.Read()
            TmpCbo.Items.Add(DR(0))
        Loop
        DR.Close()
        TmpCbo.SelectedItem = "[NONE]"
    End Sub

    ''' <summary>
    ''' Bytes that do not form a readable image leave the picture box empty instead of raising an
    ''' error.
    ''' </summary>
    Private Sub ShowPicture(ByVal Picture As Byte())
        Try
            StockPic.Image = Image.FromStream(New System.IO.MemoryStream(Picture))
        Catch ex As Exception
            StockPic.Image = Nothing
        End Try
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim Ofd As New OpenFileDialog
        Ofd.Filter = "Pictures|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All files|*.*"
        If Ofd.ShowDialog() = DialogResult.OK Then
            ' The path is kept so SaveAction can pass it to pStock as StockImage, while the
            ' preview reads the file's bytes straight away.
            strImagePath = Ofd.FileName
            ShowPicture(System.IO.File.ReadAllBytes(strImagePath))
        End If
    End Sub

    Private Sub SaveAction()
        If strState = "add" Then
            If Alert("Save it?", 2) = False Then Exit Sub
        Else
            If Alert("Update it?", 2) = False Then Exit Sub
        End If

        Dim strNewId As String = ""
        With pStock
            .StockId = StockID.Text
            .StockCode = StockCode.Text
            .StockDesc = StockDesc.Text
            .StockDesc1 = StockDesc1.Text
            .StockGroup = StockGroup.Text
            .StockCategory = StockCategory.Text
            .StockBarcode = StockBarcode.Text
            .StockUOM = StockUOM.Text
            .StockUnitPrice = StockUnitPrice.Text
            .StockLength = StockLength.Text
            .StockWidth = StockWidth.Text
            .StockHeight = StockHeight.Text
            .StockWeight = StockWeight.Text
            .StockM3 = StockM3.Text
            .StockQtyInCtn = StockQtyInCtn.Text
            .StockRemark1 = StockRemark1.Text
            .StockRemark2 = StockRemark2.Text
            ' The check box is stored as "1" or "0", which matches the StockIsValid = 1 test in
            ' the master report.
            .StockIsValid = IIf(StockIsValid.Checked, "1", "0")
            ' An empty path means no new picture was chosen while this form was open.
            .StockImage = strImagePath

            If strState = "add" Then
                If Not .InsertRecord(strNewId) Then
                    Alert("Add Stock Failed", "1")
                    Exit Sub
                End If
                ' On an insert, the id shown comes back through strNewId.
                StockID.Text = strNewId
            Else
                ' No picture stored and none chosen.
                If strImagePath = "" And .StockPic Is Nothing Then .StockImage = "ISEMPTY"
                If Not .UpdateRecord(StockID.Text) Then
                    Alert("Update Stock Failed", "1")
                    Exit Sub
                End If
            End If
        End With
        ' The form closes only after a successful save; a failure alerts the user and leaves it
        ' open.
        Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveAction()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    '/// the stock's vendors and units of measure
    Private Sub LoadLists()
        ' Both lists filter by the code box as it stands, not by the saved code. Column 0 of each
        ' is the row id, which is hidden and read back by the delete buttons.
        DGVVendor.DataSource = GetDataTable("SELECT StockVendorId, StockVendorVendorCode AS [Vendor], StockVendorUOM AS [UOM], StockVendorUnitPrice AS [Unit Price] FROM StockVendor Where StockVendorStockCode = ? Order By StockVendorVendorCode", StockCode.Text)
        DGVUOM.DataSource = GetDataTable("SELECT StockUOMId, StockUOMCode AS [UOM], StockUOMRate AS [Rate], StockUOMCostPrice AS [Cost Price], StockUOMPrice AS [Price], StockUOMMinSellPrice AS [Min Sell], StockUOMRemark1 AS [Remark] FROM StockUOM Where StockUOMStockCode = ? Order By StockUOMCode", StockCode.Text)
        DGVVendor.Columns(0).Visible = False
        DGVUOM.Columns(0).Visible = False
    End Sub

    Private Sub btnAddVendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVendor.Click
        Dim pVendor As New cStockVendor
        With pVendor
            .StockVendorStockCode = StockCode.Text
            .StockVendorVendorCode = StockVendorVendorCode.Text
            .StockVendorUOM = StockVendorUOM.Text
            .StockVendorUnitPrice = StockVendorUnitPrice.Text
            ' "" goes in as the new-id argument; the id is not needed because LoadLists reads the
            ' grid again.
            .InsertRecord("")
        End With
        LoadLists()
    End Sub

    Private Sub btnDeleteVendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteVendor.Click
        If DGVVendor.SelectedRows.Count < 1 Then Exit Sub
        ' Deletes only the first selected row, by the hidden id in its first cell; with no
        ' selection nothing happens.
        Call New cStockVendor().DeleteRecord(CStr(DGVVendor.SelectedRows(0).Cells(0).Value))
        LoadLists()
    End Sub

    Private Sub btnAddUOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUOM.Click
        Dim pUOM As New cStockUOM
        With pUOM
            .StockUOMStockCode = StockCode.Text
            .StockUOMCode = StockUOMCode.Text
            .StockUOMRate = StockUOMRate.Text
            .StockUOMCostPrice = StockUOMCostPrice.Text
            .StockUOMPrice = StockUOMPrice.Text
            .StockUOMMinSellPrice = StockUOMMinSellPrice.Text
            .StockUOMRemark1 = StockUOMRemark1.Text
            ' As with vendors, the row is added at once under the current code box, and the grids
            ' are reloaded to show it.
            .InsertRecord("")
        End With
        LoadLists()
    End Sub

    Private Sub btnDeleteUOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteUOM.Click
        If DGVUOM.SelectedRows.Count < 1 Then Exit Sub
        ' Removes the first selected unit of measure by its hidden id, then reloads both lists.
        Call New cStockUOM().DeleteRecord(CStr(DGVUOM.SelectedRows(0).Cells(0).Value))
        LoadLists()
    End Sub
End Class
