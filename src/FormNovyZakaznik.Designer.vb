<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormNovyZakaznik
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormNovyZakaznik))
        Me.L1 = New System.Windows.Forms.Label()
        Me.TextBoxShopName = New System.Windows.Forms.TextBox()
        Me.TextBoxCompanyInvName = New System.Windows.Forms.TextBox()
        Me.L3 = New System.Windows.Forms.Label()
        Me.TextBoxAddress = New System.Windows.Forms.TextBox()
        Me.L4 = New System.Windows.Forms.Label()
        Me.TextBoxTown = New System.Windows.Forms.TextBox()
        Me.L5 = New System.Windows.Forms.Label()
        Me.TextBoxZip = New System.Windows.Forms.TextBox()
        Me.L6 = New System.Windows.Forms.Label()
        Me.L7 = New System.Windows.Forms.Label()
        Me.TextBoxPhone = New System.Windows.Forms.TextBox()
        Me.L8 = New System.Windows.Forms.Label()
        Me.TextBoxEmail = New System.Windows.Forms.TextBox()
        Me.L9 = New System.Windows.Forms.Label()
        Me.TextBoxVAT = New System.Windows.Forms.TextBox()
        Me.L10 = New System.Windows.Forms.Label()
        Me.GroupBoxBilling = New System.Windows.Forms.GroupBox()
        Me.LabelDiscount = New System.Windows.Forms.Label()
        Me.CheckBoxPrimaryContact = New System.Windows.Forms.CheckBox()
        Me.TextBoxPerson = New System.Windows.Forms.TextBox()
        Me.L2 = New System.Windows.Forms.Label()
        Me.ComboBoxCountryBilling = New System.Windows.Forms.ComboBox()
        Me.GroupBoxShipment = New System.Windows.Forms.GroupBox()
        Me.ComboBoxCountryShiping = New System.Windows.Forms.ComboBox()
        Me.L11 = New System.Windows.Forms.Label()
        Me.TextBoxSD_Company = New System.Windows.Forms.TextBox()
        Me.L12 = New System.Windows.Forms.Label()
        Me.TextBoxSD_Address = New System.Windows.Forms.TextBox()
        Me.L13 = New System.Windows.Forms.Label()
        Me.TextBoxSD_Town = New System.Windows.Forms.TextBox()
        Me.L14 = New System.Windows.Forms.Label()
        Me.TextBoxSD_ZIP = New System.Windows.Forms.TextBox()
        Me.L15 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonVytvoritZakaznika = New System.Windows.Forms.Button()
        Me.ButtonESC = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.TextBoxCountryBilling = New System.Windows.Forms.TextBox()
        Me.TextBoxCountryShiping = New System.Windows.Forms.TextBox()
        Me.GroupBoxBilling.SuspendLayout()
        Me.GroupBoxShipment.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'L1
        '
        Me.L1.ForeColor = System.Drawing.Color.DimGray
        Me.L1.Location = New System.Drawing.Point(2, 30)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(132, 21)
        Me.L1.TabIndex = 0
        Me.L1.Text = "Shop Name"
        Me.L1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxShopName
        '
        Me.TextBoxShopName.Location = New System.Drawing.Point(134, 26)
        Me.TextBoxShopName.Name = "TextBoxShopName"
        Me.TextBoxShopName.Size = New System.Drawing.Size(407, 29)
        Me.TextBoxShopName.TabIndex = 0
        '
        'TextBoxCompanyInvName
        '
        Me.TextBoxCompanyInvName.Location = New System.Drawing.Point(134, 92)
        Me.TextBoxCompanyInvName.Name = "TextBoxCompanyInvName"
        Me.TextBoxCompanyInvName.Size = New System.Drawing.Size(407, 29)
        Me.TextBoxCompanyInvName.TabIndex = 2
        '
        'L3
        '
        Me.L3.ForeColor = System.Drawing.Color.DimGray
        Me.L3.Location = New System.Drawing.Point(2, 96)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(132, 21)
        Me.L3.TabIndex = 0
        Me.L3.Text = "Comp. Inv. Name"
        Me.L3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxAddress
        '
        Me.TextBoxAddress.Location = New System.Drawing.Point(134, 125)
        Me.TextBoxAddress.Name = "TextBoxAddress"
        Me.TextBoxAddress.Size = New System.Drawing.Size(407, 29)
        Me.TextBoxAddress.TabIndex = 3
        '
        'L4
        '
        Me.L4.ForeColor = System.Drawing.Color.DimGray
        Me.L4.Location = New System.Drawing.Point(2, 129)
        Me.L4.Name = "L4"
        Me.L4.Size = New System.Drawing.Size(132, 21)
        Me.L4.TabIndex = 2
        Me.L4.Text = "Address"
        Me.L4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxTown
        '
        Me.TextBoxTown.Location = New System.Drawing.Point(134, 158)
        Me.TextBoxTown.Name = "TextBoxTown"
        Me.TextBoxTown.Size = New System.Drawing.Size(170, 29)
        Me.TextBoxTown.TabIndex = 4
        '
        'L5
        '
        Me.L5.ForeColor = System.Drawing.Color.DimGray
        Me.L5.Location = New System.Drawing.Point(2, 162)
        Me.L5.Name = "L5"
        Me.L5.Size = New System.Drawing.Size(132, 21)
        Me.L5.TabIndex = 4
        Me.L5.Text = "Town"
        Me.L5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxZip
        '
        Me.TextBoxZip.Location = New System.Drawing.Point(134, 191)
        Me.TextBoxZip.MaxLength = 5
        Me.TextBoxZip.Name = "TextBoxZip"
        Me.TextBoxZip.Size = New System.Drawing.Size(170, 29)
        Me.TextBoxZip.TabIndex = 5
        '
        'L6
        '
        Me.L6.ForeColor = System.Drawing.Color.DimGray
        Me.L6.Location = New System.Drawing.Point(2, 195)
        Me.L6.Name = "L6"
        Me.L6.Size = New System.Drawing.Size(132, 21)
        Me.L6.TabIndex = 8
        Me.L6.Text = "Zip Code"
        Me.L6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L7
        '
        Me.L7.ForeColor = System.Drawing.Color.DimGray
        Me.L7.Location = New System.Drawing.Point(2, 230)
        Me.L7.Name = "L7"
        Me.L7.Size = New System.Drawing.Size(132, 21)
        Me.L7.TabIndex = 10
        Me.L7.Text = "Country"
        Me.L7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxPhone
        '
        Me.TextBoxPhone.Location = New System.Drawing.Point(134, 261)
        Me.TextBoxPhone.Name = "TextBoxPhone"
        Me.TextBoxPhone.Size = New System.Drawing.Size(170, 29)
        Me.TextBoxPhone.TabIndex = 7
        '
        'L8
        '
        Me.L8.ForeColor = System.Drawing.Color.DimGray
        Me.L8.Location = New System.Drawing.Point(2, 265)
        Me.L8.Name = "L8"
        Me.L8.Size = New System.Drawing.Size(132, 21)
        Me.L8.TabIndex = 14
        Me.L8.Text = "Phone"
        Me.L8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxEmail
        '
        Me.TextBoxEmail.Location = New System.Drawing.Point(371, 261)
        Me.TextBoxEmail.Name = "TextBoxEmail"
        Me.TextBoxEmail.Size = New System.Drawing.Size(170, 29)
        Me.TextBoxEmail.TabIndex = 8
        '
        'L9
        '
        Me.L9.ForeColor = System.Drawing.Color.DimGray
        Me.L9.Location = New System.Drawing.Point(311, 265)
        Me.L9.Name = "L9"
        Me.L9.Size = New System.Drawing.Size(57, 21)
        Me.L9.TabIndex = 16
        Me.L9.Text = "Email"
        Me.L9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxVAT
        '
        Me.TextBoxVAT.Location = New System.Drawing.Point(134, 296)
        Me.TextBoxVAT.Name = "TextBoxVAT"
        Me.TextBoxVAT.Size = New System.Drawing.Size(407, 29)
        Me.TextBoxVAT.TabIndex = 9
        '
        'L10
        '
        Me.L10.ForeColor = System.Drawing.Color.DimGray
        Me.L10.Location = New System.Drawing.Point(2, 300)
        Me.L10.Name = "L10"
        Me.L10.Size = New System.Drawing.Size(132, 21)
        Me.L10.TabIndex = 18
        Me.L10.Text = "VAT"
        Me.L10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxBilling
        '
        Me.GroupBoxBilling.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxCountryBilling)
        Me.GroupBoxBilling.Controls.Add(Me.LabelDiscount)
        Me.GroupBoxBilling.Controls.Add(Me.CheckBoxPrimaryContact)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxPerson)
        Me.GroupBoxBilling.Controls.Add(Me.L2)
        Me.GroupBoxBilling.Controls.Add(Me.ComboBoxCountryBilling)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxShopName)
        Me.GroupBoxBilling.Controls.Add(Me.L3)
        Me.GroupBoxBilling.Controls.Add(Me.L1)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxCompanyInvName)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxVAT)
        Me.GroupBoxBilling.Controls.Add(Me.L4)
        Me.GroupBoxBilling.Controls.Add(Me.L10)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxAddress)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxEmail)
        Me.GroupBoxBilling.Controls.Add(Me.L5)
        Me.GroupBoxBilling.Controls.Add(Me.L9)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxTown)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxPhone)
        Me.GroupBoxBilling.Controls.Add(Me.L8)
        Me.GroupBoxBilling.Controls.Add(Me.L6)
        Me.GroupBoxBilling.Controls.Add(Me.TextBoxZip)
        Me.GroupBoxBilling.Controls.Add(Me.L7)
        Me.GroupBoxBilling.Location = New System.Drawing.Point(12, 4)
        Me.GroupBoxBilling.Name = "GroupBoxBilling"
        Me.GroupBoxBilling.Size = New System.Drawing.Size(546, 337)
        Me.GroupBoxBilling.TabIndex = 0
        Me.GroupBoxBilling.TabStop = False
        Me.GroupBoxBilling.Text = "Billing Data"
        '
        'LabelDiscount
        '
        Me.LabelDiscount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDiscount.ForeColor = System.Drawing.Color.Green
        Me.LabelDiscount.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelDiscount.Location = New System.Drawing.Point(371, 195)
        Me.LabelDiscount.Name = "LabelDiscount"
        Me.LabelDiscount.Size = New System.Drawing.Size(132, 21)
        Me.LabelDiscount.TabIndex = 21
        Me.LabelDiscount.Text = "Discount 0%"
        Me.LabelDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBoxPrimaryContact
        '
        Me.CheckBoxPrimaryContact.AutoSize = True
        Me.CheckBoxPrimaryContact.Checked = True
        Me.CheckBoxPrimaryContact.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPrimaryContact.Enabled = False
        Me.CheckBoxPrimaryContact.Location = New System.Drawing.Point(409, -1)
        Me.CheckBoxPrimaryContact.Name = "CheckBoxPrimaryContact"
        Me.CheckBoxPrimaryContact.Size = New System.Drawing.Size(138, 25)
        Me.CheckBoxPrimaryContact.TabIndex = 20
        Me.CheckBoxPrimaryContact.Text = "Primary contact"
        Me.CheckBoxPrimaryContact.UseVisualStyleBackColor = True
        '
        'TextBoxPerson
        '
        Me.TextBoxPerson.Location = New System.Drawing.Point(133, 59)
        Me.TextBoxPerson.Name = "TextBoxPerson"
        Me.TextBoxPerson.Size = New System.Drawing.Size(407, 29)
        Me.TextBoxPerson.TabIndex = 1
        '
        'L2
        '
        Me.L2.ForeColor = System.Drawing.Color.DimGray
        Me.L2.Location = New System.Drawing.Point(1, 63)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(132, 21)
        Me.L2.TabIndex = 19
        Me.L2.Text = "Contact Person"
        Me.L2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxCountryBilling
        '
        Me.ComboBoxCountryBilling.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCountryBilling.FormattingEnabled = True
        Me.ComboBoxCountryBilling.Location = New System.Drawing.Point(311, 226)
        Me.ComboBoxCountryBilling.Name = "ComboBoxCountryBilling"
        Me.ComboBoxCountryBilling.Size = New System.Drawing.Size(170, 29)
        Me.ComboBoxCountryBilling.TabIndex = 6
        Me.ComboBoxCountryBilling.Visible = False
        '
        'GroupBoxShipment
        '
        Me.GroupBoxShipment.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxShipment.Controls.Add(Me.TextBoxCountryShiping)
        Me.GroupBoxShipment.Controls.Add(Me.ComboBoxCountryShiping)
        Me.GroupBoxShipment.Controls.Add(Me.L11)
        Me.GroupBoxShipment.Controls.Add(Me.TextBoxSD_Company)
        Me.GroupBoxShipment.Controls.Add(Me.L12)
        Me.GroupBoxShipment.Controls.Add(Me.TextBoxSD_Address)
        Me.GroupBoxShipment.Controls.Add(Me.L13)
        Me.GroupBoxShipment.Controls.Add(Me.TextBoxSD_Town)
        Me.GroupBoxShipment.Controls.Add(Me.L14)
        Me.GroupBoxShipment.Controls.Add(Me.TextBoxSD_ZIP)
        Me.GroupBoxShipment.Controls.Add(Me.L15)
        Me.GroupBoxShipment.Location = New System.Drawing.Point(12, 350)
        Me.GroupBoxShipment.Name = "GroupBoxShipment"
        Me.GroupBoxShipment.Size = New System.Drawing.Size(546, 200)
        Me.GroupBoxShipment.TabIndex = 1
        Me.GroupBoxShipment.TabStop = False
        Me.GroupBoxShipment.Text = "Shipment Data"
        '
        'ComboBoxCountryShiping
        '
        Me.ComboBoxCountryShiping.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCountryShiping.FormattingEnabled = True
        Me.ComboBoxCountryShiping.Location = New System.Drawing.Point(311, 161)
        Me.ComboBoxCountryShiping.Name = "ComboBoxCountryShiping"
        Me.ComboBoxCountryShiping.Size = New System.Drawing.Size(170, 29)
        Me.ComboBoxCountryShiping.TabIndex = 4
        Me.ComboBoxCountryShiping.Visible = False
        '
        'L11
        '
        Me.L11.ForeColor = System.Drawing.Color.DimGray
        Me.L11.Location = New System.Drawing.Point(2, 31)
        Me.L11.Name = "L11"
        Me.L11.Size = New System.Drawing.Size(132, 21)
        Me.L11.TabIndex = 0
        Me.L11.Text = "Shop Name"
        Me.L11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxSD_Company
        '
        Me.TextBoxSD_Company.Location = New System.Drawing.Point(134, 27)
        Me.TextBoxSD_Company.Name = "TextBoxSD_Company"
        Me.TextBoxSD_Company.Size = New System.Drawing.Size(407, 29)
        Me.TextBoxSD_Company.TabIndex = 0
        '
        'L12
        '
        Me.L12.ForeColor = System.Drawing.Color.DimGray
        Me.L12.Location = New System.Drawing.Point(2, 64)
        Me.L12.Name = "L12"
        Me.L12.Size = New System.Drawing.Size(132, 21)
        Me.L12.TabIndex = 2
        Me.L12.Text = "Address"
        Me.L12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxSD_Address
        '
        Me.TextBoxSD_Address.Location = New System.Drawing.Point(134, 60)
        Me.TextBoxSD_Address.Name = "TextBoxSD_Address"
        Me.TextBoxSD_Address.Size = New System.Drawing.Size(407, 29)
        Me.TextBoxSD_Address.TabIndex = 1
        '
        'L13
        '
        Me.L13.ForeColor = System.Drawing.Color.DimGray
        Me.L13.Location = New System.Drawing.Point(2, 97)
        Me.L13.Name = "L13"
        Me.L13.Size = New System.Drawing.Size(132, 21)
        Me.L13.TabIndex = 4
        Me.L13.Text = "Town"
        Me.L13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxSD_Town
        '
        Me.TextBoxSD_Town.Location = New System.Drawing.Point(134, 93)
        Me.TextBoxSD_Town.Name = "TextBoxSD_Town"
        Me.TextBoxSD_Town.Size = New System.Drawing.Size(170, 29)
        Me.TextBoxSD_Town.TabIndex = 2
        '
        'L14
        '
        Me.L14.ForeColor = System.Drawing.Color.DimGray
        Me.L14.Location = New System.Drawing.Point(2, 130)
        Me.L14.Name = "L14"
        Me.L14.Size = New System.Drawing.Size(132, 21)
        Me.L14.TabIndex = 8
        Me.L14.Text = "Zip Code"
        Me.L14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxSD_ZIP
        '
        Me.TextBoxSD_ZIP.Location = New System.Drawing.Point(134, 126)
        Me.TextBoxSD_ZIP.MaxLength = 5
        Me.TextBoxSD_ZIP.Name = "TextBoxSD_ZIP"
        Me.TextBoxSD_ZIP.Size = New System.Drawing.Size(170, 29)
        Me.TextBoxSD_ZIP.TabIndex = 3
        '
        'L15
        '
        Me.L15.ForeColor = System.Drawing.Color.DimGray
        Me.L15.Location = New System.Drawing.Point(2, 165)
        Me.L15.Name = "L15"
        Me.L15.Size = New System.Drawing.Size(132, 21)
        Me.L15.TabIndex = 10
        Me.L15.Text = "Country"
        Me.L15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "icons8-delete-52.png")
        Me.ImageList2.Images.SetKeyName(1, "icons8-exit-52.png")
        Me.ImageList2.Images.SetKeyName(2, "icons8-tick-box-52.png")
        '
        'ButtonVytvoritZakaznika
        '
        Me.ButtonVytvoritZakaznika.BackColor = System.Drawing.Color.Lime
        Me.ButtonVytvoritZakaznika.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonVytvoritZakaznika.Enabled = False
        Me.ButtonVytvoritZakaznika.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonVytvoritZakaznika.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonVytvoritZakaznika.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonVytvoritZakaznika.ImageKey = "icons8-tick-box-52.png"
        Me.ButtonVytvoritZakaznika.ImageList = Me.ImageList2
        Me.ButtonVytvoritZakaznika.Location = New System.Drawing.Point(358, 11)
        Me.ButtonVytvoritZakaznika.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonVytvoritZakaznika.Name = "ButtonVytvoritZakaznika"
        Me.ButtonVytvoritZakaznika.Size = New System.Drawing.Size(200, 44)
        Me.ButtonVytvoritZakaznika.TabIndex = 1
        Me.ButtonVytvoritZakaznika.Text = "CREATE PARTNER"
        Me.ButtonVytvoritZakaznika.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonVytvoritZakaznika.UseVisualStyleBackColor = False
        '
        'ButtonESC
        '
        Me.ButtonESC.BackColor = System.Drawing.Color.Lime
        Me.ButtonESC.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.ButtonESC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonESC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonESC.ForeColor = System.Drawing.Color.Black
        Me.ButtonESC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonESC.ImageKey = "icons8-exit-52.png"
        Me.ButtonESC.ImageList = Me.ImageList2
        Me.ButtonESC.Location = New System.Drawing.Point(12, 11)
        Me.ButtonESC.Name = "ButtonESC"
        Me.ButtonESC.Size = New System.Drawing.Size(120, 44)
        Me.ButtonESC.TabIndex = 0
        Me.ButtonESC.TabStop = False
        Me.ButtonESC.Text = "QUIT"
        Me.ButtonESC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonESC.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.ButtonDelete)
        Me.Panel1.Controls.Add(Me.ButtonESC)
        Me.Panel1.Controls.Add(Me.ButtonVytvoritZakaznika)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 566)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(572, 66)
        Me.Panel1.TabIndex = 2
        '
        'ButtonDelete
        '
        Me.ButtonDelete.BackColor = System.Drawing.Color.Lime
        Me.ButtonDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDelete.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDelete.ImageKey = "icons8-delete-52.png"
        Me.ButtonDelete.ImageList = Me.ImageList2
        Me.ButtonDelete.Location = New System.Drawing.Point(146, 11)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(200, 44)
        Me.ButtonDelete.TabIndex = 5
        Me.ButtonDelete.Text = "DELETE PARTNER"
        Me.ButtonDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonDelete.UseVisualStyleBackColor = False
        Me.ButtonDelete.Visible = False
        '
        'TextBoxCountryBilling
        '
        Me.TextBoxCountryBilling.Location = New System.Drawing.Point(133, 226)
        Me.TextBoxCountryBilling.MaxLength = 5
        Me.TextBoxCountryBilling.Name = "TextBoxCountryBilling"
        Me.TextBoxCountryBilling.Size = New System.Drawing.Size(170, 29)
        Me.TextBoxCountryBilling.TabIndex = 22
        '
        'TextBoxCountryShiping
        '
        Me.TextBoxCountryShiping.Location = New System.Drawing.Point(134, 161)
        Me.TextBoxCountryShiping.MaxLength = 5
        Me.TextBoxCountryShiping.Name = "TextBoxCountryShiping"
        Me.TextBoxCountryShiping.Size = New System.Drawing.Size(170, 29)
        Me.TextBoxCountryShiping.TabIndex = 11
        '
        'FormNovyZakaznik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonESC
        Me.ClientSize = New System.Drawing.Size(572, 632)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBoxShipment)
        Me.Controls.Add(Me.GroupBoxBilling)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormNovyZakaznik"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PARTNER"
        Me.GroupBoxBilling.ResumeLayout(False)
        Me.GroupBoxBilling.PerformLayout()
        Me.GroupBoxShipment.ResumeLayout(False)
        Me.GroupBoxShipment.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents L1 As Label
    Friend WithEvents TextBoxShopName As TextBox
    Friend WithEvents TextBoxCompanyInvName As TextBox
    Friend WithEvents L3 As Label
    Friend WithEvents TextBoxAddress As TextBox
    Friend WithEvents L4 As Label
    Friend WithEvents TextBoxTown As TextBox
    Friend WithEvents L5 As Label
    Friend WithEvents TextBoxZip As TextBox
    Friend WithEvents L6 As Label
    Friend WithEvents L7 As Label
    Friend WithEvents TextBoxPhone As TextBox
    Friend WithEvents L8 As Label
    Friend WithEvents TextBoxEmail As TextBox
    Friend WithEvents L9 As Label
    Friend WithEvents TextBoxVAT As TextBox
    Friend WithEvents L10 As Label
    Friend WithEvents GroupBoxBilling As GroupBox
    Friend WithEvents GroupBoxShipment As GroupBox
    Friend WithEvents L11 As Label
    Friend WithEvents TextBoxSD_Company As TextBox
    Friend WithEvents L12 As Label
    Friend WithEvents TextBoxSD_Address As TextBox
    Friend WithEvents L13 As Label
    Friend WithEvents TextBoxSD_Town As TextBox
    Friend WithEvents L14 As Label
    Friend WithEvents TextBoxSD_ZIP As TextBox
    Friend WithEvents L15 As Label
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents ButtonVytvoritZakaznika As Button
    Friend WithEvents ButtonESC As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ComboBoxCountryBilling As ComboBox
    Friend WithEvents ComboBoxCountryShiping As ComboBox
    Friend WithEvents TextBoxPerson As TextBox
    Friend WithEvents L2 As Label
    Friend WithEvents CheckBoxPrimaryContact As CheckBox
    Friend WithEvents ButtonDelete As Button
    Friend WithEvents LabelDiscount As Label
    Friend WithEvents TextBoxCountryBilling As TextBox
    Friend WithEvents TextBoxCountryShiping As TextBox
End Class
