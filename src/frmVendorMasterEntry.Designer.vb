<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendorMasterEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVendorMasterEntry))
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.Detail = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.VendorEmail = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.VendorFax = New System.Windows.Forms.TextBox
        Me.VendorTel2 = New System.Windows.Forms.TextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.VendorCode = New System.Windows.Forms.TextBox
        Me.VendorTel1 = New System.Windows.Forms.TextBox
        Me.VendorID = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.VendorIsValid = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.VendorDesc1 = New System.Windows.Forms.TextBox
        Me.VendorDesc = New System.Windows.Forms.TextBox
        Me.VendorAdd3 = New System.Windows.Forms.TextBox
        Me.VendorAdd2 = New System.Windows.Forms.TextBox
        Me.VendorAdd1 = New System.Windows.Forms.TextBox
        Me.VendorCity = New System.Windows.Forms.TextBox
        Me.VendorState = New System.Windows.Forms.TextBox
        Me.VendorCountry = New System.Windows.Forms.TextBox
        Me.VendorContactPerson = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.VendorGroup = New System.Windows.Forms.ComboBox
        Me.Detail.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.Location = New System.Drawing.Point(616, 9)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 37
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(616, 38)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 38
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'Detail
        '
        Me.Detail.Controls.Add(Me.Label6)
        Me.Detail.Controls.Add(Me.VendorEmail)
        Me.Detail.Controls.Add(Me.Label2)
        Me.Detail.Controls.Add(Me.Label10)
        Me.Detail.Controls.Add(Me.VendorFax)
        Me.Detail.Controls.Add(Me.VendorTel2)
        Me.Detail.Controls.Add(Me.lblID)
        Me.Detail.Controls.Add(Me.Label9)
        Me.Detail.Controls.Add(Me.VendorCode)
        Me.Detail.Controls.Add(Me.VendorTel1)
        Me.Detail.Controls.Add(Me.VendorID)
        Me.Detail.Controls.Add(Me.Label5)
        Me.Detail.Controls.Add(Me.Label1)
        Me.Detail.Controls.Add(Me.VendorIsValid)
        Me.Detail.Controls.Add(Me.Label25)
        Me.Detail.Controls.Add(Me.Label24)
        Me.Detail.Controls.Add(Me.Label23)
        Me.Detail.Controls.Add(Me.Label7)
        Me.Detail.Controls.Add(Me.Label4)
        Me.Detail.Controls.Add(Me.Label3)
        Me.Detail.Controls.Add(Me.Label22)
        Me.Detail.Controls.Add(Me.VendorDesc1)
        Me.Detail.Controls.Add(Me.VendorDesc)
        Me.Detail.Controls.Add(Me.VendorAdd3)
        Me.Detail.Controls.Add(Me.VendorAdd2)
        Me.Detail.Controls.Add(Me.VendorAdd1)
        Me.Detail.Controls.Add(Me.VendorCity)
        Me.Detail.Controls.Add(Me.VendorState)
        Me.Detail.Controls.Add(Me.VendorCountry)
        Me.Detail.Controls.Add(Me.VendorContactPerson)
        Me.Detail.Controls.Add(Me.Label18)
        Me.Detail.Controls.Add(Me.VendorGroup)
        Me.Detail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Detail.Location = New System.Drawing.Point(4, 2)
        Me.Detail.Name = "Detail"
        Me.Detail.Size = New System.Drawing.Size(606, 284)
        Me.Detail.TabIndex = 9
        Me.Detail.TabStop = False
        Me.Detail.Text = "Details"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(406, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "Email"
        '
        'VendorEmail
        '
        Me.VendorEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorEmail.Location = New System.Drawing.Point(443, 95)
        Me.VendorEmail.MaxLength = 50
        Me.VendorEmail.Name = "VendorEmail"
        Me.VendorEmail.Size = New System.Drawing.Size(154, 21)
        Me.VendorEmail.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Fax"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Tel 2"
        '
        'VendorFax
        '
        Me.VendorFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorFax.Location = New System.Drawing.Point(97, 176)
        Me.VendorFax.MaxLength = 50
        Me.VendorFax.Name = "VendorFax"
        Me.VendorFax.Size = New System.Drawing.Size(99, 21)
        Me.VendorFax.TabIndex = 13
        '
        'VendorTel2
        '
        Me.VendorTel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorTel2.Location = New System.Drawing.Point(97, 149)
        Me.VendorTel2.MaxLength = 50
        Me.VendorTel2.Name = "VendorTel2"
        Me.VendorTel2.Size = New System.Drawing.Size(99, 21)
        Me.VendorTel2.TabIndex = 12
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(6, 17)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(32, 13)
        Me.lblID.TabIndex = 18
        Me.lblID.Text = "Code"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Tel 1"
        '
        'VendorCode
        '
        Me.VendorCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.VendorCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorCode.Location = New System.Drawing.Point(97, 15)
        Me.VendorCode.MaxLength = 50
        Me.VendorCode.Name = "VendorCode"
        Me.VendorCode.Size = New System.Drawing.Size(99, 21)
        Me.VendorCode.TabIndex = 0
        '
        'VendorTel1
        '
        Me.VendorTel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorTel1.Location = New System.Drawing.Point(97, 122)
        Me.VendorTel1.MaxLength = 50
        Me.VendorTel1.Name = "VendorTel1"
        Me.VendorTel1.Size = New System.Drawing.Size(99, 21)
        Me.VendorTel1.TabIndex = 11
        '
        'VendorID
        '
        Me.VendorID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorID.Location = New System.Drawing.Point(571, 14)
        Me.VendorID.MaxLength = 10
        Me.VendorID.Name = "VendorID"
        Me.VendorID.Size = New System.Drawing.Size(15, 21)
        Me.VendorID.TabIndex = 19
        Me.VendorID.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Description 1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Description"
        '
        'VendorIsValid
        '
        Me.VendorIsValid.AutoSize = True
        Me.VendorIsValid.Checked = True
        Me.VendorIsValid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VendorIsValid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorIsValid.Location = New System.Drawing.Point(202, 16)
        Me.VendorIsValid.Name = "VendorIsValid"
        Me.VendorIsValid.Size = New System.Drawing.Size(60, 17)
        Me.VendorIsValid.TabIndex = 4
        Me.VendorIsValid.Text = "Is Valid"
        Me.VendorIsValid.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(5, 260)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 13)
        Me.Label25.TabIndex = 54
        Me.Label25.Text = "Address 3"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 233)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 13)
        Me.Label24.TabIndex = 54
        Me.Label24.Text = "Address 2"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 206)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 13)
        Me.Label23.TabIndex = 54
        Me.Label23.Text = "Address 1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(202, 179)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "City"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(202, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "State"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(202, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Country"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(202, 98)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 13)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "Contact Person"
        '
        'VendorDesc1
        '
        Me.VendorDesc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorDesc1.Location = New System.Drawing.Point(97, 68)
        Me.VendorDesc1.MaxLength = 200
        Me.VendorDesc1.Name = "VendorDesc1"
        Me.VendorDesc1.Size = New System.Drawing.Size(500, 21)
        Me.VendorDesc1.TabIndex = 8
        '
        'VendorDesc
        '
        Me.VendorDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorDesc.Location = New System.Drawing.Point(97, 41)
        Me.VendorDesc.MaxLength = 200
        Me.VendorDesc.Name = "VendorDesc"
        Me.VendorDesc.Size = New System.Drawing.Size(500, 21)
        Me.VendorDesc.TabIndex = 7
        '
        'VendorAdd3
        '
        Me.VendorAdd3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorAdd3.Location = New System.Drawing.Point(96, 257)
        Me.VendorAdd3.MaxLength = 200
        Me.VendorAdd3.Name = "VendorAdd3"
        Me.VendorAdd3.Size = New System.Drawing.Size(501, 21)
        Me.VendorAdd3.TabIndex = 23
        '
        'VendorAdd2
        '
        Me.VendorAdd2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorAdd2.Location = New System.Drawing.Point(96, 230)
        Me.VendorAdd2.MaxLength = 200
        Me.VendorAdd2.Name = "VendorAdd2"
        Me.VendorAdd2.Size = New System.Drawing.Size(501, 21)
        Me.VendorAdd2.TabIndex = 22
        '
        'VendorAdd1
        '
        Me.VendorAdd1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorAdd1.Location = New System.Drawing.Point(96, 203)
        Me.VendorAdd1.MaxLength = 200
        Me.VendorAdd1.Name = "VendorAdd1"
        Me.VendorAdd1.Size = New System.Drawing.Size(501, 21)
        Me.VendorAdd1.TabIndex = 21
        '
        'VendorCity
        '
        Me.VendorCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorCity.Location = New System.Drawing.Point(289, 176)
        Me.VendorCity.MaxLength = 50
        Me.VendorCity.Name = "VendorCity"
        Me.VendorCity.Size = New System.Drawing.Size(111, 21)
        Me.VendorCity.TabIndex = 16
        '
        'VendorState
        '
        Me.VendorState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorState.Location = New System.Drawing.Point(289, 149)
        Me.VendorState.MaxLength = 50
        Me.VendorState.Name = "VendorState"
        Me.VendorState.Size = New System.Drawing.Size(111, 21)
        Me.VendorState.TabIndex = 15
        '
        'VendorCountry
        '
        Me.VendorCountry.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorCountry.Location = New System.Drawing.Point(289, 122)
        Me.VendorCountry.MaxLength = 50
        Me.VendorCountry.Name = "VendorCountry"
        Me.VendorCountry.Size = New System.Drawing.Size(111, 21)
        Me.VendorCountry.TabIndex = 14
        '
        'VendorContactPerson
        '
        Me.VendorContactPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorContactPerson.Location = New System.Drawing.Point(289, 95)
        Me.VendorContactPerson.MaxLength = 50
        Me.VendorContactPerson.Name = "VendorContactPerson"
        Me.VendorContactPerson.Size = New System.Drawing.Size(111, 21)
        Me.VendorContactPerson.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(36, 13)
        Me.Label18.TabIndex = 51
        Me.Label18.Text = "Group"
        '
        'VendorGroup
        '
        Me.VendorGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VendorGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorGroup.FormattingEnabled = True
        Me.VendorGroup.Location = New System.Drawing.Point(97, 95)
        Me.VendorGroup.Name = "VendorGroup"
        Me.VendorGroup.Size = New System.Drawing.Size(99, 21)
        Me.VendorGroup.TabIndex = 9
        '
        'frmVendorMasterEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 292)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Detail)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVendorMasterEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vendor Master Entry"
        Me.Detail.ResumeLayout(False)
        Me.Detail.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Detail As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VendorTel2 As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents VendorCode As System.Windows.Forms.TextBox
    Friend WithEvents VendorTel1 As System.Windows.Forms.TextBox
    Friend WithEvents VendorID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VendorIsValid As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents VendorDesc1 As System.Windows.Forms.TextBox
    Friend WithEvents VendorDesc As System.Windows.Forms.TextBox
    Friend WithEvents VendorAdd3 As System.Windows.Forms.TextBox
    Friend WithEvents VendorAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents VendorAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents VendorContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents VendorGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VendorFax As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VendorCity As System.Windows.Forms.TextBox
    Friend WithEvents VendorState As System.Windows.Forms.TextBox
    Friend WithEvents VendorCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VendorEmail As System.Windows.Forms.TextBox
End Class
