<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDealer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDealer))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.ButtonNovy = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.GroupBox_INI = New System.Windows.Forms.GroupBox()
        Me.TextBoxTemplateName = New System.Windows.Forms.TextBox()
        Me.INI_cis_skladu = New System.Windows.Forms.TextBox()
        Me.INI_kod_ceny = New System.Windows.Forms.ComboBox()
        Me.INI_typ_obj = New System.Windows.Forms.ComboBox()
        Me.ButtonUlozitTemplate = New System.Windows.Forms.Button()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.LabelOrderType = New System.Windows.Forms.Label()
        Me.INI_cena_xls = New System.Windows.Forms.CheckBox()
        Me.LabelStock = New System.Windows.Forms.Label()
        Me.LabelPriceCode = New System.Windows.Forms.Label()
        Me.GroupBoxVybranyPartner = New System.Windows.Forms.GroupBox()
        Me.ComboBoxSablony = New System.Windows.Forms.ComboBox()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonVybrat = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI = New System.Windows.Forms.DataGridView()
        Me.Column1_Partner = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_Invoice_billing_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_City = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2_PartnerID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3_PriceCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4_UnpaidInvoices = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5_Commission = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column6_Discount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelDealerHledani = New System.Windows.Forms.Panel()
        Me.PictureBoxRemoveText = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBoxHledejPartnera = New System.Windows.Forms.TextBox()
        Me.StatusStripDealerInfo = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DropDownButtonDealerID = New System.Windows.Forms.ToolStripDropDownButton()
        Me.LabelDName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelDealerName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelSilAccount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelDorberiaAccount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelPartners = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelNumberPartners = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_INI.SuspendLayout()
        Me.GroupBoxVybranyPartner.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDealerHledani.SuspendLayout()
        CType(Me.PictureBoxRemoveText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripDealerInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ProgressBar)
        Me.Panel1.Controls.Add(Me.ButtonNovy)
        Me.Panel1.Controls.Add(Me.ButtonDelete)
        Me.Panel1.Controls.Add(Me.GroupBox_INI)
        Me.Panel1.Controls.Add(Me.GroupBoxVybranyPartner)
        Me.Panel1.Controls.Add(Me.ButtonEdit)
        Me.Panel1.Controls.Add(Me.ButtonVybrat)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 569)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(1008, 160)
        Me.Panel1.TabIndex = 13
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.ProgressBar.Location = New System.Drawing.Point(5, 5)
        Me.ProgressBar.Maximum = 4
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(998, 8)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.TabIndex = 44
        '
        'ButtonNovy
        '
        Me.ButtonNovy.BackColor = System.Drawing.Color.Lime
        Me.ButtonNovy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNovy.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonNovy.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonNovy.ImageKey = "icons8-add-to-favorites-52.png"
        Me.ButtonNovy.ImageList = Me.ImageList2
        Me.ButtonNovy.Location = New System.Drawing.Point(154, 82)
        Me.ButtonNovy.Name = "ButtonNovy"
        Me.ButtonNovy.Size = New System.Drawing.Size(100, 70)
        Me.ButtonNovy.TabIndex = 2
        Me.ButtonNovy.Text = "NEW"
        Me.ButtonNovy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonNovy.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "icons8-add-to-favorites-52.png")
        Me.ImageList2.Images.SetKeyName(1, "icons8-delete-52.png")
        Me.ImageList2.Images.SetKeyName(2, "icons8-hashtag-activity-feed-48.png")
        Me.ImageList2.Images.SetKeyName(3, "icons8-tick-box-52.png")
        Me.ImageList2.Images.SetKeyName(4, "icons8-save-52.png")
        '
        'ButtonDelete
        '
        Me.ButtonDelete.BackColor = System.Drawing.Color.Lime
        Me.ButtonDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDelete.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonDelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonDelete.ImageKey = "icons8-delete-52.png"
        Me.ButtonDelete.ImageList = Me.ImageList2
        Me.ButtonDelete.Location = New System.Drawing.Point(366, 82)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(100, 70)
        Me.ButtonDelete.TabIndex = 4
        Me.ButtonDelete.Text = "DEL"
        Me.ButtonDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonDelete.UseVisualStyleBackColor = False
        '
        'GroupBox_INI
        '
        Me.GroupBox_INI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_INI.Controls.Add(Me.TextBoxTemplateName)
        Me.GroupBox_INI.Controls.Add(Me.INI_cis_skladu)
        Me.GroupBox_INI.Controls.Add(Me.INI_kod_ceny)
        Me.GroupBox_INI.Controls.Add(Me.INI_typ_obj)
        Me.GroupBox_INI.Controls.Add(Me.ButtonUlozitTemplate)
        Me.GroupBox_INI.Controls.Add(Me.LabelName)
        Me.GroupBox_INI.Controls.Add(Me.LabelOrderType)
        Me.GroupBox_INI.Controls.Add(Me.INI_cena_xls)
        Me.GroupBox_INI.Controls.Add(Me.LabelStock)
        Me.GroupBox_INI.Controls.Add(Me.LabelPriceCode)
        Me.GroupBox_INI.Location = New System.Drawing.Point(566, 13)
        Me.GroupBox_INI.Name = "GroupBox_INI"
        Me.GroupBox_INI.Size = New System.Drawing.Size(437, 139)
        Me.GroupBox_INI.TabIndex = 6
        Me.GroupBox_INI.TabStop = False
        Me.GroupBox_INI.Text = "Template Parameters"
        Me.GroupBox_INI.Visible = False
        '
        'TextBoxTemplateName
        '
        Me.TextBoxTemplateName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTemplateName.Location = New System.Drawing.Point(79, 26)
        Me.TextBoxTemplateName.Name = "TextBoxTemplateName"
        Me.TextBoxTemplateName.Size = New System.Drawing.Size(249, 29)
        Me.TextBoxTemplateName.TabIndex = 0
        '
        'INI_cis_skladu
        '
        Me.INI_cis_skladu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.INI_cis_skladu.Location = New System.Drawing.Point(79, 64)
        Me.INI_cis_skladu.Name = "INI_cis_skladu"
        Me.INI_cis_skladu.Size = New System.Drawing.Size(78, 29)
        Me.INI_cis_skladu.TabIndex = 1
        Me.INI_cis_skladu.Text = "001"
        '
        'INI_kod_ceny
        '
        Me.INI_kod_ceny.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.INI_kod_ceny.Enabled = False
        Me.INI_kod_ceny.FormattingEnabled = True
        Me.INI_kod_ceny.Items.AddRange(New Object() {"EVC", "NVC", "PVC", "SVC", "VOC"})
        Me.INI_kod_ceny.Location = New System.Drawing.Point(264, 64)
        Me.INI_kod_ceny.Name = "INI_kod_ceny"
        Me.INI_kod_ceny.Size = New System.Drawing.Size(64, 29)
        Me.INI_kod_ceny.TabIndex = 2
        Me.INI_kod_ceny.Text = "PVC"
        '
        'INI_typ_obj
        '
        Me.INI_typ_obj.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.INI_typ_obj.FormattingEnabled = True
        Me.INI_typ_obj.Items.AddRange(New Object() {"0", "1"})
        Me.INI_typ_obj.Location = New System.Drawing.Point(264, 102)
        Me.INI_typ_obj.Name = "INI_typ_obj"
        Me.INI_typ_obj.Size = New System.Drawing.Size(64, 29)
        Me.INI_typ_obj.TabIndex = 4
        Me.INI_typ_obj.Text = "0"
        '
        'ButtonUlozitTemplate
        '
        Me.ButtonUlozitTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUlozitTemplate.BackColor = System.Drawing.Color.Lime
        Me.ButtonUlozitTemplate.Enabled = False
        Me.ButtonUlozitTemplate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUlozitTemplate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonUlozitTemplate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonUlozitTemplate.ImageKey = "icons8-save-52.png"
        Me.ButtonUlozitTemplate.ImageList = Me.ImageList2
        Me.ButtonUlozitTemplate.Location = New System.Drawing.Point(332, 26)
        Me.ButtonUlozitTemplate.Name = "ButtonUlozitTemplate"
        Me.ButtonUlozitTemplate.Size = New System.Drawing.Size(99, 105)
        Me.ButtonUlozitTemplate.TabIndex = 5
        Me.ButtonUlozitTemplate.TabStop = False
        Me.ButtonUlozitTemplate.Text = "SAVE TEMPLATE"
        Me.ButtonUlozitTemplate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonUlozitTemplate.UseVisualStyleBackColor = False
        '
        'LabelName
        '
        Me.LabelName.Location = New System.Drawing.Point(5, 30)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(73, 21)
        Me.LabelName.TabIndex = 1
        Me.LabelName.Text = "Name:"
        Me.LabelName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelOrderType
        '
        Me.LabelOrderType.Location = New System.Drawing.Point(156, 106)
        Me.LabelOrderType.Name = "LabelOrderType"
        Me.LabelOrderType.Size = New System.Drawing.Size(104, 21)
        Me.LabelOrderType.TabIndex = 1
        Me.LabelOrderType.Text = "Order type:"
        Me.LabelOrderType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'INI_cena_xls
        '
        Me.INI_cena_xls.AutoSize = True
        Me.INI_cena_xls.Location = New System.Drawing.Point(17, 104)
        Me.INI_cena_xls.Name = "INI_cena_xls"
        Me.INI_cena_xls.Size = New System.Drawing.Size(140, 25)
        Me.INI_cena_xls.TabIndex = 3
        Me.INI_cena_xls.Text = "Price from XLSX"
        Me.INI_cena_xls.UseVisualStyleBackColor = True
        '
        'LabelStock
        '
        Me.LabelStock.Location = New System.Drawing.Point(5, 68)
        Me.LabelStock.Name = "LabelStock"
        Me.LabelStock.Size = New System.Drawing.Size(73, 21)
        Me.LabelStock.TabIndex = 1
        Me.LabelStock.Text = "Stock:"
        Me.LabelStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPriceCode
        '
        Me.LabelPriceCode.Location = New System.Drawing.Point(156, 68)
        Me.LabelPriceCode.Name = "LabelPriceCode"
        Me.LabelPriceCode.Size = New System.Drawing.Size(104, 21)
        Me.LabelPriceCode.TabIndex = 1
        Me.LabelPriceCode.Text = "Price code:"
        Me.LabelPriceCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxVybranyPartner
        '
        Me.GroupBoxVybranyPartner.Controls.Add(Me.ComboBoxSablony)
        Me.GroupBoxVybranyPartner.Location = New System.Drawing.Point(8, 13)
        Me.GroupBoxVybranyPartner.Name = "GroupBoxVybranyPartner"
        Me.GroupBoxVybranyPartner.Size = New System.Drawing.Size(458, 65)
        Me.GroupBoxVybranyPartner.TabIndex = 0
        Me.GroupBoxVybranyPartner.TabStop = False
        '
        'ComboBoxSablony
        '
        Me.ComboBoxSablony.FormattingEnabled = True
        Me.ComboBoxSablony.Location = New System.Drawing.Point(6, 26)
        Me.ComboBoxSablony.Name = "ComboBoxSablony"
        Me.ComboBoxSablony.Size = New System.Drawing.Size(446, 29)
        Me.ComboBoxSablony.TabIndex = 0
        '
        'ButtonEdit
        '
        Me.ButtonEdit.BackColor = System.Drawing.Color.Lime
        Me.ButtonEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonEdit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonEdit.ImageKey = "icons8-hashtag-activity-feed-48.png"
        Me.ButtonEdit.ImageList = Me.ImageList2
        Me.ButtonEdit.Location = New System.Drawing.Point(260, 82)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(100, 70)
        Me.ButtonEdit.TabIndex = 3
        Me.ButtonEdit.Text = "EDIT"
        Me.ButtonEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonEdit.UseVisualStyleBackColor = False
        '
        'ButtonVybrat
        '
        Me.ButtonVybrat.BackColor = System.Drawing.Color.Lime
        Me.ButtonVybrat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonVybrat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonVybrat.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonVybrat.ImageKey = "icons8-tick-box-52.png"
        Me.ButtonVybrat.ImageList = Me.ImageList2
        Me.ButtonVybrat.Location = New System.Drawing.Point(8, 82)
        Me.ButtonVybrat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonVybrat.Name = "ButtonVybrat"
        Me.ButtonVybrat.Size = New System.Drawing.Size(140, 70)
        Me.ButtonVybrat.TabIndex = 1
        Me.ButtonVybrat.Text = "LOAD"
        Me.ButtonVybrat.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonVybrat.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI)
        Me.Panel2.Controls.Add(Me.PanelDealerHledani)
        Me.Panel2.Controls.Add(Me.StatusStripDealerInfo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(1008, 569)
        Me.Panel2.TabIndex = 14
        '
        'DG_ZAKAZNICI_KOMPLET_AKTIVNI
        '
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.AllowUserToAddRows = False
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.BackgroundColor = System.Drawing.Color.White
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.ColumnHeadersHeight = 32
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1_Partner, Me.Column_Invoice_billing_name, Me.Column_City, Me.Column2_PartnerID, Me.Column3_PriceCode, Me.Column4_UnpaidInvoices, Me.Column5_Commission, Me.Column6_Discount})
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.DefaultCellStyle = DataGridViewCellStyle4
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.GridColor = System.Drawing.SystemColors.Control
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Location = New System.Drawing.Point(5, 85)
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Name = "DG_ZAKAZNICI_KOMPLET_AKTIVNI"
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.ReadOnly = True
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.RowHeadersVisible = False
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.RowHeadersWidth = 24
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Size = New System.Drawing.Size(998, 479)
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.TabIndex = 46
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.TabStop = False
        Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Visible = False
        '
        'Column1_Partner
        '
        Me.Column1_Partner.HeaderText = "Shop Name"
        Me.Column1_Partner.Name = "Column1_Partner"
        Me.Column1_Partner.ReadOnly = True
        Me.Column1_Partner.Width = 117
        '
        'Column_Invoice_billing_name
        '
        Me.Column_Invoice_billing_name.HeaderText = "Company Invoice Name"
        Me.Column_Invoice_billing_name.Name = "Column_Invoice_billing_name"
        Me.Column_Invoice_billing_name.ReadOnly = True
        Me.Column_Invoice_billing_name.Width = 201
        '
        'Column_City
        '
        Me.Column_City.HeaderText = "City"
        Me.Column_City.Name = "Column_City"
        Me.Column_City.ReadOnly = True
        Me.Column_City.Width = 62
        '
        'Column2_PartnerID
        '
        Me.Column2_PartnerID.HeaderText = "Partner ID"
        Me.Column2_PartnerID.Name = "Column2_PartnerID"
        Me.Column2_PartnerID.ReadOnly = True
        Me.Column2_PartnerID.Width = 104
        '
        'Column3_PriceCode
        '
        Me.Column3_PriceCode.HeaderText = "Price Code"
        Me.Column3_PriceCode.Name = "Column3_PriceCode"
        Me.Column3_PriceCode.ReadOnly = True
        Me.Column3_PriceCode.Width = 109
        '
        'Column4_UnpaidInvoices
        '
        Me.Column4_UnpaidInvoices.HeaderText = "Unpaid Invoices"
        Me.Column4_UnpaidInvoices.Name = "Column4_UnpaidInvoices"
        Me.Column4_UnpaidInvoices.ReadOnly = True
        Me.Column4_UnpaidInvoices.Width = 145
        '
        'Column5_Commission
        '
        Me.Column5_Commission.HeaderText = "COM"
        Me.Column5_Commission.Name = "Column5_Commission"
        Me.Column5_Commission.ReadOnly = True
        Me.Column5_Commission.Width = 52
        '
        'Column6_Discount
        '
        Me.Column6_Discount.HeaderText = "OFF%"
        Me.Column6_Discount.Name = "Column6_Discount"
        Me.Column6_Discount.ReadOnly = True
        Me.Column6_Discount.Width = 76
        '
        'PanelDealerHledani
        '
        Me.PanelDealerHledani.Controls.Add(Me.PictureBoxRemoveText)
        Me.PanelDealerHledani.Controls.Add(Me.PictureBox1)
        Me.PanelDealerHledani.Controls.Add(Me.TextBoxHledejPartnera)
        Me.PanelDealerHledani.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDealerHledani.Location = New System.Drawing.Point(5, 37)
        Me.PanelDealerHledani.Name = "PanelDealerHledani"
        Me.PanelDealerHledani.Size = New System.Drawing.Size(998, 48)
        Me.PanelDealerHledani.TabIndex = 0
        '
        'PictureBoxRemoveText
        '
        Me.PictureBoxRemoveText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxRemoveText.Image = My.Resources.Resources._16_remove
        Me.PictureBoxRemoveText.Location = New System.Drawing.Point(973, 8)
        Me.PictureBoxRemoveText.Name = "PictureBoxRemoveText"
        Me.PictureBoxRemoveText.Size = New System.Drawing.Size(23, 33)
        Me.PictureBoxRemoveText.TabIndex = 8
        Me.PictureBoxRemoveText.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._30_search
        Me.PictureBox1.Location = New System.Drawing.Point(1, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'TextBoxHledejPartnera
        '
        Me.TextBoxHledejPartnera.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxHledejPartnera.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxHledejPartnera.Location = New System.Drawing.Point(34, 8)
        Me.TextBoxHledejPartnera.Name = "TextBoxHledejPartnera"
        Me.TextBoxHledejPartnera.Size = New System.Drawing.Size(938, 33)
        Me.TextBoxHledejPartnera.TabIndex = 0
        '
        'StatusStripDealerInfo
        '
        Me.StatusStripDealerInfo.AutoSize = False
        Me.StatusStripDealerInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStripDealerInfo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStripDealerInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6, Me.DropDownButtonDealerID, Me.LabelDName, Me.LabelDealerName, Me.LabelSilAccount, Me.LabelDorberiaAccount, Me.LabelPartners, Me.LabelNumberPartners})
        Me.StatusStripDealerInfo.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripDealerInfo.Location = New System.Drawing.Point(5, 5)
        Me.StatusStripDealerInfo.Name = "StatusStripDealerInfo"
        Me.StatusStripDealerInfo.Size = New System.Drawing.Size(998, 32)
        Me.StatusStripDealerInfo.SizingGrip = False
        Me.StatusStripDealerInfo.TabIndex = 40
        Me.StatusStripDealerInfo.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(77, 21)
        Me.ToolStripStatusLabel6.Text = "Dealer ID:"
        '
        'DropDownButtonDealerID
        '
        Me.DropDownButtonDealerID.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DropDownButtonDealerID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DropDownButtonDealerID.ForeColor = System.Drawing.Color.Black
        Me.DropDownButtonDealerID.Image = CType(resources.GetObject("DropDownButtonDealerID.Image"), System.Drawing.Image)
        Me.DropDownButtonDealerID.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DropDownButtonDealerID.Name = "DropDownButtonDealerID"
        Me.DropDownButtonDealerID.Size = New System.Drawing.Size(30, 25)
        Me.DropDownButtonDealerID.Text = "?"
        '
        'LabelDName
        '
        Me.LabelDName.ForeColor = System.Drawing.Color.Gray
        Me.LabelDName.Name = "LabelDName"
        Me.LabelDName.Size = New System.Drawing.Size(101, 21)
        Me.LabelDName.Text = "Dealer name:"
        '
        'LabelDealerName
        '
        Me.LabelDealerName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelDealerName.ForeColor = System.Drawing.Color.Black
        Me.LabelDealerName.Name = "LabelDealerName"
        Me.LabelDealerName.Size = New System.Drawing.Size(107, 21)
        Me.LabelDealerName.Text = "Dealer name"
        '
        'LabelSilAccount
        '
        Me.LabelSilAccount.ForeColor = System.Drawing.Color.Gray
        Me.LabelSilAccount.Name = "LabelSilAccount"
        Me.LabelSilAccount.Size = New System.Drawing.Size(113, 21)
        Me.LabelSilAccount.Text = "Dorberia account:"
        '
        'LabelDorberiaAccount
        '
        Me.LabelDorberiaAccount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelDorberiaAccount.ForeColor = System.Drawing.Color.Black
        Me.LabelDorberiaAccount.Name = "LabelDorberiaAccount"
        Me.LabelDorberiaAccount.Size = New System.Drawing.Size(123, 21)
        Me.LabelDorberiaAccount.Text = "Dorberia account"
        '
        'LabelPartners
        '
        Me.LabelPartners.ForeColor = System.Drawing.Color.Gray
        Me.LabelPartners.Name = "LabelPartners"
        Me.LabelPartners.Size = New System.Drawing.Size(70, 21)
        Me.LabelPartners.Text = "Partners:"
        '
        'LabelNumberPartners
        '
        Me.LabelNumberPartners.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelNumberPartners.ForeColor = System.Drawing.Color.Black
        Me.LabelNumberPartners.Name = "LabelNumberPartners"
        Me.LabelNumberPartners.Size = New System.Drawing.Size(14, 21)
        Me.LabelNumberPartners.Text = "."
        '
        'FormDealer
        '
        Me.AcceptButton = Me.ButtonVybrat
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimizeBox = False
        Me.Name = "FormDealer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Partner list by Dealer ID"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox_INI.ResumeLayout(False)
        Me.GroupBox_INI.PerformLayout()
        Me.GroupBoxVybranyPartner.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DG_ZAKAZNICI_KOMPLET_AKTIVNI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDealerHledani.ResumeLayout(False)
        Me.PanelDealerHledani.PerformLayout()
        CType(Me.PictureBoxRemoveText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripDealerInfo.ResumeLayout(False)
        Me.StatusStripDealerInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents ButtonVybrat As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents GroupBoxVybranyPartner As GroupBox
    Friend WithEvents ComboBoxSablony As ComboBox
    Friend WithEvents TextBoxTemplateName As TextBox
    Friend WithEvents INI_cena_xls As CheckBox
    Friend WithEvents LabelName As Label
    Friend WithEvents LabelStock As Label
    Friend WithEvents INI_typ_obj As ComboBox
    Friend WithEvents LabelPriceCode As Label
    Friend WithEvents INI_kod_ceny As ComboBox
    Friend WithEvents INI_cis_skladu As TextBox
    Friend WithEvents LabelOrderType As Label
    Friend WithEvents ButtonUlozitTemplate As Button
    Friend WithEvents GroupBox_INI As GroupBox
    Friend WithEvents ButtonNovy As Button
    Friend WithEvents StatusStripDealerInfo As StatusStrip
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents DropDownButtonDealerID As ToolStripDropDownButton
    Friend WithEvents LabelDName As ToolStripStatusLabel
    Friend WithEvents LabelDealerName As ToolStripStatusLabel
    Friend WithEvents LabelPartners As ToolStripStatusLabel
    Friend WithEvents LabelDorberiaAccount As ToolStripStatusLabel
    Friend WithEvents ButtonDelete As Button
    Friend WithEvents ButtonEdit As Button
    Friend WithEvents LabelSilAccount As ToolStripStatusLabel
    Friend WithEvents LabelNumberPartners As ToolStripStatusLabel
    Friend WithEvents ProgressBar As ProgressBar
    Friend WithEvents DG_ZAKAZNICI_KOMPLET_AKTIVNI As DataGridView
    Friend WithEvents PanelDealerHledani As Panel
    Friend WithEvents TextBoxHledejPartnera As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBoxRemoveText As PictureBox
    Friend WithEvents Column1_Partner As DataGridViewTextBoxColumn
    Friend WithEvents Column_Invoice_billing_name As DataGridViewTextBoxColumn
    Friend WithEvents Column_City As DataGridViewTextBoxColumn
    Friend WithEvents Column2_PartnerID As DataGridViewTextBoxColumn
    Friend WithEvents Column3_PriceCode As DataGridViewTextBoxColumn
    Friend WithEvents Column4_UnpaidInvoices As DataGridViewTextBoxColumn
    Friend WithEvents Column5_Commission As DataGridViewCheckBoxColumn
    Friend WithEvents Column6_Discount As DataGridViewTextBoxColumn
End Class
