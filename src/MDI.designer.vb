<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDI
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.VendorGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendorMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.UserMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.MasterMenu, Me.PurchaseToolStripMenuItem, Me.ReportsToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1113, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SystemConfigurationToolStripMenuItem, Me.DatabaseToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'SystemConfigurationToolStripMenuItem
        '
        Me.SystemConfigurationToolStripMenuItem.Image = CType(resources.GetObject("SystemConfigurationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SystemConfigurationToolStripMenuItem.Name = "SystemConfigurationToolStripMenuItem"
        Me.SystemConfigurationToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SystemConfigurationToolStripMenuItem.Text = "&Configuration"
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupToolStripMenuItem})
        Me.DatabaseToolStripMenuItem.Image = CType(resources.GetObject("DatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.DatabaseToolStripMenuItem.Text = "&Database"
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.Image = CType(resources.GetObject("BackupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.BackupToolStripMenuItem.Text = "&Backup"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'MasterMenu
        '
        Me.MasterMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockGroupToolStripMenuItem, Me.StockCategoryToolStripMenuItem, Me.StockMasterToolStripMenuItem, Me.ToolStripSeparator1, Me.VendorGroupToolStripMenuItem, Me.VendorMasterToolStripMenuItem, Me.ToolStripSeparator2, Me.UserMasterToolStripMenuItem})
        Me.MasterMenu.Name = "MasterMenu"
        Me.MasterMenu.Size = New System.Drawing.Size(55, 20)
        Me.MasterMenu.Text = "&Master"
        '
        'StockGroupToolStripMenuItem
        '
        Me.StockGroupToolStripMenuItem.Image = CType(resources.GetObject("StockGroupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StockGroupToolStripMenuItem.Name = "StockGroupToolStripMenuItem"
        Me.StockGroupToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.StockGroupToolStripMenuItem.Text = "Stock &Group"
        '
        'StockCategoryToolStripMenuItem
        '
        Me.StockCategoryToolStripMenuItem.Image = CType(resources.GetObject("StockCategoryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StockCategoryToolStripMenuItem.Name = "StockCategoryToolStripMenuItem"
        Me.StockCategoryToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.StockCategoryToolStripMenuItem.Text = "Stock &Category"
        '
        'StockMasterToolStripMenuItem
        '
        Me.StockMasterToolStripMenuItem.Image = CType(resources.GetObject("StockMasterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StockMasterToolStripMenuItem.Name = "StockMasterToolStripMenuItem"
        Me.StockMasterToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.StockMasterToolStripMenuItem.Text = "&Stock Master"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(151, 6)
        '
        'VendorGroupToolStripMenuItem
        '
        Me.VendorGroupToolStripMenuItem.Image = CType(resources.GetObject("VendorGroupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VendorGroupToolStripMenuItem.Name = "VendorGroupToolStripMenuItem"
        Me.VendorGroupToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.VendorGroupToolStripMenuItem.Text = "V&endor Group"
        '
        'VendorMasterToolStripMenuItem
        '
        Me.VendorMasterToolStripMenuItem.Image = CType(resources.GetObject("VendorMasterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VendorMasterToolStripMenuItem.Name = "VendorMasterToolStripMenuItem"
        Me.VendorMasterToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.VendorMasterToolStripMenuItem.Text = "&Vendor Master"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(151, 6)
        '
        'UserMasterToolStripMenuItem
        '
        Me.UserMasterToolStripMenuItem.Image = CType(resources.GetObject("UserMasterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UserMasterToolStripMenuItem.Name = "UserMasterToolStripMenuItem"
        Me.UserMasterToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.UserMasterToolStripMenuItem.Text = "User Master"
        '
        'PurchaseToolStripMenuItem
        '
        Me.PurchaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PurchaseOrderToolStripMenuItem})
        Me.PurchaseToolStripMenuItem.Name = "PurchaseToolStripMenuItem"
        Me.PurchaseToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.PurchaseToolStripMenuItem.Text = "&Purchase"
        '
        'PurchaseOrderToolStripMenuItem
        '
        Me.PurchaseOrderToolStripMenuItem.Image = CType(resources.GetObject("PurchaseOrderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PurchaseOrderToolStripMenuItem.Name = "PurchaseOrderToolStripMenuItem"
        Me.PurchaseOrderToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.PurchaseOrderToolStripMenuItem.Text = "Purchase &Order"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MasterReportsToolStripMenuItem, Me.PurchaseToolStripMenuItem1})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportsToolStripMenuItem.Text = "&Reports"
        '
        'MasterReportsToolStripMenuItem
        '
        Me.MasterReportsToolStripMenuItem.Name = "MasterReportsToolStripMenuItem"
        Me.MasterReportsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.MasterReportsToolStripMenuItem.Text = "&Master"
        '
        'PurchaseToolStripMenuItem1
        '
        Me.PurchaseToolStripMenuItem1.Name = "PurchaseToolStripMenuItem1"
        Me.PurchaseToolStripMenuItem1.Size = New System.Drawing.Size(122, 22)
        Me.PurchaseToolStripMenuItem1.Text = "&Purchase"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 662)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1113, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1113, 684)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Order System v1.1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VendorGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendorMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UserMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
