<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserMaster))
        Me.UserDetail = New System.Windows.Forms.GroupBox
        Me.UserIsValid = New System.Windows.Forms.CheckBox
        Me.lblId = New System.Windows.Forms.Label
        Me.lblPass = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.UserID = New System.Windows.Forms.TextBox
        Me.UserPass = New System.Windows.Forms.TextBox
        Me.UserName = New System.Windows.Forms.TextBox
        Me.UserCode = New System.Windows.Forms.TextBox
        Me.lblLvl = New System.Windows.Forms.Label
        Me.UserLevel = New System.Windows.Forms.ComboBox
        Me.GSearch = New System.Windows.Forms.GroupBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.UserDetail.SuspendLayout()
        Me.GSearch.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UserDetail
        '
        Me.UserDetail.Controls.Add(Me.UserIsValid)
        Me.UserDetail.Controls.Add(Me.lblId)
        Me.UserDetail.Controls.Add(Me.lblPass)
        Me.UserDetail.Controls.Add(Me.lblName)
        Me.UserDetail.Controls.Add(Me.UserID)
        Me.UserDetail.Controls.Add(Me.UserPass)
        Me.UserDetail.Controls.Add(Me.UserName)
        Me.UserDetail.Controls.Add(Me.UserCode)
        Me.UserDetail.Controls.Add(Me.lblLvl)
        Me.UserDetail.Controls.Add(Me.UserLevel)
        Me.UserDetail.Location = New System.Drawing.Point(5, 2)
        Me.UserDetail.Name = "UserDetail"
        Me.UserDetail.Size = New System.Drawing.Size(510, 76)
        Me.UserDetail.TabIndex = 72
        Me.UserDetail.TabStop = False
        Me.UserDetail.Text = "User Detail"
        '
        'UserIsValid
        '
        Me.UserIsValid.AutoSize = True
        Me.UserIsValid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserIsValid.Location = New System.Drawing.Point(401, 44)
        Me.UserIsValid.Name = "UserIsValid"
        Me.UserIsValid.Size = New System.Drawing.Size(60, 17)
        Me.UserIsValid.TabIndex = 11
        Me.UserIsValid.Text = "Is Valid"
        Me.UserIsValid.UseVisualStyleBackColor = True
        '
        'lblId
        '
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(6, 17)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(40, 13)
        Me.lblId.TabIndex = 60
        Me.lblId.Text = "UserID"
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.Location = New System.Drawing.Point(6, 44)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(78, 13)
        Me.lblPass.TabIndex = 61
        Me.lblPass.Text = "User Password"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(220, 17)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(81, 13)
        Me.lblName.TabIndex = 61
        Me.lblName.Text = "User Full  Name"
        '
        'UserID
        '
        Me.UserID.Location = New System.Drawing.Point(487, 44)
        Me.UserID.MaxLength = 200
        Me.UserID.Name = "UserID"
        Me.UserID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.UserID.Size = New System.Drawing.Size(17, 21)
        Me.UserID.TabIndex = 63
        Me.UserID.Visible = False
        '
        'UserPass
        '
        Me.UserPass.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UserPass.Location = New System.Drawing.Point(90, 41)
        Me.UserPass.MaxLength = 10
        Me.UserPass.Name = "UserPass"
        Me.UserPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.UserPass.Size = New System.Drawing.Size(124, 21)
        Me.UserPass.TabIndex = 2
        '
        'UserName
        '
        Me.UserName.Location = New System.Drawing.Point(304, 14)
        Me.UserName.MaxLength = 100
        Me.UserName.Name = "UserName"
        Me.UserName.Size = New System.Drawing.Size(200, 21)
        Me.UserName.TabIndex = 1
        '
        'UserCode
        '
        Me.UserCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UserCode.Location = New System.Drawing.Point(90, 14)
        Me.UserCode.MaxLength = 10
        Me.UserCode.Name = "UserCode"
        Me.UserCode.Size = New System.Drawing.Size(124, 21)
        Me.UserCode.TabIndex = 0
        '
        'lblLvl
        '
        Me.lblLvl.AutoSize = True
        Me.lblLvl.Location = New System.Drawing.Point(220, 44)
        Me.lblLvl.Name = "lblLvl"
        Me.lblLvl.Size = New System.Drawing.Size(57, 13)
        Me.lblLvl.TabIndex = 61
        Me.lblLvl.Text = "User Level"
        '
        'UserLevel
        '
        Me.UserLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UserLevel.FormattingEnabled = True
        Me.UserLevel.Items.AddRange(New Object() {"USER", "MANAGER", "ADMIN"})
        Me.UserLevel.Location = New System.Drawing.Point(304, 41)
        Me.UserLevel.Name = "UserLevel"
        Me.UserLevel.Size = New System.Drawing.Size(91, 21)
        Me.UserLevel.TabIndex = 3
        '
        'GSearch
        '
        Me.GSearch.Controls.Add(Me.DGV)
        Me.GSearch.Controls.Add(Me.cboSearch)
        Me.GSearch.Controls.Add(Me.Label13)
        Me.GSearch.Controls.Add(Me.txtSearch)
        Me.GSearch.Controls.Add(Me.Label14)
        Me.GSearch.Controls.Add(Me.btnClear)
        Me.GSearch.Controls.Add(Me.btnSearch)
        Me.GSearch.Location = New System.Drawing.Point(3, 113)
        Me.GSearch.Name = "GSearch"
        Me.GSearch.Size = New System.Drawing.Size(511, 374)
        Me.GSearch.TabIndex = 77
        Me.GSearch.TabStop = False
        Me.GSearch.Text = "Enquiry"
        '
        'DGV
        '
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(9, 60)
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(496, 308)
        Me.DGV.TabIndex = 11
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(9, 33)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(102, 21)
        Me.cboSearch.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Search By"
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(117, 33)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(226, 21)
        Me.txtSearch.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(114, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Keyword"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(430, 31)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "&Reset"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(349, 31)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 9
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(85, 84)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 74
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(4, 84)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 73
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(166, 84)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 75
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(434, 84)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 76
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'frmUserMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(521, 491)
        Me.Controls.Add(Me.GSearch)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.UserDetail)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Master"
        Me.UserDetail.ResumeLayout(False)
        Me.UserDetail.PerformLayout()
        Me.GSearch.ResumeLayout(False)
        Me.GSearch.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UserDetail As System.Windows.Forms.GroupBox
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents UserLevel As System.Windows.Forms.ComboBox
    Friend WithEvents lblLvl As System.Windows.Forms.Label
    Friend WithEvents UserID As System.Windows.Forms.TextBox
    Friend WithEvents UserPass As System.Windows.Forms.TextBox
    Friend WithEvents UserName As System.Windows.Forms.TextBox
    Friend WithEvents UserCode As System.Windows.Forms.TextBox
    Friend WithEvents UserIsValid As System.Windows.Forms.CheckBox
    Friend WithEvents GSearch As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
