<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockMasterEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblStockCode = New System.Windows.Forms.Label
        Me.StockCode = New System.Windows.Forms.TextBox
        Me.lblStockDesc = New System.Windows.Forms.Label
        Me.StockDesc = New System.Windows.Forms.TextBox
        Me.lblStockDesc1 = New System.Windows.Forms.Label
        Me.StockDesc1 = New System.Windows.Forms.TextBox
        Me.lblStockGroup = New System.Windows.Forms.Label
        Me.StockGroup = New System.Windows.Forms.ComboBox
        Me.lblStockCategory = New System.Windows.Forms.Label
        Me.StockCategory = New System.Windows.Forms.ComboBox
        Me.lblStockBarcode = New System.Windows.Forms.Label
        Me.StockBarcode = New System.Windows.Forms.TextBox
        Me.lblStockUOM = New System.Windows.Forms.Label
        Me.StockUOM = New System.Windows.Forms.TextBox
        Me.lblStockUnitPrice = New System.Windows.Forms.Label
        Me.StockUnitPrice = New System.Windows.Forms.TextBox
        Me.lblStockRemark1 = New System.Windows.Forms.Label
        Me.StockRemark1 = New System.Windows.Forms.TextBox
        Me.lblStockRemark2 = New System.Windows.Forms.Label
        Me.StockRemark2 = New System.Windows.Forms.TextBox
        Me.lblStockLastUnitPrice = New System.Windows.Forms.Label
        Me.StockLastUnitPrice = New System.Windows.Forms.TextBox
        Me.lblStockLastUnitPriceDate = New System.Windows.Forms.Label
        Me.StockLastUnitPriceDate = New System.Windows.Forms.TextBox
        Me.lblStockLastUnitPricePONo = New System.Windows.Forms.Label
        Me.StockLastUnitPricePONo = New System.Windows.Forms.TextBox
        Me.lblStockLength = New System.Windows.Forms.Label
        Me.StockLength = New System.Windows.Forms.TextBox
        Me.lblStockWidth = New System.Windows.Forms.Label
        Me.StockWidth = New System.Windows.Forms.TextBox
        Me.lblStockHeight = New System.Windows.Forms.Label
        Me.StockHeight = New System.Windows.Forms.TextBox
        Me.lblStockWeight = New System.Windows.Forms.Label
        Me.StockWeight = New System.Windows.Forms.TextBox
        Me.lblStockM3 = New System.Windows.Forms.Label
        Me.StockM3 = New System.Windows.Forms.TextBox
        Me.lblStockQtyInCtn = New System.Windows.Forms.Label
        Me.StockQtyInCtn = New System.Windows.Forms.TextBox
        Me.StockIsValid = New System.Windows.Forms.CheckBox
        Me.StockID = New System.Windows.Forms.TextBox
        Me.StockPic = New System.Windows.Forms.PictureBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.GVendor = New System.Windows.Forms.GroupBox
        Me.DGVVendor = New System.Windows.Forms.DataGridView
        Me.lblVendorCode = New System.Windows.Forms.Label
        Me.StockVendorVendorCode = New System.Windows.Forms.ComboBox
        Me.lblVendorUOM = New System.Windows.Forms.Label
        Me.StockVendorUOM = New System.Windows.Forms.TextBox
        Me.lblVendorPrice = New System.Windows.Forms.Label
        Me.StockVendorUnitPrice = New System.Windows.Forms.TextBox
        Me.btnAddVendor = New System.Windows.Forms.Button
        Me.btnDeleteVendor = New System.Windows.Forms.Button
        Me.GUOM = New System.Windows.Forms.GroupBox
        Me.DGVUOM = New System.Windows.Forms.DataGridView
        Me.lblStockUOMCode = New System.Windows.Forms.Label
        Me.StockUOMCode = New System.Windows.Forms.TextBox
        Me.lblStockUOMRate = New System.Windows.Forms.Label
        Me.StockUOMRate = New System.Windows.Forms.TextBox
        Me.lblStockUOMCostPrice = New System.Windows.Forms.Label
        Me.StockUOMCostPrice = New System.Windows.Forms.TextBox
        Me.lblStockUOMPrice = New System.Windows.Forms.Label
        Me.StockUOMPrice = New System.Windows.Forms.TextBox
        Me.lblStockUOMMinSellPrice = New System.Windows.Forms.Label
        Me.StockUOMMinSellPrice = New System.Windows.Forms.TextBox
        Me.lblStockUOMRemark1 = New System.Windows.Forms.Label
        Me.StockUOMRemark1 = New System.Windows.Forms.TextBox
        Me.btnAddUOM = New System.Windows.Forms.Button
        Me.btnDeleteUOM = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblStockCode
        '
        Me.lblStockCode.AutoSize = True
        Me.lblStockCode.Location = New System.Drawing.Point(8, 11)
        Me.lblStockCode.Name = "lblStockCode"
        Me.lblStockCode.Text = "Stock Code"
        '
        'StockCode
        '
        Me.StockCode.Location = New System.Drawing.Point(118, 8)
        Me.StockCode.Name = "StockCode"
        Me.StockCode.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockDesc
        '
        Me.lblStockDesc.AutoSize = True
        Me.lblStockDesc.Location = New System.Drawing.Point(8, 37)
        Me.lblStockDesc.Name = "lblStockDesc"
        Me.lblStockDesc.Text = "Description"
        '
        'StockDesc
        '
        Me.StockDesc.Location = New System.Drawing.Point(118, 34)
        Me.StockDesc.Name = "StockDesc"
        Me.StockDesc.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockDesc1
        '
        Me.lblStockDesc1.AutoSize = True
        Me.lblStockDesc1.Location = New System.Drawing.Point(8, 63)
        Me.lblStockDesc1.Name = "lblStockDesc1"
        Me.lblStockDesc1.Text = "Description 2"
        '
        'StockDesc1
        '
        Me.StockDesc1.Location = New System.Drawing.Point(118, 60)
        Me.StockDesc1.Name = "StockDesc1"
        Me.StockDesc1.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockGroup
        '
        Me.lblStockGroup.AutoSize = True
        Me.lblStockGroup.Location = New System.Drawing.Point(8, 89)
        Me.lblStockGroup.Name = "lblStockGroup"
        Me.lblStockGroup.Text = "Group"
        '
        'StockGroup
        '
        Me.StockGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StockGroup.Location = New System.Drawing.Point(118, 86)
        Me.StockGroup.Name = "StockGroup"
        Me.StockGroup.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockCategory
        '
        Me.lblStockCategory.AutoSize = True
        Me.lblStockCategory.Location = New System.Drawing.Point(8, 115)
        Me.lblStockCategory.Name = "lblStockCategory"
        Me.lblStockCategory.Text = "Category"
        '
        'StockCategory
        '
        Me.StockCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StockCategory.Location = New System.Drawing.Point(118, 112)
        Me.StockCategory.Name = "StockCategory"
        Me.StockCategory.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockBarcode
        '
        Me.lblStockBarcode.AutoSize = True
        Me.lblStockBarcode.Location = New System.Drawing.Point(8, 141)
        Me.lblStockBarcode.Name = "lblStockBarcode"
        Me.lblStockBarcode.Text = "Barcode"
        '
        'StockBarcode
        '
        Me.StockBarcode.Location = New System.Drawing.Point(118, 138)
        Me.StockBarcode.Name = "StockBarcode"
        Me.StockBarcode.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockUOM
        '
        Me.lblStockUOM.AutoSize = True
        Me.lblStockUOM.Location = New System.Drawing.Point(8, 167)
        Me.lblStockUOM.Name = "lblStockUOM"
        Me.lblStockUOM.Text = "UOM"
        '
        'StockUOM
        '
        Me.StockUOM.Location = New System.Drawing.Point(118, 164)
        Me.StockUOM.Name = "StockUOM"
        Me.StockUOM.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockUnitPrice
        '
        Me.lblStockUnitPrice.AutoSize = True
        Me.lblStockUnitPrice.Location = New System.Drawing.Point(8, 193)
        Me.lblStockUnitPrice.Name = "lblStockUnitPrice"
        Me.lblStockUnitPrice.Text = "Unit Price"
        '
        'StockUnitPrice
        '
        Me.StockUnitPrice.Location = New System.Drawing.Point(118, 190)
        Me.StockUnitPrice.Name = "StockUnitPrice"
        Me.StockUnitPrice.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockRemark1
        '
        Me.lblStockRemark1.AutoSize = True
        Me.lblStockRemark1.Location = New System.Drawing.Point(8, 219)
        Me.lblStockRemark1.Name = "lblStockRemark1"
        Me.lblStockRemark1.Text = "Remark 1"
        '
        'StockRemark1
        '
        Me.StockRemark1.Location = New System.Drawing.Point(118, 216)
        Me.StockRemark1.Name = "StockRemark1"
        Me.StockRemark1.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockRemark2
        '
        Me.lblStockRemark2.AutoSize = True
        Me.lblStockRemark2.Location = New System.Drawing.Point(8, 245)
        Me.lblStockRemark2.Name = "lblStockRemark2"
        Me.lblStockRemark2.Text = "Remark 2"
        '
        'StockRemark2
        '
        Me.StockRemark2.Location = New System.Drawing.Point(118, 242)
        Me.StockRemark2.Name = "StockRemark2"
        Me.StockRemark2.Size = New System.Drawing.Size(180, 21)
        '
        'lblStockLastUnitPrice
        '
        Me.lblStockLastUnitPrice.AutoSize = True
        Me.lblStockLastUnitPrice.Location = New System.Drawing.Point(310, 11)
        Me.lblStockLastUnitPrice.Name = "lblStockLastUnitPrice"
        Me.lblStockLastUnitPrice.Text = "Last Unit Price"
        '
        'StockLastUnitPrice
        '
        Me.StockLastUnitPrice.Location = New System.Drawing.Point(420, 8)
        Me.StockLastUnitPrice.Name = "StockLastUnitPrice"
        Me.StockLastUnitPrice.Size = New System.Drawing.Size(120, 21)
        Me.StockLastUnitPrice.ReadOnly = True
        '
        'lblStockLastUnitPriceDate
        '
        Me.lblStockLastUnitPriceDate.AutoSize = True
        Me.lblStockLastUnitPriceDate.Location = New System.Drawing.Point(310, 37)
        Me.lblStockLastUnitPriceDate.Name = "lblStockLastUnitPriceDate"
        Me.lblStockLastUnitPriceDate.Text = "Last Price Date"
        '
        'StockLastUnitPriceDate
        '
        Me.StockLastUnitPriceDate.Location = New System.Drawing.Point(420, 34)
        Me.StockLastUnitPriceDate.Name = "StockLastUnitPriceDate"
        Me.StockLastUnitPriceDate.Size = New System.Drawing.Size(120, 21)
        Me.StockLastUnitPriceDate.ReadOnly = True
        '
        'lblStockLastUnitPricePONo
        '
        Me.lblStockLastUnitPricePONo.AutoSize = True
        Me.lblStockLastUnitPricePONo.Location = New System.Drawing.Point(310, 63)
        Me.lblStockLastUnitPricePONo.Name = "lblStockLastUnitPricePONo"
        Me.lblStockLastUnitPricePONo.Text = "Last Price PO No"
        '
        'StockLastUnitPricePONo
        '
        Me.StockLastUnitPricePONo.Location = New System.Drawing.Point(420, 60)
        Me.StockLastUnitPricePONo.Name = "StockLastUnitPricePONo"
        Me.StockLastUnitPricePONo.Size = New System.Drawing.Size(120, 21)
        Me.StockLastUnitPricePONo.ReadOnly = True
        '
        'lblStockLength
        '
        Me.lblStockLength.AutoSize = True
        Me.lblStockLength.Location = New System.Drawing.Point(310, 89)
        Me.lblStockLength.Name = "lblStockLength"
        Me.lblStockLength.Text = "Length"
        '
        'StockLength
        '
        Me.StockLength.Location = New System.Drawing.Point(420, 86)
        Me.StockLength.Name = "StockLength"
        Me.StockLength.Size = New System.Drawing.Size(120, 21)
        '
        'lblStockWidth
        '
        Me.lblStockWidth.AutoSize = True
        Me.lblStockWidth.Location = New System.Drawing.Point(310, 115)
        Me.lblStockWidth.Name = "lblStockWidth"
        Me.lblStockWidth.Text = "Width"
        '
        'StockWidth
        '
        Me.StockWidth.Location = New System.Drawing.Point(420, 112)
        Me.StockWidth.Name = "StockWidth"
        Me.StockWidth.Size = New System.Drawing.Size(120, 21)
        '
        'lblStockHeight
        '
        Me.lblStockHeight.AutoSize = True
        Me.lblStockHeight.Location = New System.Drawing.Point(310, 141)
        Me.lblStockHeight.Name = "lblStockHeight"
        Me.lblStockHeight.Text = "Height"
        '
        'StockHeight
        '
        Me.StockHeight.Location = New System.Drawing.Point(420, 138)
        Me.StockHeight.Name = "StockHeight"
        Me.StockHeight.Size = New System.Drawing.Size(120, 21)
        '
        'lblStockWeight
        '
        Me.lblStockWeight.AutoSize = True
        Me.lblStockWeight.Location = New System.Drawing.Point(310, 167)
        Me.lblStockWeight.Name = "lblStockWeight"
        Me.lblStockWeight.Text = "Weight"
        '
        'StockWeight
        '
        Me.StockWeight.Location = New System.Drawing.Point(420, 164)
        Me.StockWeight.Name = "StockWeight"
        Me.StockWeight.Size = New System.Drawing.Size(120, 21)
        '
        'lblStockM3
        '
        Me.lblStockM3.AutoSize = True
        Me.lblStockM3.Location = New System.Drawing.Point(310, 193)
        Me.lblStockM3.Name = "lblStockM3"
        Me.lblStockM3.Text = "M3"
        '
        'StockM3
        '
        Me.StockM3.Location = New System.Drawing.Point(420, 190)
        Me.StockM3.Name = "StockM3"
        Me.StockM3.Size = New System.Drawing.Size(120, 21)
        '
        'lblStockQtyInCtn
        '
        Me.lblStockQtyInCtn.AutoSize = True
        Me.lblStockQtyInCtn.Location = New System.Drawing.Point(310, 219)
        Me.lblStockQtyInCtn.Name = "lblStockQtyInCtn"
        Me.lblStockQtyInCtn.Text = "Qty In Carton"
        '
        'StockQtyInCtn
        '
        Me.StockQtyInCtn.Location = New System.Drawing.Point(420, 216)
        Me.StockQtyInCtn.Name = "StockQtyInCtn"
        Me.StockQtyInCtn.Size = New System.Drawing.Size(120, 21)
        '
        'StockIsValid
        '
        Me.StockIsValid.Location = New System.Drawing.Point(310, 242)
        Me.StockIsValid.Name = "StockIsValid"
        Me.StockIsValid.Size = New System.Drawing.Size(100, 21)
        Me.StockIsValid.Text = "Valid"
        Me.StockIsValid.Checked = True
        '
        'StockID
        '
        Me.StockID.Location = New System.Drawing.Point(420, 242)
        Me.StockID.Name = "StockID"
        Me.StockID.Size = New System.Drawing.Size(40, 21)
        Me.StockID.Visible = False
        '
        'StockPic
        '
        Me.StockPic.Location = New System.Drawing.Point(560, 8)
        Me.StockPic.Name = "StockPic"
        Me.StockPic.Size = New System.Drawing.Size(160, 160)
        Me.StockPic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StockPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(645, 174)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.Text = "&Browse..."
        '
        'GVendor
        '
        Me.GVendor.Location = New System.Drawing.Point(8, 272)
        Me.GVendor.Name = "GVendor"
        Me.GVendor.Size = New System.Drawing.Size(350, 220)
        Me.GVendor.Text = "Vendors"
        '
        'DGVVendor
        '
        Me.DGVVendor.Location = New System.Drawing.Point(6, 18)
        Me.DGVVendor.Name = "DGVVendor"
        Me.DGVVendor.Size = New System.Drawing.Size(338, 120)
        Me.DGVVendor.AllowUserToAddRows = False
        Me.DGVVendor.ReadOnly = True
        Me.DGVVendor.RowHeadersVisible = False
        Me.DGVVendor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVVendor.MultiSelect = False
        '
        'lblVendorCode
        '
        Me.lblVendorCode.AutoSize = True
        Me.lblVendorCode.Location = New System.Drawing.Point(6, 145)
        Me.lblVendorCode.Name = "lblVendorCode"
        Me.lblVendorCode.Text = "Vendor"
        '
        'StockVendorVendorCode
        '
        Me.StockVendorVendorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StockVendorVendorCode.Location = New System.Drawing.Point(6, 160)
        Me.StockVendorVendorCode.Name = "StockVendorVendorCode"
        Me.StockVendorVendorCode.Size = New System.Drawing.Size(120, 21)
        '
        'lblVendorUOM
        '
        Me.lblVendorUOM.AutoSize = True
        Me.lblVendorUOM.Location = New System.Drawing.Point(132, 145)
        Me.lblVendorUOM.Name = "lblVendorUOM"
        Me.lblVendorUOM.Text = "UOM"
        '
        'StockVendorUOM
        '
        Me.StockVendorUOM.Location = New System.Drawing.Point(132, 160)
        Me.StockVendorUOM.Name = "StockVendorUOM"
        Me.StockVendorUOM.Size = New System.Drawing.Size(80, 21)
        '
        'lblVendorPrice
        '
        Me.lblVendorPrice.AutoSize = True
        Me.lblVendorPrice.Location = New System.Drawing.Point(218, 145)
        Me.lblVendorPrice.Name = "lblVendorPrice"
        Me.lblVendorPrice.Text = "Unit Price"
        '
        'StockVendorUnitPrice
        '
        Me.StockVendorUnitPrice.Location = New System.Drawing.Point(218, 160)
        Me.StockVendorUnitPrice.Name = "StockVendorUnitPrice"
        Me.StockVendorUnitPrice.Size = New System.Drawing.Size(80, 21)
        '
        'btnAddVendor
        '
        Me.btnAddVendor.Location = New System.Drawing.Point(188, 188)
        Me.btnAddVendor.Name = "btnAddVendor"
        Me.btnAddVendor.Size = New System.Drawing.Size(75, 23)
        Me.btnAddVendor.Text = "Add"
        '
        'btnDeleteVendor
        '
        Me.btnDeleteVendor.Location = New System.Drawing.Point(269, 188)
        Me.btnDeleteVendor.Name = "btnDeleteVendor"
        Me.btnDeleteVendor.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteVendor.Text = "Remove"
        '
        'GUOM
        '
        Me.GUOM.Location = New System.Drawing.Point(370, 272)
        Me.GUOM.Name = "GUOM"
        Me.GUOM.Size = New System.Drawing.Size(350, 220)
        Me.GUOM.Text = "Units of Measure"
        '
        'DGVUOM
        '
        Me.DGVUOM.Location = New System.Drawing.Point(6, 18)
        Me.DGVUOM.Name = "DGVUOM"
        Me.DGVUOM.Size = New System.Drawing.Size(338, 100)
        Me.DGVUOM.AllowUserToAddRows = False
        Me.DGVUOM.ReadOnly = True
        Me.DGVUOM.RowHeadersVisible = False
        Me.DGVUOM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVUOM.MultiSelect = False
        '
        'lblStockUOMCode
        '
        Me.lblStockUOMCode.AutoSize = True
        Me.lblStockUOMCode.Location = New System.Drawing.Point(6, 122)
        Me.lblStockUOMCode.Name = "lblStockUOMCode"
        Me.lblStockUOMCode.Text = "UOM"
        '
        'StockUOMCode
        '
        Me.StockUOMCode.Location = New System.Drawing.Point(6, 137)
        Me.StockUOMCode.Name = "StockUOMCode"
        Me.StockUOMCode.Size = New System.Drawing.Size(62, 21)
        '
        'lblStockUOMRate
        '
        Me.lblStockUOMRate.AutoSize = True
        Me.lblStockUOMRate.Location = New System.Drawing.Point(74, 122)
        Me.lblStockUOMRate.Name = "lblStockUOMRate"
        Me.lblStockUOMRate.Text = "Rate"
        '
        'StockUOMRate
        '
        Me.StockUOMRate.Location = New System.Drawing.Point(74, 137)
        Me.StockUOMRate.Name = "StockUOMRate"
        Me.StockUOMRate.Size = New System.Drawing.Size(62, 21)
        '
        'lblStockUOMCostPrice
        '
        Me.lblStockUOMCostPrice.AutoSize = True
        Me.lblStockUOMCostPrice.Location = New System.Drawing.Point(142, 122)
        Me.lblStockUOMCostPrice.Name = "lblStockUOMCostPrice"
        Me.lblStockUOMCostPrice.Text = "Cost Price"
        '
        'StockUOMCostPrice
        '
        Me.StockUOMCostPrice.Location = New System.Drawing.Point(142, 137)
        Me.StockUOMCostPrice.Name = "StockUOMCostPrice"
        Me.StockUOMCostPrice.Size = New System.Drawing.Size(62, 21)
        '
        'lblStockUOMPrice
        '
        Me.lblStockUOMPrice.AutoSize = True
        Me.lblStockUOMPrice.Location = New System.Drawing.Point(210, 122)
        Me.lblStockUOMPrice.Name = "lblStockUOMPrice"
        Me.lblStockUOMPrice.Text = "Price"
        '
        'StockUOMPrice
        '
        Me.StockUOMPrice.Location = New System.Drawing.Point(210, 137)
        Me.StockUOMPrice.Name = "StockUOMPrice"
        Me.StockUOMPrice.Size = New System.Drawing.Size(62, 21)
        '
        'lblStockUOMMinSellPrice
        '
        Me.lblStockUOMMinSellPrice.AutoSize = True
        Me.lblStockUOMMinSellPrice.Location = New System.Drawing.Point(278, 122)
        Me.lblStockUOMMinSellPrice.Name = "lblStockUOMMinSellPrice"
        Me.lblStockUOMMinSellPrice.Text = "Min Sell"
        '
        'StockUOMMinSellPrice
        '
        Me.StockUOMMinSellPrice.Location = New System.Drawing.Point(278, 137)
        Me.StockUOMMinSellPrice.Name = "StockUOMMinSellPrice"
        Me.StockUOMMinSellPrice.Size = New System.Drawing.Size(62, 21)
        '
        'lblStockUOMRemark1
        '
        Me.lblStockUOMRemark1.AutoSize = True
        Me.lblStockUOMRemark1.Location = New System.Drawing.Point(6, 165)
        Me.lblStockUOMRemark1.Name = "lblStockUOMRemark1"
        Me.lblStockUOMRemark1.Text = "Remark"
        '
        'StockUOMRemark1
        '
        Me.StockUOMRemark1.Location = New System.Drawing.Point(50, 162)
        Me.StockUOMRemark1.Name = "StockUOMRemark1"
        Me.StockUOMRemark1.Size = New System.Drawing.Size(294, 21)
        '
        'btnAddUOM
        '
        Me.btnAddUOM.Location = New System.Drawing.Point(188, 190)
        Me.btnAddUOM.Name = "btnAddUOM"
        Me.btnAddUOM.Size = New System.Drawing.Size(75, 23)
        Me.btnAddUOM.Text = "Add"
        '
        'btnDeleteUOM
        '
        Me.btnDeleteUOM.Location = New System.Drawing.Point(269, 190)
        Me.btnDeleteUOM.Name = "btnDeleteUOM"
        Me.btnDeleteUOM.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteUOM.Text = "Remove"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(564, 500)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.Text = "&Save"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(645, 500)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.Text = "E&xit"
        '
        'frmStockMasterEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 530)
        Me.Controls.Add(Me.lblStockCode)
        Me.Controls.Add(Me.StockCode)
        Me.Controls.Add(Me.lblStockDesc)
        Me.Controls.Add(Me.StockDesc)
        Me.Controls.Add(Me.lblStockDesc1)
        Me.Controls.Add(Me.StockDesc1)
        Me.Controls.Add(Me.lblStockGroup)
        Me.Controls.Add(Me.StockGroup)
        Me.Controls.Add(Me.lblStockCategory)
        Me.Controls.Add(Me.StockCategory)
        Me.Controls.Add(Me.lblStockBarcode)
        Me.Controls.Add(Me.StockBarcode)
        Me.Controls.Add(Me.lblStockUOM)
        Me.Controls.Add(Me.StockUOM)
        Me.Controls.Add(Me.lblStockUnitPrice)
        Me.Controls.Add(Me.StockUnitPrice)
        Me.Controls.Add(Me.lblStockRemark1)
        Me.Controls.Add(Me.StockRemark1)
        Me.Controls.Add(Me.lblStockRemark2)
        Me.Controls.Add(Me.StockRemark2)
        Me.Controls.Add(Me.lblStockLastUnitPrice)
        Me.Controls.Add(Me.StockLastUnitPrice)
        Me.Controls.Add(Me.lblStockLastUnitPriceDate)
        Me.Controls.Add(Me.StockLastUnitPriceDate)
        Me.Controls.Add(Me.lblStockLastUnitPricePONo)
        Me.Controls.Add(Me.StockLastUnitPricePONo)
        Me.Controls.Add(Me.lblStockLength)
        Me.Controls.Add(Me.StockLength)
        Me.Controls.Add(Me.lblStockWidth)
        Me.Controls.Add(Me.StockWidth)
        Me.Controls.Add(Me.lblStockHeight)
        Me.Controls.Add(Me.StockHeight)
        Me.Controls.Add(Me.lblStockWeight)
        Me.Controls.Add(Me.StockWeight)
        Me.Controls.Add(Me.lblStockM3)
        Me.Controls.Add(Me.StockM3)
        Me.Controls.Add(Me.lblStockQtyInCtn)
        Me.Controls.Add(Me.StockQtyInCtn)
        Me.Controls.Add(Me.StockIsValid)
        Me.Controls.Add(Me.StockID)
        Me.Controls.Add(Me.StockPic)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.GVendor)
        Me.GVendor.Controls.Add(Me.DGVVendor)
        Me.GVendor.Controls.Add(Me.lblVendorCode)
        Me.GVendor.Controls.Add(Me.StockVendorVendorCode)
        Me.GVendor.Controls.Add(Me.lblVendorUOM)
        Me.GVendor.Controls.Add(Me.StockVendorUOM)
        Me.GVendor.Controls.Add(Me.lblVendorPrice)
        Me.GVendor.Controls.Add(Me.StockVendorUnitPrice)
        Me.GVendor.Controls.Add(Me.btnAddVendor)
        Me.GVendor.Controls.Add(Me.btnDeleteVendor)
        Me.Controls.Add(Me.GUOM)
        Me.GUOM.Controls.Add(Me.DGVUOM)
        Me.GUOM.Controls.Add(Me.lblStockUOMCode)
        Me.GUOM.Controls.Add(Me.StockUOMCode)
        Me.GUOM.Controls.Add(Me.lblStockUOMRate)
        Me.GUOM.Controls.Add(Me.StockUOMRate)
        Me.GUOM.Controls.Add(Me.lblStockUOMCostPrice)
        Me.GUOM.Controls.Add(Me.StockUOMCostPrice)
        Me.GUOM.Controls.Add(Me.lblStockUOMPrice)
        Me.GUOM.Controls.Add(Me.StockUOMPrice)
        Me.GUOM.Controls.Add(Me.lblStockUOMMinSellPrice)
        Me.GUOM.Controls.Add(Me.StockUOMMinSellPrice)
        Me.GUOM.Controls.Add(Me.lblStockUOMRemark1)
        Me.GUOM.Controls.Add(Me.StockUOMRemark1)
        Me.GUOM.Controls.Add(Me.btnAddUOM)
        Me.GUOM.Controls.Add(Me.btnDeleteUOM)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmStockMasterEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock Master Entry"
        Me.CancelButton = Me.btnExit
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStockCode As System.Windows.Forms.Label
    Friend WithEvents StockCode As System.Windows.Forms.TextBox
    Friend WithEvents lblStockDesc As System.Windows.Forms.Label
    Friend WithEvents StockDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblStockDesc1 As System.Windows.Forms.Label
    Friend WithEvents StockDesc1 As System.Windows.Forms.TextBox
    Friend WithEvents lblStockGroup As System.Windows.Forms.Label
    Friend WithEvents StockGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblStockCategory As System.Windows.Forms.Label
    Friend WithEvents StockCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblStockBarcode As System.Windows.Forms.Label
    Friend WithEvents StockBarcode As System.Windows.Forms.TextBox
    Friend WithEvents lblStockUOM As System.Windows.Forms.Label
    Friend WithEvents StockUOM As System.Windows.Forms.TextBox
    Friend WithEvents lblStockUnitPrice As System.Windows.Forms.Label
    Friend WithEvents StockUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblStockRemark1 As System.Windows.Forms.Label
    Friend WithEvents StockRemark1 As System.Windows.Forms.TextBox
    Friend WithEvents lblStockRemark2 As System.Windows.Forms.Label
    Friend WithEvents StockRemark2 As System.Windows.Forms.TextBox
    Friend WithEvents lblStockLastUnitPrice As System.Windows.Forms.Label
    Friend WithEvents StockLastUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblStockLastUnitPriceDate As System.Windows.Forms.Label
    Friend WithEvents StockLastUnitPriceDate As System.Windows.Forms.TextBox
    Friend WithEvents lblStockLastUnitPricePONo As System.Windows.Forms.Label
    Friend WithEvents StockLastUnitPricePONo As System.Windows.Forms.TextBox
    Friend WithEvents lblStockLength As System.Windows.Forms.Label
    Friend WithEvents StockLength As System.Windows.Forms.TextBox
    Friend WithEvents lblStockWidth As System.Windows.Forms.Label
    Friend WithEvents StockWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblStockHeight As System.Windows.Forms.Label
    Friend WithEvents StockHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblStockWeight As System.Windows.Forms.Label
    Friend WithEvents StockWeight As System.Windows.Forms.TextBox
    Friend WithEvents lblStockM3 As System.Windows.Forms.Label
    Friend WithEvents StockM3 As System.Windows.Forms.TextBox
    Friend WithEvents lblStockQtyInCtn As System.Windows.Forms.Label
    Friend WithEvents StockQtyInCtn As System.Windows.Forms.TextBox
    Friend WithEvents StockIsValid As System.Windows.Forms.CheckBox
    Friend WithEvents StockID As System.Windows.Forms.TextBox
    Friend WithEvents StockPic As System.Windows.Forms.PictureBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents GVendor As System.Windows.Forms.GroupBox
    Friend WithEvents DGVVendor As System.Windows.Forms.DataGridView
    Friend WithEvents lblVendorCode As System.Windows.Forms.Label
    Friend WithEvents StockVendorVendorCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblVendorUOM As System.Windows.Forms.Label
    Friend WithEvents StockVendorUOM As System.Windows.Forms.TextBox
    Friend WithEvents lblVendorPrice As System.Windows.Forms.Label
    Friend WithEvents StockVendorUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents btnAddVendor As System.Windows.Forms.Button
    Friend WithEvents btnDeleteVendor As System.Windows.Forms.Button
    Friend WithEvents GUOM As System.Windows.Forms.GroupBox
    Friend WithEvents DGVUOM As System.Windows.Forms.DataGridView
    Friend WithEvents lblStockUOMCode As System.Windows.Forms.Label
    Friend WithEvents StockUOMCode As System.Windows.Forms.TextBox
    Friend WithEvents lblStockUOMRate As System.Windows.Forms.Label
    Friend WithEvents StockUOMRate As System.Windows.Forms.TextBox
    Friend WithEvents lblStockUOMCostPrice As System.Windows.Forms.Label
    Friend WithEvents StockUOMCostPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblStockUOMPrice As System.Windows.Forms.Label
    Friend WithEvents StockUOMPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblStockUOMMinSellPrice As System.Windows.Forms.Label
    Friend WithEvents StockUOMMinSellPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblStockUOMRemark1 As System.Windows.Forms.Label
    Friend WithEvents StockUOMRemark1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAddUOM As System.Windows.Forms.Button
    Friend WithEvents btnDeleteUOM As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
