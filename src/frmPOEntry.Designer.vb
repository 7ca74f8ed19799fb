<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOEntry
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
        Me.lblPOHNo = New System.Windows.Forms.Label
        Me.POHNo = New System.Windows.Forms.TextBox
        Me.lblPOHDate = New System.Windows.Forms.Label
        Me.POHDate = New System.Windows.Forms.DateTimePicker
        Me.lblPOHVendorCode = New System.Windows.Forms.Label
        Me.POHVendorCode = New System.Windows.Forms.ComboBox
        Me.lblPOHCurrencyCode = New System.Windows.Forms.Label
        Me.POHCurrencyCode = New System.Windows.Forms.ComboBox
        Me.lblPOHStatus = New System.Windows.Forms.Label
        Me.POHStatus = New System.Windows.Forms.ComboBox
        Me.lblPOHRemark = New System.Windows.Forms.Label
        Me.POHRemark = New System.Windows.Forms.TextBox
        Me.POHId = New System.Windows.Forms.TextBox
        Me.DGVLines = New System.Windows.Forms.DataGridView
        Me.lblPOHAmount = New System.Windows.Forms.Label
        Me.POHAmount = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblPOHNo
        '
        Me.lblPOHNo.AutoSize = True
        Me.lblPOHNo.Location = New System.Drawing.Point(8, 11)
        Me.lblPOHNo.Name = "lblPOHNo"
        Me.lblPOHNo.Text = "PO No"
        '
        'POHNo
        '
        Me.POHNo.Location = New System.Drawing.Point(88, 8)
        Me.POHNo.Name = "POHNo"
        Me.POHNo.Size = New System.Drawing.Size(150, 21)
        Me.POHNo.ReadOnly = True
        '
        'lblPOHDate
        '
        Me.lblPOHDate.AutoSize = True
        Me.lblPOHDate.Location = New System.Drawing.Point(8, 37)
        Me.lblPOHDate.Name = "lblPOHDate"
        Me.lblPOHDate.Text = "Date"
        '
        'POHDate
        '
        Me.POHDate.Location = New System.Drawing.Point(88, 34)
        Me.POHDate.Name = "POHDate"
        Me.POHDate.Size = New System.Drawing.Size(150, 21)
        Me.POHDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.POHDate.CustomFormat = "dd/MM/yyyy"
        '
        'lblPOHVendorCode
        '
        Me.lblPOHVendorCode.AutoSize = True
        Me.lblPOHVendorCode.Location = New System.Drawing.Point(8, 63)
        Me.lblPOHVendorCode.Name = "lblPOHVendorCode"
        Me.lblPOHVendorCode.Text = "Vendor"
        '
        'POHVendorCode
        '
        Me.POHVendorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.POHVendorCode.Location = New System.Drawing.Point(88, 60)
        Me.POHVendorCode.Name = "POHVendorCode"
        Me.POHVendorCode.Size = New System.Drawing.Size(150, 21)
        '
        'lblPOHCurrencyCode
        '
        Me.lblPOHCurrencyCode.AutoSize = True
        Me.lblPOHCurrencyCode.Location = New System.Drawing.Point(300, 11)
        Me.lblPOHCurrencyCode.Name = "lblPOHCurrencyCode"
        Me.lblPOHCurrencyCode.Text = "Currency"
        '
        'POHCurrencyCode
        '
        Me.POHCurrencyCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.POHCurrencyCode.Location = New System.Drawing.Point(380, 8)
        Me.POHCurrencyCode.Name = "POHCurrencyCode"
        Me.POHCurrencyCode.Size = New System.Drawing.Size(100, 21)
        Me.POHCurrencyCode.Items.AddRange(New Object() {"MYR", "SGD", "USD"})
        '
        'lblPOHStatus
        '
        Me.lblPOHStatus.AutoSize = True
        Me.lblPOHStatus.Location = New System.Drawing.Point(300, 37)
        Me.lblPOHStatus.Name = "lblPOHStatus"
        Me.lblPOHStatus.Text = "Status"
        '
        'POHStatus
        '
        Me.POHStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.POHStatus.Location = New System.Drawing.Point(380, 34)
        Me.POHStatus.Name = "POHStatus"
        Me.POHStatus.Size = New System.Drawing.Size(100, 21)
        Me.POHStatus.Items.AddRange(New Object() {"OPEN", "CLOSED"})
        '
        'lblPOHRemark
        '
        Me.lblPOHRemark.AutoSize = True
        Me.lblPOHRemark.Location = New System.Drawing.Point(300, 63)
        Me.lblPOHRemark.Name = "lblPOHRemark"
        Me.lblPOHRemark.Text = "Remark"
        '
        'POHRemark
        '
        Me.POHRemark.Location = New System.Drawing.Point(380, 60)
        Me.POHRemark.Name = "POHRemark"
        Me.POHRemark.Size = New System.Drawing.Size(300, 21)
        '
        'POHId
        '
        Me.POHId.Location = New System.Drawing.Point(250, 8)
        Me.POHId.Name = "POHId"
        Me.POHId.Size = New System.Drawing.Size(40, 21)
        Me.POHId.Visible = False
        '
        'DGVLines
        '
        Me.DGVLines.Location = New System.Drawing.Point(8, 92)
        Me.DGVLines.Name = "DGVLines"
        Me.DGVLines.Size = New System.Drawing.Size(672, 250)
        '
        'lblPOHAmount
        '
        Me.lblPOHAmount.AutoSize = True
        Me.lblPOHAmount.Location = New System.Drawing.Point(440, 353)
        Me.lblPOHAmount.Name = "lblPOHAmount"
        Me.lblPOHAmount.Text = "Total"
        '
        'POHAmount
        '
        Me.POHAmount.Location = New System.Drawing.Point(520, 350)
        Me.POHAmount.Name = "POHAmount"
        Me.POHAmount.Size = New System.Drawing.Size(160, 21)
        Me.POHAmount.ReadOnly = True
        Me.POHAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(524, 380)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.Text = "&Save"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(605, 380)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.Text = "E&xit"
        '
        'frmPOEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 412)
        Me.Controls.Add(Me.lblPOHNo)
        Me.Controls.Add(Me.POHNo)
        Me.Controls.Add(Me.lblPOHDate)
        Me.Controls.Add(Me.POHDate)
        Me.Controls.Add(Me.lblPOHVendorCode)
        Me.Controls.Add(Me.POHVendorCode)
        Me.Controls.Add(Me.lblPOHCurrencyCode)
        Me.Controls.Add(Me.POHCurrencyCode)
        Me.Controls.Add(Me.lblPOHStatus)
        Me.Controls.Add(Me.POHStatus)
        Me.Controls.Add(Me.lblPOHRemark)
        Me.Controls.Add(Me.POHRemark)
        Me.Controls.Add(Me.POHId)
        Me.Controls.Add(Me.DGVLines)
        Me.Controls.Add(Me.lblPOHAmount)
        Me.Controls.Add(Me.POHAmount)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmPOEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Order Entry"
        Me.CancelButton = Me.btnExit
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPOHNo As System.Windows.Forms.Label
    Friend WithEvents POHNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPOHDate As System.Windows.Forms.Label
    Friend WithEvents POHDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPOHVendorCode As System.Windows.Forms.Label
    Friend WithEvents POHVendorCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblPOHCurrencyCode As System.Windows.Forms.Label
    Friend WithEvents POHCurrencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblPOHStatus As System.Windows.Forms.Label
    Friend WithEvents POHStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblPOHRemark As System.Windows.Forms.Label
    Friend WithEvents POHRemark As System.Windows.Forms.TextBox
    Friend WithEvents POHId As System.Windows.Forms.TextBox
    Friend WithEvents DGVLines As System.Windows.Forms.DataGridView
    Friend WithEvents lblPOHAmount As System.Windows.Forms.Label
    Friend WithEvents POHAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
