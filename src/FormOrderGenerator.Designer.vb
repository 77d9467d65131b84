Partial Class FormOrderGenerator
    Inherits System.Windows.Forms.Form

    'POZNÁMKA: následující procedura je vyžadována Návrhářem systému Windows Forms
    'Můžete ji upravit pomocí Návrháře systému Windows Forms.  
    'Neupravovujte ji pomocí editoru kódu.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOrderGenerator))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelPartner = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelOdberatel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelCode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelKlicOdb = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelPriceCode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelKodCeny = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelStock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DropDownButtonSklad = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripStatusLabelOrderType = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DropDownButtonTypObjednavky = New System.Windows.Forms.ToolStripDropDownButton()
        Me.LabelVIP = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelKomise = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelSleva = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelFilter = New System.Windows.Forms.Label()
        Me.PanelCategory = New System.Windows.Forms.Panel()
        Me.TreeViewCategory = New System.Windows.Forms.TreeView()
        Me.ImageList16 = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelSelectedCategory = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelCategory = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelSale = New System.Windows.Forms.Panel()
        Me.TreeViewSale = New System.Windows.Forms.TreeView()
        Me.LabelSale = New System.Windows.Forms.Label()
        Me.StatusStrip4 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelSelectedSale = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelSale = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelSeason = New System.Windows.Forms.Panel()
        Me.TreeViewSeason = New System.Windows.Forms.TreeView()
        Me.LabelSeason = New System.Windows.Forms.Label()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelSelectedSeason = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelSeason = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelStyle = New System.Windows.Forms.Panel()
        Me.TreeViewStyle = New System.Windows.Forms.TreeView()
        Me.PanelStyleSearch = New System.Windows.Forms.Panel()
        Me.TextBoxStyle = New System.Windows.Forms.TextBox()
        Me.PictureBoxStyleSearch = New System.Windows.Forms.PictureBox()
        Me.LabelStyle = New System.Windows.Forms.Label()
        Me.StatusStrip5 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelSelectedModel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelStyle = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelDetail = New System.Windows.Forms.Panel()
        Me.DGDetail = New System.Windows.Forms.DataGridView()
        Me.colEAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelPridatDoKosiku = New System.Windows.Forms.Panel()
        Me.PictureBoxModel = New System.Windows.Forms.PictureBox()
        Me.LabelModel = New System.Windows.Forms.Label()
        Me.ButtonAddToCart = New System.Windows.Forms.Button()
        Me.ImageList32 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelDetailTlacitka = New System.Windows.Forms.Panel()
        Me.PictureBoxSale = New System.Windows.Forms.PictureBox()
        Me.LabelMena2 = New System.Windows.Forms.Label()
        Me.LabelMena3 = New System.Windows.Forms.Label()
        Me.LabelMena1 = New System.Windows.Forms.Label()
        Me.LabelDetailDiscount = New System.Windows.Forms.Label()
        Me.DetailBuyPromo = New System.Windows.Forms.Label()
        Me.LabelDetailRRP = New System.Windows.Forms.Label()
        Me.LabelDetailBuying = New System.Windows.Forms.Label()
        Me.LabelDetailPromo = New System.Windows.Forms.Label()
        Me.LabelDetailColour = New System.Windows.Forms.Label()
        Me.DetailRRP = New System.Windows.Forms.Label()
        Me.DetailBuy = New System.Windows.Forms.Label()
        Me.DetailPromo = New System.Windows.Forms.Label()
        Me.DetailColour = New System.Windows.Forms.Label()
        Me.DetailDescription = New System.Windows.Forms.TextBox()
        Me.PictureBoxProduct = New System.Windows.Forms.PictureBox()
        Me.LabelDescription = New System.Windows.Forms.Label()
        Me.LabelOrder = New System.Windows.Forms.Label()
        Me.DGSeznamKomplet = New System.Windows.Forms.DataGridView()
        Me.colImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colStyle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Currency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buy_Basic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buy_Promo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RRP_basic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSeason = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPromoName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Commission = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelPromo = New System.Windows.Forms.Panel()
        Me.TreeViewPromo = New System.Windows.Forms.TreeView()
        Me.LabelPromo = New System.Windows.Forms.Label()
        Me.StatusStrip6 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelSelectedOffer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelOffer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelVyber = New System.Windows.Forms.Panel()
        Me.DGSeznamVyber = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCurrency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Buy_Basic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Buy_Promo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RRP_basic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_Commission = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripFiltry = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonClearFilters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabelUsedFilters = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripStatusLabelFilter1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelFilter2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelFilter3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelFilter5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelFilter4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainerHlavni = New System.Windows.Forms.SplitContainer()
        Me.PanelOrder = New System.Windows.Forms.Panel()
        Me.DGpolozky = New System.Windows.Forms.DataGridView()
        Me.colIm = New System.Windows.Forms.DataGridViewImageColumn()
        Me.EAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSKU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cPName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSiz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Counts = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KlicOdb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelRemovePlusUpload = New System.Windows.Forms.Panel()
        Me.PanelNote = New System.Windows.Forms.Panel()
        Me.TextBoxOptionalNote = New System.Windows.Forms.TextBox()
        Me.LabelOptionalNote = New System.Windows.Forms.Label()
        Me.ButtonOdstranitPolozku = New System.Windows.Forms.Button()
        Me.ButtonOrderUpload = New System.Windows.Forms.Button()
        Me.PanelPaymentMethod = New System.Windows.Forms.Panel()
        Me.LabelPaymentMethod = New System.Windows.Forms.Label()
        Me.RadioButtonBankTransfer = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCashOnDelivery = New System.Windows.Forms.RadioButton()
        Me.SplitContainerListPlusDetail = New System.Windows.Forms.SplitContainer()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.ToolStripToolbar = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabelFiltry = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlCATEGORY = New System.Windows.Forms.ToolStripButton()
        Me.tlSEASON = New System.Windows.Forms.ToolStripButton()
        Me.tlOFFER = New System.Windows.Forms.ToolStripButton()
        Me.tlSALE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlMODEL = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabelView = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlOrderHistory = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tl6 = New System.Windows.Forms.ToolStripButton()
        Me.tl7 = New System.Windows.Forms.ToolStripButton()
        Me.tl8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabelLayout = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tl9 = New System.Windows.Forms.ToolStripButton()
        Me.tl10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlPartnerDetail = New System.Windows.Forms.ToolStripButton()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.StatusStrip2.SuspendLayout()
        Me.PanelCategory.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelSale.SuspendLayout()
        Me.StatusStrip4.SuspendLayout()
        Me.PanelSeason.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.PanelStyle.SuspendLayout()
        Me.PanelStyleSearch.SuspendLayout()
        CType(Me.PictureBoxStyleSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip5.SuspendLayout()
        Me.PanelDetail.SuspendLayout()
        CType(Me.DGDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPridatDoKosiku.SuspendLayout()
        CType(Me.PictureBoxModel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDetailTlacitka.SuspendLayout()
        CType(Me.PictureBoxSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGSeznamKomplet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPromo.SuspendLayout()
        Me.StatusStrip6.SuspendLayout()
        Me.PanelVyber.SuspendLayout()
        CType(Me.DGSeznamVyber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripFiltry.SuspendLayout()
        CType(Me.SplitContainerHlavni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerHlavni.Panel1.SuspendLayout()
        Me.SplitContainerHlavni.Panel2.SuspendLayout()
        Me.SplitContainerHlavni.SuspendLayout()
        Me.PanelOrder.SuspendLayout()
        CType(Me.DGpolozky, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRemovePlusUpload.SuspendLayout()
        Me.PanelNote.SuspendLayout()
        Me.PanelPaymentMethod.SuspendLayout()
        CType(Me.SplitContainerListPlusDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerListPlusDetail.Panel1.SuspendLayout()
        Me.SplitContainerListPlusDetail.Panel2.SuspendLayout()
        Me.SplitContainerListPlusDetail.SuspendLayout()
        Me.ToolStripToolbar.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip2
        '
        Me.StatusStrip2.AutoSize = False
        Me.StatusStrip2.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelPartner, Me.LabelOdberatel, Me.ToolStripStatusLabelCode, Me.LabelKlicOdb, Me.ToolStripStatusLabelPriceCode, Me.LabelKodCeny, Me.ToolStripStatusLabelStock, Me.DropDownButtonSklad, Me.ToolStripStatusLabelOrderType, Me.DropDownButtonTypObjednavky, Me.LabelVIP, Me.LabelKomise, Me.LabelSleva})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 697)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1344, 32)
        Me.StatusStrip2.TabIndex = 42
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabelPartner
        '
        Me.ToolStripStatusLabelPartner.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelPartner.Name = "ToolStripStatusLabelPartner"
        Me.ToolStripStatusLabelPartner.Size = New System.Drawing.Size(63, 27)
        Me.ToolStripStatusLabelPartner.Text = "Partner:"
        '
        'LabelOdberatel
        '
        Me.LabelOdberatel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelOdberatel.ForeColor = System.Drawing.Color.Green
        Me.LabelOdberatel.Name = "LabelOdberatel"
        Me.LabelOdberatel.Size = New System.Drawing.Size(22, 27)
        Me.LabelOdberatel.Text = "..."
        '
        'ToolStripStatusLabelCode
        '
        Me.ToolStripStatusLabelCode.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelCode.Name = "ToolStripStatusLabelCode"
        Me.ToolStripStatusLabelCode.Size = New System.Drawing.Size(49, 27)
        Me.ToolStripStatusLabelCode.Text = "Code:"
        '
        'LabelKlicOdb
        '
        Me.LabelKlicOdb.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelKlicOdb.ForeColor = System.Drawing.Color.Green
        Me.LabelKlicOdb.Name = "LabelKlicOdb"
        Me.LabelKlicOdb.Size = New System.Drawing.Size(22, 27)
        Me.LabelKlicOdb.Text = "..."
        '
        'ToolStripStatusLabelPriceCode
        '
        Me.ToolStripStatusLabelPriceCode.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelPriceCode.Name = "ToolStripStatusLabelPriceCode"
        Me.ToolStripStatusLabelPriceCode.Size = New System.Drawing.Size(83, 27)
        Me.ToolStripStatusLabelPriceCode.Text = "PriceCode:"
        '
        'LabelKodCeny
        '
        Me.LabelKodCeny.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelKodCeny.ForeColor = System.Drawing.Color.Green
        Me.LabelKodCeny.Name = "LabelKodCeny"
        Me.LabelKodCeny.Size = New System.Drawing.Size(22, 27)
        Me.LabelKodCeny.Text = "..."
        '
        'ToolStripStatusLabelStock
        '
        Me.ToolStripStatusLabelStock.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelStock.Name = "ToolStripStatusLabelStock"
        Me.ToolStripStatusLabelStock.Size = New System.Drawing.Size(50, 27)
        Me.ToolStripStatusLabelStock.Text = "Stock:"
        '
        'DropDownButtonSklad
        '
        Me.DropDownButtonSklad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DropDownButtonSklad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DropDownButtonSklad.ForeColor = System.Drawing.Color.Green
        Me.DropDownButtonSklad.Image = CType(resources.GetObject("DropDownButtonSklad.Image"), System.Drawing.Image)
        Me.DropDownButtonSklad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DropDownButtonSklad.Name = "DropDownButtonSklad"
        Me.DropDownButtonSklad.Size = New System.Drawing.Size(35, 30)
        Me.DropDownButtonSklad.Text = "..."
        '
        'ToolStripStatusLabelOrderType
        '
        Me.ToolStripStatusLabelOrderType.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelOrderType.Name = "ToolStripStatusLabelOrderType"
        Me.ToolStripStatusLabelOrderType.Size = New System.Drawing.Size(54, 27)
        Me.ToolStripStatusLabelOrderType.Text = "Order:"
        '
        'DropDownButtonTypObjednavky
        '
        Me.DropDownButtonTypObjednavky.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DropDownButtonTypObjednavky.Enabled = False
        Me.DropDownButtonTypObjednavky.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DropDownButtonTypObjednavky.ForeColor = System.Drawing.Color.Green
        Me.DropDownButtonTypObjednavky.Image = CType(resources.GetObject("DropDownButtonTypObjednavky.Image"), System.Drawing.Image)
        Me.DropDownButtonTypObjednavky.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DropDownButtonTypObjednavky.Name = "DropDownButtonTypObjednavky"
        Me.DropDownButtonTypObjednavky.Size = New System.Drawing.Size(35, 30)
        Me.DropDownButtonTypObjednavky.Text = "..."
        '
        'LabelVIP
        '
        Me.LabelVIP.BackColor = System.Drawing.Color.Gold
        Me.LabelVIP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelVIP.ForeColor = System.Drawing.Color.Black
        Me.LabelVIP.Name = "LabelVIP"
        Me.LabelVIP.Size = New System.Drawing.Size(36, 27)
        Me.LabelVIP.Text = "VIP"
        Me.LabelVIP.Visible = False
        '
        'LabelKomise
        '
        Me.LabelKomise.BackColor = System.Drawing.Color.Gray
        Me.LabelKomise.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LabelKomise.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelKomise.ForeColor = System.Drawing.Color.White
        Me.LabelKomise.Image = My.Resources.Resources.Commision_50X10
        Me.LabelKomise.Name = "LabelKomise"
        Me.LabelKomise.Size = New System.Drawing.Size(104, 27)
        Me.LabelKomise.Text = "Commission"
        Me.LabelKomise.Visible = False
        '
        'LabelSleva
        '
        Me.LabelSleva.BackColor = System.Drawing.Color.Gold
        Me.LabelSleva.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelSleva.ForeColor = System.Drawing.Color.Black
        Me.LabelSleva.Name = "LabelSleva"
        Me.LabelSleva.Size = New System.Drawing.Size(78, 27)
        Me.LabelSleva.Text = "Discount"
        Me.LabelSleva.Visible = False
        '
        'LabelFilter
        '
        Me.LabelFilter.BackColor = System.Drawing.Color.Gray
        Me.LabelFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelFilter.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelFilter.ForeColor = System.Drawing.Color.White
        Me.LabelFilter.Location = New System.Drawing.Point(3, 3)
        Me.LabelFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelFilter.Name = "LabelFilter"
        Me.LabelFilter.Size = New System.Drawing.Size(574, 25)
        Me.LabelFilter.TabIndex = 45
        Me.LabelFilter.Text = "Items"
        Me.LabelFilter.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelCategory
        '
        Me.PanelCategory.BackColor = System.Drawing.Color.White
        Me.PanelCategory.Controls.Add(Me.TreeViewCategory)
        Me.PanelCategory.Controls.Add(Me.LabelCategory)
        Me.PanelCategory.Controls.Add(Me.StatusStrip1)
        Me.PanelCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCategory.Location = New System.Drawing.Point(0, 0)
        Me.PanelCategory.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelCategory.Name = "PanelCategory"
        Me.PanelCategory.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelCategory.Size = New System.Drawing.Size(251, 578)
        Me.PanelCategory.TabIndex = 30
        '
        'TreeViewCategory
        '
        Me.TreeViewCategory.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewCategory.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewCategory.HotTracking = True
        Me.TreeViewCategory.ImageIndex = 0
        Me.TreeViewCategory.ImageList = Me.ImageList16
        Me.TreeViewCategory.Indent = 18
        Me.TreeViewCategory.ItemHeight = 24
        Me.TreeViewCategory.Location = New System.Drawing.Point(3, 28)
        Me.TreeViewCategory.Name = "TreeViewCategory"
        Me.TreeViewCategory.PathSeparator = "/"
        Me.TreeViewCategory.SelectedImageIndex = 0
        Me.TreeViewCategory.Size = New System.Drawing.Size(245, 503)
        Me.TreeViewCategory.TabIndex = 28
        Me.TreeViewCategory.TabStop = False
        '
        'ImageList16
        '
        Me.ImageList16.ImageStream = CType(resources.GetObject("ImageList16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList16.Images.SetKeyName(0, "16_summer2.png")
        Me.ImageList16.Images.SetKeyName(1, "16_winter2.png")
        Me.ImageList16.Images.SetKeyName(2, "16_t-shirt.png")
        Me.ImageList16.Images.SetKeyName(3, "16_all.png")
        Me.ImageList16.Images.SetKeyName(4, "32_zpracovat.png")
        Me.ImageList16.Images.SetKeyName(5, "16_style.png")
        Me.ImageList16.Images.SetKeyName(6, "16_promo.png")
        Me.ImageList16.Images.SetKeyName(7, "16_list.png")
        Me.ImageList16.Images.SetKeyName(8, "16_details.png")
        Me.ImageList16.Images.SetKeyName(9, "32_promo.png")
        Me.ImageList16.Images.SetKeyName(10, "32_season.png")
        Me.ImageList16.Images.SetKeyName(11, "32_category.png")
        Me.ImageList16.Images.SetKeyName(12, "32_sale.png")
        '
        'LabelCategory
        '
        Me.LabelCategory.BackColor = System.Drawing.Color.Gray
        Me.LabelCategory.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelCategory.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelCategory.ForeColor = System.Drawing.Color.White
        Me.LabelCategory.Location = New System.Drawing.Point(3, 3)
        Me.LabelCategory.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(245, 25)
        Me.LabelCategory.TabIndex = 6
        Me.LabelCategory.Text = "Category"
        Me.LabelCategory.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelSelectedCategory, Me.ToolStripStatusLabelCategory})
        Me.StatusStrip1.Location = New System.Drawing.Point(3, 531)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(245, 44)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 29
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelSelectedCategory
        '
        Me.ToolStripStatusLabelSelectedCategory.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelSelectedCategory.Name = "ToolStripStatusLabelSelectedCategory"
        Me.ToolStripStatusLabelSelectedCategory.Size = New System.Drawing.Size(71, 39)
        Me.ToolStripStatusLabelSelectedCategory.Text = "Selected:"
        '
        'ToolStripStatusLabelCategory
        '
        Me.ToolStripStatusLabelCategory.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelCategory.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelCategory.Name = "ToolStripStatusLabelCategory"
        Me.ToolStripStatusLabelCategory.Size = New System.Drawing.Size(17, 39)
        Me.ToolStripStatusLabelCategory.Text = "?"
        '
        'PanelSale
        '
        Me.PanelSale.BackColor = System.Drawing.Color.White
        Me.PanelSale.Controls.Add(Me.TreeViewSale)
        Me.PanelSale.Controls.Add(Me.LabelSale)
        Me.PanelSale.Controls.Add(Me.StatusStrip4)
        Me.PanelSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSale.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelSale.Location = New System.Drawing.Point(0, 0)
        Me.PanelSale.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelSale.Name = "PanelSale"
        Me.PanelSale.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelSale.Size = New System.Drawing.Size(251, 578)
        Me.PanelSale.TabIndex = 31
        '
        'TreeViewSale
        '
        Me.TreeViewSale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewSale.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewSale.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewSale.HotTracking = True
        Me.TreeViewSale.ImageIndex = 0
        Me.TreeViewSale.ImageList = Me.ImageList16
        Me.TreeViewSale.Indent = 18
        Me.TreeViewSale.ItemHeight = 24
        Me.TreeViewSale.Location = New System.Drawing.Point(3, 28)
        Me.TreeViewSale.Name = "TreeViewSale"
        Me.TreeViewSale.PathSeparator = "/"
        Me.TreeViewSale.SelectedImageIndex = 0
        Me.TreeViewSale.Size = New System.Drawing.Size(245, 503)
        Me.TreeViewSale.TabIndex = 28
        Me.TreeViewSale.TabStop = False
        '
        'LabelSale
        '
        Me.LabelSale.BackColor = System.Drawing.Color.Gray
        Me.LabelSale.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelSale.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelSale.ForeColor = System.Drawing.Color.White
        Me.LabelSale.Location = New System.Drawing.Point(3, 3)
        Me.LabelSale.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSale.Name = "LabelSale"
        Me.LabelSale.Size = New System.Drawing.Size(245, 25)
        Me.LabelSale.TabIndex = 6
        Me.LabelSale.Text = "Sale"
        Me.LabelSale.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip4
        '
        Me.StatusStrip4.AutoSize = False
        Me.StatusStrip4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStrip4.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelSelectedSale, Me.ToolStripStatusLabelSale})
        Me.StatusStrip4.Location = New System.Drawing.Point(3, 531)
        Me.StatusStrip4.Name = "StatusStrip4"
        Me.StatusStrip4.Size = New System.Drawing.Size(245, 44)
        Me.StatusStrip4.SizingGrip = False
        Me.StatusStrip4.TabIndex = 29
        Me.StatusStrip4.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelSelectedSale
        '
        Me.ToolStripStatusLabelSelectedSale.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelSelectedSale.Name = "ToolStripStatusLabelSelectedSale"
        Me.ToolStripStatusLabelSelectedSale.Size = New System.Drawing.Size(71, 39)
        Me.ToolStripStatusLabelSelectedSale.Text = "Selected:"
        '
        'ToolStripStatusLabelSale
        '
        Me.ToolStripStatusLabelSale.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelSale.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelSale.Name = "ToolStripStatusLabelSale"
        Me.ToolStripStatusLabelSale.Size = New System.Drawing.Size(17, 39)
        Me.ToolStripStatusLabelSale.Text = "?"
        '
        'PanelSeason
        '
        Me.PanelSeason.BackColor = System.Drawing.Color.White
        Me.PanelSeason.Controls.Add(Me.TreeViewSeason)
        Me.PanelSeason.Controls.Add(Me.LabelSeason)
        Me.PanelSeason.Controls.Add(Me.StatusStrip3)
        Me.PanelSeason.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSeason.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelSeason.Location = New System.Drawing.Point(0, 0)
        Me.PanelSeason.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelSeason.Name = "PanelSeason"
        Me.PanelSeason.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelSeason.Size = New System.Drawing.Size(251, 578)
        Me.PanelSeason.TabIndex = 30
        '
        'TreeViewSeason
        '
        Me.TreeViewSeason.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewSeason.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewSeason.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewSeason.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewSeason.HotTracking = True
        Me.TreeViewSeason.ImageIndex = 0
        Me.TreeViewSeason.ImageList = Me.ImageList16
        Me.TreeViewSeason.Indent = 18
        Me.TreeViewSeason.ItemHeight = 24
        Me.TreeViewSeason.Location = New System.Drawing.Point(3, 28)
        Me.TreeViewSeason.Name = "TreeViewSeason"
        Me.TreeViewSeason.PathSeparator = "/"
        Me.TreeViewSeason.SelectedImageIndex = 0
        Me.TreeViewSeason.Size = New System.Drawing.Size(245, 503)
        Me.TreeViewSeason.TabIndex = 28
        Me.TreeViewSeason.TabStop = False
        '
        'LabelSeason
        '
        Me.LabelSeason.BackColor = System.Drawing.Color.Gray
        Me.LabelSeason.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelSeason.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelSeason.ForeColor = System.Drawing.Color.White
        Me.LabelSeason.Location = New System.Drawing.Point(3, 3)
        Me.LabelSeason.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSeason.Name = "LabelSeason"
        Me.LabelSeason.Size = New System.Drawing.Size(245, 25)
        Me.LabelSeason.TabIndex = 6
        Me.LabelSeason.Text = "Season"
        Me.LabelSeason.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip3
        '
        Me.StatusStrip3.AutoSize = False
        Me.StatusStrip3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelSelectedSeason, Me.ToolStripStatusLabelSeason})
        Me.StatusStrip3.Location = New System.Drawing.Point(3, 531)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(245, 44)
        Me.StatusStrip3.SizingGrip = False
        Me.StatusStrip3.TabIndex = 29
        Me.StatusStrip3.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelSelectedSeason
        '
        Me.ToolStripStatusLabelSelectedSeason.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelSelectedSeason.Name = "ToolStripStatusLabelSelectedSeason"
        Me.ToolStripStatusLabelSelectedSeason.Size = New System.Drawing.Size(71, 39)
        Me.ToolStripStatusLabelSelectedSeason.Text = "Selected:"
        '
        'ToolStripStatusLabelSeason
        '
        Me.ToolStripStatusLabelSeason.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelSeason.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelSeason.Name = "ToolStripStatusLabelSeason"
        Me.ToolStripStatusLabelSeason.Size = New System.Drawing.Size(17, 39)
        Me.ToolStripStatusLabelSeason.Text = "?"
        '
        'PanelStyle
        '
        Me.PanelStyle.BackColor = System.Drawing.Color.White
        Me.PanelStyle.Controls.Add(Me.TreeViewStyle)
        Me.PanelStyle.Controls.Add(Me.PanelStyleSearch)
        Me.PanelStyle.Controls.Add(Me.LabelStyle)
        Me.PanelStyle.Controls.Add(Me.StatusStrip5)
        Me.PanelStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelStyle.Location = New System.Drawing.Point(0, 0)
        Me.PanelStyle.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelStyle.Name = "PanelStyle"
        Me.PanelStyle.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelStyle.Size = New System.Drawing.Size(251, 578)
        Me.PanelStyle.TabIndex = 62
        '
        'TreeViewStyle
        '
        Me.TreeViewStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewStyle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.TreeViewStyle.HotTracking = True
        Me.TreeViewStyle.ImageIndex = 0
        Me.TreeViewStyle.ImageList = Me.ImageList16
        Me.TreeViewStyle.Indent = 18
        Me.TreeViewStyle.ItemHeight = 24
        Me.TreeViewStyle.Location = New System.Drawing.Point(3, 63)
        Me.TreeViewStyle.Name = "TreeViewStyle"
        Me.TreeViewStyle.PathSeparator = "/"
        Me.TreeViewStyle.SelectedImageIndex = 0
        Me.TreeViewStyle.Size = New System.Drawing.Size(245, 468)
        Me.TreeViewStyle.TabIndex = 28
        Me.TreeViewStyle.TabStop = False
        '
        'PanelStyleSearch
        '
        Me.PanelStyleSearch.Controls.Add(Me.TextBoxStyle)
        Me.PanelStyleSearch.Controls.Add(Me.PictureBoxStyleSearch)
        Me.PanelStyleSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStyleSearch.Location = New System.Drawing.Point(3, 28)
        Me.PanelStyleSearch.Name = "PanelStyleSearch"
        Me.PanelStyleSearch.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelStyleSearch.Size = New System.Drawing.Size(245, 35)
        Me.PanelStyleSearch.TabIndex = 31
        '
        'TextBoxStyle
        '
        Me.TextBoxStyle.BackColor = System.Drawing.Color.LightYellow
        Me.TextBoxStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxStyle.ForeColor = System.Drawing.Color.Black
        Me.TextBoxStyle.Location = New System.Drawing.Point(32, 3)
        Me.TextBoxStyle.Name = "TextBoxStyle"
        Me.TextBoxStyle.Size = New System.Drawing.Size(210, 29)
        Me.TextBoxStyle.TabIndex = 30
        Me.TextBoxStyle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBoxStyleSearch
        '
        Me.PictureBoxStyleSearch.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBoxStyleSearch.ErrorImage = My.Resources.Resources._30_search
        Me.PictureBoxStyleSearch.Image = My.Resources.Resources._30_search
        Me.PictureBoxStyleSearch.Location = New System.Drawing.Point(3, 3)
        Me.PictureBoxStyleSearch.Name = "PictureBoxStyleSearch"
        Me.PictureBoxStyleSearch.Size = New System.Drawing.Size(29, 29)
        Me.PictureBoxStyleSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxStyleSearch.TabIndex = 0
        Me.PictureBoxStyleSearch.TabStop = False
        '
        'LabelStyle
        '
        Me.LabelStyle.BackColor = System.Drawing.Color.Gray
        Me.LabelStyle.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelStyle.ForeColor = System.Drawing.Color.White
        Me.LabelStyle.Location = New System.Drawing.Point(3, 3)
        Me.LabelStyle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelStyle.Name = "LabelStyle"
        Me.LabelStyle.Size = New System.Drawing.Size(245, 25)
        Me.LabelStyle.TabIndex = 6
        Me.LabelStyle.Text = "Model"
        Me.LabelStyle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip5
        '
        Me.StatusStrip5.AutoSize = False
        Me.StatusStrip5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStrip5.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelSelectedModel, Me.ToolStripStatusLabelStyle})
        Me.StatusStrip5.Location = New System.Drawing.Point(3, 531)
        Me.StatusStrip5.Name = "StatusStrip5"
        Me.StatusStrip5.Size = New System.Drawing.Size(245, 44)
        Me.StatusStrip5.SizingGrip = False
        Me.StatusStrip5.TabIndex = 29
        Me.StatusStrip5.Text = "StatusStrip5"
        '
        'ToolStripStatusLabelSelectedModel
        '
        Me.ToolStripStatusLabelSelectedModel.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelSelectedModel.Name = "ToolStripStatusLabelSelectedModel"
        Me.ToolStripStatusLabelSelectedModel.Size = New System.Drawing.Size(71, 39)
        Me.ToolStripStatusLabelSelectedModel.Text = "Selected:"
        '
        'ToolStripStatusLabelStyle
        '
        Me.ToolStripStatusLabelStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelStyle.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelStyle.Name = "ToolStripStatusLabelStyle"
        Me.ToolStripStatusLabelStyle.Size = New System.Drawing.Size(17, 39)
        Me.ToolStripStatusLabelStyle.Text = "?"
        '
        'PanelDetail
        '
        Me.PanelDetail.BackColor = System.Drawing.Color.White
        Me.PanelDetail.Controls.Add(Me.DGDetail)
        Me.PanelDetail.Controls.Add(Me.PanelPridatDoKosiku)
        Me.PanelDetail.Controls.Add(Me.PanelDetailTlacitka)
        Me.PanelDetail.Controls.Add(Me.LabelDescription)
        Me.PanelDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDetail.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.PanelDetail.Location = New System.Drawing.Point(0, 0)
        Me.PanelDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelDetail.Name = "PanelDetail"
        Me.PanelDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelDetail.Size = New System.Drawing.Size(489, 578)
        Me.PanelDetail.TabIndex = 59
        '
        'DGDetail
        '
        Me.DGDetail.AllowUserToAddRows = False
        Me.DGDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGDetail.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGDetail.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGDetail.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEAN, Me.colItem, Me.PName, Me.colSize, Me.colStock, Me.colOrder})
        Me.DGDetail.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGDetail.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGDetail.GridColor = System.Drawing.SystemColors.Control
        Me.DGDetail.Location = New System.Drawing.Point(3, 313)
        Me.DGDetail.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.DGDetail.Name = "DGDetail"
        Me.DGDetail.RowHeadersVisible = False
        Me.DGDetail.RowHeadersWidth = 24
        Me.DGDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGDetail.Size = New System.Drawing.Size(483, 218)
        Me.DGDetail.TabIndex = 0
        Me.DGDetail.TabStop = False
        '
        'colEAN
        '
        Me.colEAN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colEAN.HeaderText = "EAN"
        Me.colEAN.Name = "colEAN"
        Me.colEAN.ReadOnly = True
        Me.colEAN.Visible = False
        '
        'colItem
        '
        Me.colItem.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colItem.HeaderText = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.ReadOnly = True
        Me.colItem.Width = 66
        '
        'PName
        '
        Me.PName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.PName.HeaderText = "Name"
        Me.PName.Name = "PName"
        Me.PName.Width = 77
        '
        'colSize
        '
        Me.colSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSize.HeaderText = "Size"
        Me.colSize.Name = "colSize"
        Me.colSize.ReadOnly = True
        Me.colSize.Width = 63
        '
        'colStock
        '
        Me.colStock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colStock.HeaderText = "In Stock"
        Me.colStock.Name = "colStock"
        Me.colStock.ReadOnly = True
        Me.colStock.Width = 89
        '
        'colOrder
        '
        Me.colOrder.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.colOrder.DefaultCellStyle = DataGridViewCellStyle3
        Me.colOrder.HeaderText = "Order"
        Me.colOrder.Name = "colOrder"
        Me.colOrder.Width = 76
        '
        'PanelPridatDoKosiku
        '
        Me.PanelPridatDoKosiku.Controls.Add(Me.PictureBoxModel)
        Me.PanelPridatDoKosiku.Controls.Add(Me.LabelModel)
        Me.PanelPridatDoKosiku.Controls.Add(Me.ButtonAddToCart)
        Me.PanelPridatDoKosiku.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelPridatDoKosiku.Location = New System.Drawing.Point(3, 531)
        Me.PanelPridatDoKosiku.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelPridatDoKosiku.Name = "PanelPridatDoKosiku"
        Me.PanelPridatDoKosiku.Size = New System.Drawing.Size(483, 44)
        Me.PanelPridatDoKosiku.TabIndex = 68
        '
        'PictureBoxModel
        '
        Me.PictureBoxModel.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBoxModel.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxModel.Name = "PictureBoxModel"
        Me.PictureBoxModel.Size = New System.Drawing.Size(44, 44)
        Me.PictureBoxModel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxModel.TabIndex = 12
        Me.PictureBoxModel.TabStop = False
        '
        'LabelModel
        '
        Me.LabelModel.AutoSize = True
        Me.LabelModel.ForeColor = System.Drawing.Color.Gray
        Me.LabelModel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelModel.Location = New System.Drawing.Point(48, 12)
        Me.LabelModel.Name = "LabelModel"
        Me.LabelModel.Size = New System.Drawing.Size(13, 21)
        Me.LabelModel.TabIndex = 11
        Me.LabelModel.Text = "."
        Me.LabelModel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonAddToCart
        '
        Me.ButtonAddToCart.BackColor = System.Drawing.Color.Lime
        Me.ButtonAddToCart.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonAddToCart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAddToCart.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonAddToCart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAddToCart.ImageKey = "icons8-add-to-favorites-52.png"
        Me.ButtonAddToCart.ImageList = Me.ImageList32
        Me.ButtonAddToCart.Location = New System.Drawing.Point(283, 0)
        Me.ButtonAddToCart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonAddToCart.Name = "ButtonAddToCart"
        Me.ButtonAddToCart.Size = New System.Drawing.Size(200, 44)
        Me.ButtonAddToCart.TabIndex = 10
        Me.ButtonAddToCart.Text = "ADD TO ORDER"
        Me.ButtonAddToCart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonAddToCart.UseVisualStyleBackColor = False
        '
        'ImageList32
        '
        Me.ImageList32.ImageStream = CType(resources.GetObject("ImageList32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList32.TransparentColor = System.Drawing.Color.Lime
        Me.ImageList32.Images.SetKeyName(0, "icons8-add-to-favorites-52.png")
        Me.ImageList32.Images.SetKeyName(1, "icons8-delete-52.png")
        Me.ImageList32.Images.SetKeyName(2, "icons8-save-52.png")
        Me.ImageList32.Images.SetKeyName(3, "icons8-upload-52.png")
        '
        'PanelDetailTlacitka
        '
        Me.PanelDetailTlacitka.BackColor = System.Drawing.Color.White
        Me.PanelDetailTlacitka.Controls.Add(Me.PictureBoxSale)
        Me.PanelDetailTlacitka.Controls.Add(Me.LabelMena2)
        Me.PanelDetailTlacitka.Controls.Add(Me.LabelMena3)
        Me.PanelDetailTlacitka.Controls.Add(Me.LabelMena1)
        Me.PanelDetailTlacitka.Controls.Add(Me.LabelDetailDiscount)
        Me.PanelDetailTlacitka.Controls.Add(Me.DetailBuyPromo)
        Me.PanelDetailTlacitka.Controls.Add(Me.LabelDetailRRP)
        Me.PanelDetailTlacitka.Controls.Add(Me.LabelDetailBuying)
        Me.PanelDetailTlacitka.Controls.Add(Me.LabelDetailPromo)
        Me.PanelDetailTlacitka.Controls.Add(Me.LabelDetailColour)
        Me.PanelDetailTlacitka.Controls.Add(Me.DetailRRP)
        Me.PanelDetailTlacitka.Controls.Add(Me.DetailBuy)
        Me.PanelDetailTlacitka.Controls.Add(Me.DetailPromo)
        Me.PanelDetailTlacitka.Controls.Add(Me.DetailColour)
        Me.PanelDetailTlacitka.Controls.Add(Me.DetailDescription)
        Me.PanelDetailTlacitka.Controls.Add(Me.PictureBoxProduct)
        Me.PanelDetailTlacitka.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDetailTlacitka.Location = New System.Drawing.Point(3, 28)
        Me.PanelDetailTlacitka.Name = "PanelDetailTlacitka"
        Me.PanelDetailTlacitka.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelDetailTlacitka.Size = New System.Drawing.Size(483, 285)
        Me.PanelDetailTlacitka.TabIndex = 51
        '
        'PictureBoxSale
        '
        Me.PictureBoxSale.Image = My.Resources.Resources._128_sale
        Me.PictureBoxSale.Location = New System.Drawing.Point(3, 3)
        Me.PictureBoxSale.Name = "PictureBoxSale"
        Me.PictureBoxSale.Size = New System.Drawing.Size(48, 48)
        Me.PictureBoxSale.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxSale.TabIndex = 77
        Me.PictureBoxSale.TabStop = False
        Me.PictureBoxSale.Visible = False
        '
        'LabelMena2
        '
        Me.LabelMena2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMena2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelMena2.ForeColor = System.Drawing.Color.Green
        Me.LabelMena2.Location = New System.Drawing.Point(434, 88)
        Me.LabelMena2.Name = "LabelMena2"
        Me.LabelMena2.Size = New System.Drawing.Size(43, 21)
        Me.LabelMena2.TabIndex = 82
        Me.LabelMena2.Text = "-"
        Me.LabelMena2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMena3
        '
        Me.LabelMena3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMena3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelMena3.ForeColor = System.Drawing.Color.Green
        Me.LabelMena3.Location = New System.Drawing.Point(434, 115)
        Me.LabelMena3.Name = "LabelMena3"
        Me.LabelMena3.Size = New System.Drawing.Size(43, 21)
        Me.LabelMena3.TabIndex = 81
        Me.LabelMena3.Text = "-"
        Me.LabelMena3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMena1
        '
        Me.LabelMena1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMena1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelMena1.ForeColor = System.Drawing.Color.Green
        Me.LabelMena1.Location = New System.Drawing.Point(434, 61)
        Me.LabelMena1.Name = "LabelMena1"
        Me.LabelMena1.Size = New System.Drawing.Size(43, 21)
        Me.LabelMena1.TabIndex = 80
        Me.LabelMena1.Text = "-"
        Me.LabelMena1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDetailDiscount
        '
        Me.LabelDetailDiscount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelDetailDiscount.Location = New System.Drawing.Point(214, 88)
        Me.LabelDetailDiscount.Name = "LabelDetailDiscount"
        Me.LabelDetailDiscount.Size = New System.Drawing.Size(113, 21)
        Me.LabelDetailDiscount.TabIndex = 79
        Me.LabelDetailDiscount.Text = "Discount Price:"
        Me.LabelDetailDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DetailBuyPromo
        '
        Me.DetailBuyPromo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailBuyPromo.AutoSize = True
        Me.DetailBuyPromo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DetailBuyPromo.ForeColor = System.Drawing.Color.Green
        Me.DetailBuyPromo.Location = New System.Drawing.Point(329, 88)
        Me.DetailBuyPromo.Name = "DetailBuyPromo"
        Me.DetailBuyPromo.Size = New System.Drawing.Size(16, 21)
        Me.DetailBuyPromo.TabIndex = 78
        Me.DetailBuyPromo.Text = "-"
        Me.DetailBuyPromo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDetailRRP
        '
        Me.LabelDetailRRP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelDetailRRP.Location = New System.Drawing.Point(214, 115)
        Me.LabelDetailRRP.Name = "LabelDetailRRP"
        Me.LabelDetailRRP.Size = New System.Drawing.Size(113, 21)
        Me.LabelDetailRRP.TabIndex = 75
        Me.LabelDetailRRP.Text = "RR Price:"
        Me.LabelDetailRRP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDetailBuying
        '
        Me.LabelDetailBuying.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelDetailBuying.Location = New System.Drawing.Point(214, 61)
        Me.LabelDetailBuying.Name = "LabelDetailBuying"
        Me.LabelDetailBuying.Size = New System.Drawing.Size(113, 21)
        Me.LabelDetailBuying.TabIndex = 74
        Me.LabelDetailBuying.Text = "Buying Price:"
        Me.LabelDetailBuying.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDetailPromo
        '
        Me.LabelDetailPromo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelDetailPromo.Location = New System.Drawing.Point(214, 34)
        Me.LabelDetailPromo.Name = "LabelDetailPromo"
        Me.LabelDetailPromo.Size = New System.Drawing.Size(113, 21)
        Me.LabelDetailPromo.TabIndex = 73
        Me.LabelDetailPromo.Text = "Promo:"
        Me.LabelDetailPromo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDetailColour
        '
        Me.LabelDetailColour.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelDetailColour.Location = New System.Drawing.Point(214, 7)
        Me.LabelDetailColour.Name = "LabelDetailColour"
        Me.LabelDetailColour.Size = New System.Drawing.Size(113, 21)
        Me.LabelDetailColour.TabIndex = 72
        Me.LabelDetailColour.Text = "Colour:"
        Me.LabelDetailColour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DetailRRP
        '
        Me.DetailRRP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailRRP.AutoSize = True
        Me.DetailRRP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DetailRRP.ForeColor = System.Drawing.Color.Green
        Me.DetailRRP.Location = New System.Drawing.Point(329, 115)
        Me.DetailRRP.Name = "DetailRRP"
        Me.DetailRRP.Size = New System.Drawing.Size(16, 21)
        Me.DetailRRP.TabIndex = 70
        Me.DetailRRP.Text = "-"
        Me.DetailRRP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DetailBuy
        '
        Me.DetailBuy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailBuy.AutoSize = True
        Me.DetailBuy.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DetailBuy.ForeColor = System.Drawing.Color.Green
        Me.DetailBuy.Location = New System.Drawing.Point(329, 61)
        Me.DetailBuy.Name = "DetailBuy"
        Me.DetailBuy.Size = New System.Drawing.Size(16, 21)
        Me.DetailBuy.TabIndex = 69
        Me.DetailBuy.Text = "-"
        Me.DetailBuy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DetailPromo
        '
        Me.DetailPromo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailPromo.AutoSize = True
        Me.DetailPromo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DetailPromo.ForeColor = System.Drawing.Color.Green
        Me.DetailPromo.Location = New System.Drawing.Point(329, 34)
        Me.DetailPromo.Name = "DetailPromo"
        Me.DetailPromo.Size = New System.Drawing.Size(16, 21)
        Me.DetailPromo.TabIndex = 68
        Me.DetailPromo.Text = "-"
        Me.DetailPromo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailColour
        '
        Me.DetailColour.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailColour.AutoSize = True
        Me.DetailColour.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DetailColour.ForeColor = System.Drawing.Color.Green
        Me.DetailColour.Location = New System.Drawing.Point(329, 7)
        Me.DetailColour.Name = "DetailColour"
        Me.DetailColour.Size = New System.Drawing.Size(16, 21)
        Me.DetailColour.TabIndex = 67
        Me.DetailColour.Text = "-"
        Me.DetailColour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailDescription
        '
        Me.DetailDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DetailDescription.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DetailDescription.ForeColor = System.Drawing.Color.Green
        Me.DetailDescription.Location = New System.Drawing.Point(217, 153)
        Me.DetailDescription.Multiline = True
        Me.DetailDescription.Name = "DetailDescription"
        Me.DetailDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DetailDescription.Size = New System.Drawing.Size(263, 125)
        Me.DetailDescription.TabIndex = 71
        Me.DetailDescription.TabStop = False
        Me.DetailDescription.Text = "-"
        '
        'PictureBoxProduct
        '
        Me.PictureBoxProduct.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBoxProduct.Location = New System.Drawing.Point(3, 3)
        Me.PictureBoxProduct.Name = "PictureBoxProduct"
        Me.PictureBoxProduct.Size = New System.Drawing.Size(207, 279)
        Me.PictureBoxProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxProduct.TabIndex = 50
        Me.PictureBoxProduct.TabStop = False
        '
        'LabelDescription
        '
        Me.LabelDescription.BackColor = System.Drawing.Color.Gray
        Me.LabelDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDescription.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelDescription.ForeColor = System.Drawing.Color.White
        Me.LabelDescription.Location = New System.Drawing.Point(3, 3)
        Me.LabelDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(483, 25)
        Me.LabelDescription.TabIndex = 7
        Me.LabelDescription.Text = "-"
        Me.LabelDescription.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelOrder
        '
        Me.LabelOrder.BackColor = System.Drawing.Color.Gray
        Me.LabelOrder.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelOrder.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelOrder.ForeColor = System.Drawing.Color.White
        Me.LabelOrder.Location = New System.Drawing.Point(3, 3)
        Me.LabelOrder.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelOrder.Name = "LabelOrder"
        Me.LabelOrder.Size = New System.Drawing.Size(659, 25)
        Me.LabelOrder.TabIndex = 60
        Me.LabelOrder.Text = "Final Order"
        Me.LabelOrder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DGSeznamKomplet
        '
        Me.DGSeznamKomplet.AllowUserToAddRows = False
        Me.DGSeznamKomplet.AllowUserToDeleteRows = False
        Me.DGSeznamKomplet.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGSeznamKomplet.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGSeznamKomplet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGSeznamKomplet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGSeznamKomplet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colImage, Me.colStyle, Me.colPName, Me.colModel, Me.Currency, Me.Buy_Basic, Me.Buy_Promo, Me.RRP_basic, Me.colSeason, Me.colPromoName, Me.colSale, Me.colDescription, Me.colCategory, Me.Commission})
        Me.DGSeznamKomplet.Location = New System.Drawing.Point(28, 128)
        Me.DGSeznamKomplet.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.DGSeznamKomplet.Name = "DGSeznamKomplet"
        Me.DGSeznamKomplet.ReadOnly = True
        Me.DGSeznamKomplet.RowHeadersVisible = False
        Me.DGSeznamKomplet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGSeznamKomplet.Size = New System.Drawing.Size(533, 107)
        Me.DGSeznamKomplet.TabIndex = 64
        Me.DGSeznamKomplet.Visible = False
        '
        'colImage
        '
        Me.colImage.HeaderText = "Image"
        Me.colImage.Name = "colImage"
        Me.colImage.ReadOnly = True
        Me.colImage.Width = 59
        '
        'colStyle
        '
        Me.colStyle.HeaderText = "Style"
        Me.colStyle.Name = "colStyle"
        Me.colStyle.ReadOnly = True
        Me.colStyle.Width = 68
        '
        'colPName
        '
        Me.colPName.HeaderText = "PName"
        Me.colPName.Name = "colPName"
        Me.colPName.ReadOnly = True
        Me.colPName.Width = 86
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        Me.colModel.Width = 79
        '
        'Currency
        '
        Me.Currency.HeaderText = "Currency"
        Me.Currency.Name = "Currency"
        Me.Currency.ReadOnly = True
        Me.Currency.Width = 98
        '
        'Buy_Basic
        '
        Me.Buy_Basic.HeaderText = "Basic"
        Me.Buy_Basic.Name = "Buy_Basic"
        Me.Buy_Basic.ReadOnly = True
        Me.Buy_Basic.Width = 70
        '
        'Buy_Promo
        '
        Me.Buy_Promo.HeaderText = "Promo"
        Me.Buy_Promo.Name = "Buy_Promo"
        Me.Buy_Promo.ReadOnly = True
        Me.Buy_Promo.Width = 82
        '
        'RRP_basic
        '
        Me.RRP_basic.HeaderText = "RRP"
        Me.RRP_basic.Name = "RRP_basic"
        Me.RRP_basic.ReadOnly = True
        Me.RRP_basic.Width = 64
        '
        'colSeason
        '
        Me.colSeason.HeaderText = "Season"
        Me.colSeason.Name = "colSeason"
        Me.colSeason.ReadOnly = True
        Me.colSeason.Width = 85
        '
        'colPromoName
        '
        Me.colPromoName.HeaderText = "PromoName"
        Me.colPromoName.Name = "colPromoName"
        Me.colPromoName.ReadOnly = True
        Me.colPromoName.Width = 124
        '
        'colSale
        '
        Me.colSale.HeaderText = "Sale"
        Me.colSale.Name = "colSale"
        Me.colSale.ReadOnly = True
        Me.colSale.Width = 64
        '
        'colDescription
        '
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.Width = 114
        '
        'colCategory
        '
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        Me.colCategory.Width = 98
        '
        'Commission
        '
        Me.Commission.HeaderText = "Commission"
        Me.Commission.Name = "Commission"
        Me.Commission.ReadOnly = True
        Me.Commission.Width = 122
        '
        'PanelPromo
        '
        Me.PanelPromo.BackColor = System.Drawing.Color.White
        Me.PanelPromo.Controls.Add(Me.TreeViewPromo)
        Me.PanelPromo.Controls.Add(Me.LabelPromo)
        Me.PanelPromo.Controls.Add(Me.StatusStrip6)
        Me.PanelPromo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPromo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelPromo.Location = New System.Drawing.Point(0, 0)
        Me.PanelPromo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelPromo.Name = "PanelPromo"
        Me.PanelPromo.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelPromo.Size = New System.Drawing.Size(251, 578)
        Me.PanelPromo.TabIndex = 30
        '
        'TreeViewPromo
        '
        Me.TreeViewPromo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewPromo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewPromo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewPromo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewPromo.HotTracking = True
        Me.TreeViewPromo.ImageIndex = 0
        Me.TreeViewPromo.ImageList = Me.ImageList16
        Me.TreeViewPromo.Indent = 18
        Me.TreeViewPromo.ItemHeight = 24
        Me.TreeViewPromo.Location = New System.Drawing.Point(3, 28)
        Me.TreeViewPromo.Name = "TreeViewPromo"
        Me.TreeViewPromo.PathSeparator = "/"
        Me.TreeViewPromo.SelectedImageIndex = 0
        Me.TreeViewPromo.Size = New System.Drawing.Size(245, 503)
        Me.TreeViewPromo.TabIndex = 28
        Me.TreeViewPromo.TabStop = False
        '
        'LabelPromo
        '
        Me.LabelPromo.BackColor = System.Drawing.Color.Gray
        Me.LabelPromo.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelPromo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelPromo.ForeColor = System.Drawing.Color.White
        Me.LabelPromo.Location = New System.Drawing.Point(3, 3)
        Me.LabelPromo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPromo.Name = "LabelPromo"
        Me.LabelPromo.Size = New System.Drawing.Size(245, 25)
        Me.LabelPromo.TabIndex = 6
        Me.LabelPromo.Text = "Commission/Invoicing"
        Me.LabelPromo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip6
        '
        Me.StatusStrip6.AutoSize = False
        Me.StatusStrip6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStrip6.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelSelectedOffer, Me.ToolStripStatusLabelOffer})
        Me.StatusStrip6.Location = New System.Drawing.Point(3, 531)
        Me.StatusStrip6.Name = "StatusStrip6"
        Me.StatusStrip6.Size = New System.Drawing.Size(245, 44)
        Me.StatusStrip6.SizingGrip = False
        Me.StatusStrip6.TabIndex = 29
        Me.StatusStrip6.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelSelectedOffer
        '
        Me.ToolStripStatusLabelSelectedOffer.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelSelectedOffer.Name = "ToolStripStatusLabelSelectedOffer"
        Me.ToolStripStatusLabelSelectedOffer.Size = New System.Drawing.Size(71, 39)
        Me.ToolStripStatusLabelSelectedOffer.Text = "Selected:"
        '
        'ToolStripStatusLabelOffer
        '
        Me.ToolStripStatusLabelOffer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelOffer.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelOffer.Name = "ToolStripStatusLabelOffer"
        Me.ToolStripStatusLabelOffer.Size = New System.Drawing.Size(17, 39)
        Me.ToolStripStatusLabelOffer.Text = "?"
        '
        'PanelVyber
        '
        Me.PanelVyber.BackColor = System.Drawing.Color.White
        Me.PanelVyber.Controls.Add(Me.DGSeznamKomplet)
        Me.PanelVyber.Controls.Add(Me.DGSeznamVyber)
        Me.PanelVyber.Controls.Add(Me.LabelFilter)
        Me.PanelVyber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVyber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelVyber.Location = New System.Drawing.Point(0, 0)
        Me.PanelVyber.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelVyber.Name = "PanelVyber"
        Me.PanelVyber.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelVyber.Size = New System.Drawing.Size(580, 578)
        Me.PanelVyber.TabIndex = 67
        '
        'DGSeznamVyber
        '
        Me.DGSeznamVyber.AllowUserToAddRows = False
        Me.DGSeznamVyber.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGSeznamVyber.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGSeznamVyber.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGSeznamVyber.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGSeznamVyber.BackgroundColor = System.Drawing.Color.White
        Me.DGSeznamVyber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGSeznamVyber.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGSeznamVyber.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGSeznamVyber.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGSeznamVyber.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.colCurrency, Me.Col_Buy_Basic, Me.Col_Buy_Promo, Me.Col_RRP_basic, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.colSal, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn1, Me.Column_Commission})
        Me.DGSeznamVyber.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGSeznamVyber.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGSeznamVyber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGSeznamVyber.GridColor = System.Drawing.SystemColors.Control
        Me.DGSeznamVyber.Location = New System.Drawing.Point(3, 28)
        Me.DGSeznamVyber.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.DGSeznamVyber.Name = "DGSeznamVyber"
        Me.DGSeznamVyber.ReadOnly = True
        Me.DGSeznamVyber.RowHeadersVisible = False
        Me.DGSeznamVyber.RowHeadersWidth = 24
        Me.DGSeznamVyber.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGSeznamVyber.Size = New System.Drawing.Size(574, 547)
        Me.DGSeznamVyber.TabIndex = 65
        Me.DGSeznamVyber.TabStop = False
        Me.DGSeznamVyber.Visible = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Image"
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 59
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Style"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 68
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 77
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "SKU"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 64
        '
        'colCurrency
        '
        Me.colCurrency.HeaderText = "Currency"
        Me.colCurrency.Name = "colCurrency"
        Me.colCurrency.ReadOnly = True
        Me.colCurrency.Width = 98
        '
        'Col_Buy_Basic
        '
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Col_Buy_Basic.DefaultCellStyle = DataGridViewCellStyle7
        Me.Col_Buy_Basic.HeaderText = "Buying"
        Me.Col_Buy_Basic.Name = "Col_Buy_Basic"
        Me.Col_Buy_Basic.ReadOnly = True
        Me.Col_Buy_Basic.Width = 83
        '
        'Col_Buy_Promo
        '
        Me.Col_Buy_Promo.HeaderText = "Discount"
        Me.Col_Buy_Promo.Name = "Col_Buy_Promo"
        Me.Col_Buy_Promo.ReadOnly = True
        Me.Col_Buy_Promo.Width = 96
        '
        'Col_RRP_basic
        '
        Me.Col_RRP_basic.HeaderText = "RRP"
        Me.Col_RRP_basic.Name = "Col_RRP_basic"
        Me.Col_RRP_basic.ReadOnly = True
        Me.Col_RRP_basic.Width = 64
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.HeaderText = "Season"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 222
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "PromoName"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 124
        '
        'colSal
        '
        Me.colSal.HeaderText = "Sale"
        Me.colSal.Name = "colSal"
        Me.colSal.ReadOnly = True
        Me.colSal.Visible = False
        Me.colSal.Width = 64
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 222
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Category"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 98
        '
        'Column_Commission
        '
        Me.Column_Commission.HeaderText = "Commission"
        Me.Column_Commission.Name = "Column_Commission"
        Me.Column_Commission.ReadOnly = True
        Me.Column_Commission.Visible = False
        Me.Column_Commission.Width = 122
        '
        'ToolStripFiltry
        '
        Me.ToolStripFiltry.AutoSize = False
        Me.ToolStripFiltry.BackColor = System.Drawing.Color.White
        Me.ToolStripFiltry.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripFiltry.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStripFiltry.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripFiltry.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripFiltry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonClearFilters, Me.ToolStripSeparator2, Me.ToolStripLabelUsedFilters, Me.ToolStripStatusLabelFilter1, Me.ToolStripStatusLabelFilter2, Me.ToolStripStatusLabelFilter3, Me.ToolStripStatusLabelFilter5, Me.ToolStripStatusLabelFilter4})
        Me.ToolStripFiltry.Location = New System.Drawing.Point(0, 68)
        Me.ToolStripFiltry.Name = "ToolStripFiltry"
        Me.ToolStripFiltry.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripFiltry.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripFiltry.Size = New System.Drawing.Size(1344, 25)
        Me.ToolStripFiltry.TabIndex = 66
        Me.ToolStripFiltry.Text = "ToolStrip1"
        '
        'ToolStripButtonClearFilters
        '
        Me.ToolStripButtonClearFilters.BackColor = System.Drawing.Color.White
        Me.ToolStripButtonClearFilters.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripButtonClearFilters.Image = CType(resources.GetObject("ToolStripButtonClearFilters.Image"), System.Drawing.Image)
        Me.ToolStripButtonClearFilters.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonClearFilters.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButtonClearFilters.Name = "ToolStripButtonClearFilters"
        Me.ToolStripButtonClearFilters.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ToolStripButtonClearFilters.Size = New System.Drawing.Size(64, 25)
        Me.ToolStripButtonClearFilters.Text = "CLEAR"
        Me.ToolStripButtonClearFilters.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButtonClearFilters.ToolTipText = "CLEAR ALL SELECTED FILTERS"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabelUsedFilters
        '
        Me.ToolStripLabelUsedFilters.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabelUsedFilters.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripLabelUsedFilters.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripLabelUsedFilters.Name = "ToolStripLabelUsedFilters"
        Me.ToolStripLabelUsedFilters.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripLabelUsedFilters.Text = "Used filters:"
        '
        'ToolStripStatusLabelFilter1
        '
        Me.ToolStripStatusLabelFilter1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabelFilter1.ForeColor = System.Drawing.Color.Tomato
        Me.ToolStripStatusLabelFilter1.Name = "ToolStripStatusLabelFilter1"
        Me.ToolStripStatusLabelFilter1.Size = New System.Drawing.Size(12, 20)
        Me.ToolStripStatusLabelFilter1.Text = "?"
        Me.ToolStripStatusLabelFilter1.Visible = False
        '
        'ToolStripStatusLabelFilter2
        '
        Me.ToolStripStatusLabelFilter2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabelFilter2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ToolStripStatusLabelFilter2.Name = "ToolStripStatusLabelFilter2"
        Me.ToolStripStatusLabelFilter2.Size = New System.Drawing.Size(12, 20)
        Me.ToolStripStatusLabelFilter2.Text = "?"
        Me.ToolStripStatusLabelFilter2.Visible = False
        '
        'ToolStripStatusLabelFilter3
        '
        Me.ToolStripStatusLabelFilter3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabelFilter3.ForeColor = System.Drawing.Color.Green
        Me.ToolStripStatusLabelFilter3.Name = "ToolStripStatusLabelFilter3"
        Me.ToolStripStatusLabelFilter3.Size = New System.Drawing.Size(12, 20)
        Me.ToolStripStatusLabelFilter3.Text = "?"
        Me.ToolStripStatusLabelFilter3.Visible = False
        '
        'ToolStripStatusLabelFilter5
        '
        Me.ToolStripStatusLabelFilter5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabelFilter5.ForeColor = System.Drawing.Color.Goldenrod
        Me.ToolStripStatusLabelFilter5.Name = "ToolStripStatusLabelFilter5"
        Me.ToolStripStatusLabelFilter5.Size = New System.Drawing.Size(12, 20)
        Me.ToolStripStatusLabelFilter5.Text = "?"
        Me.ToolStripStatusLabelFilter5.Visible = False
        '
        'ToolStripStatusLabelFilter4
        '
        Me.ToolStripStatusLabelFilter4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabelFilter4.ForeColor = System.Drawing.Color.DarkTurquoise
        Me.ToolStripStatusLabelFilter4.Name = "ToolStripStatusLabelFilter4"
        Me.ToolStripStatusLabelFilter4.Size = New System.Drawing.Size(12, 20)
        Me.ToolStripStatusLabelFilter4.Text = "?"
        Me.ToolStripStatusLabelFilter4.Visible = False
        '
        'SplitContainerHlavni
        '
        Me.SplitContainerHlavni.BackColor = System.Drawing.Color.White
        Me.SplitContainerHlavni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainerHlavni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerHlavni.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerHlavni.Location = New System.Drawing.Point(0, 93)
        Me.SplitContainerHlavni.Name = "SplitContainerHlavni"
        '
        'SplitContainerHlavni.Panel1
        '
        Me.SplitContainerHlavni.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.PanelCategory)
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.PanelStyle)
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.PanelSale)
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.PanelSeason)
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.PanelPromo)
        '
        'SplitContainerHlavni.Panel2
        '
        Me.SplitContainerHlavni.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainerHlavni.Panel2.Controls.Add(Me.PanelOrder)
        Me.SplitContainerHlavni.Panel2.Controls.Add(Me.SplitContainerListPlusDetail)
        Me.SplitContainerHlavni.Size = New System.Drawing.Size(1344, 582)
        Me.SplitContainerHlavni.SplitterDistance = 255
        Me.SplitContainerHlavni.SplitterWidth = 6
        Me.SplitContainerHlavni.TabIndex = 68
        Me.SplitContainerHlavni.Visible = False
        '
        'PanelOrder
        '
        Me.PanelOrder.BackColor = System.Drawing.Color.White
        Me.PanelOrder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelOrder.Controls.Add(Me.DGpolozky)
        Me.PanelOrder.Controls.Add(Me.PanelRemovePlusUpload)
        Me.PanelOrder.Controls.Add(Me.LabelOrder)
        Me.PanelOrder.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelOrder.Location = New System.Drawing.Point(27, 58)
        Me.PanelOrder.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelOrder.Name = "PanelOrder"
        Me.PanelOrder.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelOrder.Size = New System.Drawing.Size(669, 237)
        Me.PanelOrder.TabIndex = 69
        '
        'DGpolozky
        '
        Me.DGpolozky.AllowUserToAddRows = False
        Me.DGpolozky.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGpolozky.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGpolozky.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGpolozky.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGpolozky.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGpolozky.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGpolozky.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGpolozky.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGpolozky.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGpolozky.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIm, Me.EAN, Me.colSKU, Me.cPName, Me.colSiz, Me.Counts, Me.Price, Me.PriceTotal, Me.KlicOdb})
        Me.DGpolozky.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGpolozky.DefaultCellStyle = DataGridViewCellStyle18
        Me.DGpolozky.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGpolozky.GridColor = System.Drawing.SystemColors.Control
        Me.DGpolozky.Location = New System.Drawing.Point(3, 28)
        Me.DGpolozky.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.DGpolozky.Name = "DGpolozky"
        Me.DGpolozky.RowHeadersWidth = 24
        Me.DGpolozky.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGpolozky.Size = New System.Drawing.Size(659, 126)
        Me.DGpolozky.TabIndex = 0
        Me.DGpolozky.TabStop = False
        '
        'colIm
        '
        Me.colIm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colIm.HeaderText = "Image"
        Me.colIm.Name = "colIm"
        Me.colIm.ReadOnly = True
        Me.colIm.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIm.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colIm.Width = 78
        '
        'EAN
        '
        Me.EAN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EAN.HeaderText = "EAN"
        Me.EAN.Name = "EAN"
        Me.EAN.ReadOnly = True
        Me.EAN.Visible = False
        '
        'colSKU
        '
        Me.colSKU.HeaderText = "SKU"
        Me.colSKU.Name = "colSKU"
        Me.colSKU.ReadOnly = True
        Me.colSKU.Width = 64
        '
        'cPName
        '
        Me.cPName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cPName.HeaderText = "Name"
        Me.cPName.Name = "cPName"
        Me.cPName.ReadOnly = True
        Me.cPName.Width = 77
        '
        'colSiz
        '
        Me.colSiz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSiz.HeaderText = "Size"
        Me.colSiz.Name = "colSiz"
        Me.colSiz.ReadOnly = True
        Me.colSiz.Width = 63
        '
        'Counts
        '
        Me.Counts.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Counts.HeaderText = "Counts"
        Me.Counts.Name = "Counts"
        Me.Counts.Width = 84
        '
        'Price
        '
        Me.Price.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Price.HeaderText = "Unit Price"
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Price.Width = 102
        '
        'PriceTotal
        '
        Me.PriceTotal.HeaderText = "Total"
        Me.PriceTotal.Name = "PriceTotal"
        Me.PriceTotal.ReadOnly = True
        Me.PriceTotal.Width = 67
        '
        'KlicOdb
        '
        Me.KlicOdb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.KlicOdb.HeaderText = "KlicOdb"
        Me.KlicOdb.Name = "KlicOdb"
        Me.KlicOdb.ReadOnly = True
        Me.KlicOdb.Visible = False
        '
        'PanelRemovePlusUpload
        '
        Me.PanelRemovePlusUpload.Controls.Add(Me.PanelNote)
        Me.PanelRemovePlusUpload.Controls.Add(Me.ButtonOdstranitPolozku)
        Me.PanelRemovePlusUpload.Controls.Add(Me.ButtonOrderUpload)
        Me.PanelRemovePlusUpload.Controls.Add(Me.PanelPaymentMethod)
        Me.PanelRemovePlusUpload.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelRemovePlusUpload.Location = New System.Drawing.Point(3, 154)
        Me.PanelRemovePlusUpload.Name = "PanelRemovePlusUpload"
        Me.PanelRemovePlusUpload.Size = New System.Drawing.Size(659, 76)
        Me.PanelRemovePlusUpload.TabIndex = 69
        '
        'PanelNote
        '
        Me.PanelNote.Controls.Add(Me.TextBoxOptionalNote)
        Me.PanelNote.Controls.Add(Me.LabelOptionalNote)
        Me.PanelNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNote.Location = New System.Drawing.Point(232, 32)
        Me.PanelNote.Name = "PanelNote"
        Me.PanelNote.Size = New System.Drawing.Size(195, 44)
        Me.PanelNote.TabIndex = 13
        '
        'TextBoxOptionalNote
        '
        Me.TextBoxOptionalNote.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxOptionalNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxOptionalNote.Location = New System.Drawing.Point(125, 0)
        Me.TextBoxOptionalNote.Multiline = True
        Me.TextBoxOptionalNote.Name = "TextBoxOptionalNote"
        Me.TextBoxOptionalNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxOptionalNote.Size = New System.Drawing.Size(70, 44)
        Me.TextBoxOptionalNote.TabIndex = 0
        '
        'LabelOptionalNote
        '
        Me.LabelOptionalNote.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelOptionalNote.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelOptionalNote.Location = New System.Drawing.Point(0, 0)
        Me.LabelOptionalNote.Name = "LabelOptionalNote"
        Me.LabelOptionalNote.Size = New System.Drawing.Size(125, 44)
        Me.LabelOptionalNote.TabIndex = 11
        Me.LabelOptionalNote.Text = "Note (optional):"
        Me.LabelOptionalNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonOdstranitPolozku
        '
        Me.ButtonOdstranitPolozku.BackColor = System.Drawing.Color.Lime
        Me.ButtonOdstranitPolozku.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonOdstranitPolozku.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOdstranitPolozku.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonOdstranitPolozku.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonOdstranitPolozku.ImageKey = "icons8-delete-52.png"
        Me.ButtonOdstranitPolozku.ImageList = Me.ImageList32
        Me.ButtonOdstranitPolozku.Location = New System.Drawing.Point(0, 32)
        Me.ButtonOdstranitPolozku.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonOdstranitPolozku.Name = "ButtonOdstranitPolozku"
        Me.ButtonOdstranitPolozku.Size = New System.Drawing.Size(232, 44)
        Me.ButtonOdstranitPolozku.TabIndex = 10
        Me.ButtonOdstranitPolozku.TabStop = False
        Me.ButtonOdstranitPolozku.Text = "REMOVE SELECTED"
        Me.ButtonOdstranitPolozku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonOdstranitPolozku.UseVisualStyleBackColor = False
        '
        'ButtonOrderUpload
        '
        Me.ButtonOrderUpload.BackColor = System.Drawing.Color.Lime
        Me.ButtonOrderUpload.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonOrderUpload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOrderUpload.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonOrderUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonOrderUpload.ImageKey = "icons8-upload-52.png"
        Me.ButtonOrderUpload.ImageList = Me.ImageList32
        Me.ButtonOrderUpload.Location = New System.Drawing.Point(427, 32)
        Me.ButtonOrderUpload.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonOrderUpload.Name = "ButtonOrderUpload"
        Me.ButtonOrderUpload.Size = New System.Drawing.Size(232, 44)
        Me.ButtonOrderUpload.TabIndex = 1
        Me.ButtonOrderUpload.Text = "SEND ORDER"
        Me.ButtonOrderUpload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonOrderUpload.UseVisualStyleBackColor = False
        '
        'PanelPaymentMethod
        '
        Me.PanelPaymentMethod.Controls.Add(Me.LabelPaymentMethod)
        Me.PanelPaymentMethod.Controls.Add(Me.RadioButtonBankTransfer)
        Me.PanelPaymentMethod.Controls.Add(Me.RadioButtonCashOnDelivery)
        Me.PanelPaymentMethod.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPaymentMethod.Location = New System.Drawing.Point(0, 0)
        Me.PanelPaymentMethod.Name = "PanelPaymentMethod"
        Me.PanelPaymentMethod.Size = New System.Drawing.Size(659, 32)
        Me.PanelPaymentMethod.TabIndex = 14
        '
        'LabelPaymentMethod
        '
        Me.LabelPaymentMethod.Dock = System.Windows.Forms.DockStyle.Right
        Me.LabelPaymentMethod.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelPaymentMethod.Location = New System.Drawing.Point(262, 0)
        Me.LabelPaymentMethod.Name = "LabelPaymentMethod"
        Me.LabelPaymentMethod.Size = New System.Drawing.Size(134, 32)
        Me.LabelPaymentMethod.TabIndex = 11
        Me.LabelPaymentMethod.Text = "Payment method:"
        Me.LabelPaymentMethod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButtonBankTransfer
        '
        Me.RadioButtonBankTransfer.AutoSize = True
        Me.RadioButtonBankTransfer.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadioButtonBankTransfer.ForeColor = System.Drawing.Color.Green
        Me.RadioButtonBankTransfer.Location = New System.Drawing.Point(396, 0)
        Me.RadioButtonBankTransfer.Name = "RadioButtonBankTransfer"
        Me.RadioButtonBankTransfer.Size = New System.Drawing.Size(120, 32)
        Me.RadioButtonBankTransfer.TabIndex = 0
        Me.RadioButtonBankTransfer.Text = "Bank transfer"
        Me.RadioButtonBankTransfer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonBankTransfer.UseVisualStyleBackColor = True
        '
        'RadioButtonCashOnDelivery
        '
        Me.RadioButtonCashOnDelivery.AutoSize = True
        Me.RadioButtonCashOnDelivery.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadioButtonCashOnDelivery.ForeColor = System.Drawing.Color.Green
        Me.RadioButtonCashOnDelivery.Location = New System.Drawing.Point(516, 0)
        Me.RadioButtonCashOnDelivery.Name = "RadioButtonCashOnDelivery"
        Me.RadioButtonCashOnDelivery.Size = New System.Drawing.Size(143, 32)
        Me.RadioButtonCashOnDelivery.TabIndex = 1
        Me.RadioButtonCashOnDelivery.Text = "Cash on delivery"
        Me.RadioButtonCashOnDelivery.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonCashOnDelivery.UseVisualStyleBackColor = True
        '
        'SplitContainerListPlusDetail
        '
        Me.SplitContainerListPlusDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainerListPlusDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerListPlusDetail.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerListPlusDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainerListPlusDetail.Name = "SplitContainerListPlusDetail"
        '
        'SplitContainerListPlusDetail.Panel1
        '
        Me.SplitContainerListPlusDetail.Panel1.Controls.Add(Me.PanelVyber)
        Me.SplitContainerListPlusDetail.Panel1MinSize = 0
        '
        'SplitContainerListPlusDetail.Panel2
        '
        Me.SplitContainerListPlusDetail.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SplitContainerListPlusDetail.Panel2.Controls.Add(Me.PanelDetail)
        Me.SplitContainerListPlusDetail.Panel2MinSize = 0
        Me.SplitContainerListPlusDetail.Size = New System.Drawing.Size(1083, 582)
        Me.SplitContainerListPlusDetail.SplitterDistance = 584
        Me.SplitContainerListPlusDetail.SplitterWidth = 6
        Me.SplitContainerListPlusDetail.TabIndex = 70
        Me.SplitContainerListPlusDetail.Visible = False
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar.Location = New System.Drawing.Point(0, 675)
        Me.ProgressBar.Maximum = 4
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(1344, 8)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.TabIndex = 43
        '
        'ToolStripToolbar
        '
        Me.ToolStripToolbar.AutoSize = False
        Me.ToolStripToolbar.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripToolbar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripToolbar.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStripToolbar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripToolbar.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripToolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabelFiltry, Me.ToolStripSeparator9, Me.tlCATEGORY, Me.tlSEASON, Me.tlOFFER, Me.tlSALE, Me.ToolStripSeparator10, Me.tlMODEL, Me.ToolStripSeparator7, Me.ToolStripLabelView, Me.ToolStripSeparator3, Me.tlOrderHistory, Me.ToolStripSeparator4, Me.tl6, Me.tl7, Me.tl8, Me.ToolStripSeparator5, Me.ToolStripLabelLayout, Me.ToolStripSeparator6, Me.tl9, Me.tl10, Me.ToolStripSeparator8, Me.tlPartnerDetail})
        Me.ToolStripToolbar.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripToolbar.Name = "ToolStripToolbar"
        Me.ToolStripToolbar.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripToolbar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripToolbar.Size = New System.Drawing.Size(1344, 68)
        Me.ToolStripToolbar.TabIndex = 69
        Me.ToolStripToolbar.Text = "ToolStrip1"
        '
        'ToolStripLabelFiltry
        '
        Me.ToolStripLabelFiltry.AutoSize = False
        Me.ToolStripLabelFiltry.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabelFiltry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripLabelFiltry.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripLabelFiltry.Name = "ToolStripLabelFiltry"
        Me.ToolStripLabelFiltry.Size = New System.Drawing.Size(64, 64)
        Me.ToolStripLabelFiltry.Text = "Filters:"
        Me.ToolStripLabelFiltry.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolStripLabelFiltry.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 68)
        '
        'tlCATEGORY
        '
        Me.tlCATEGORY.AutoSize = False
        Me.tlCATEGORY.BackColor = System.Drawing.Color.White
        Me.tlCATEGORY.Checked = True
        Me.tlCATEGORY.CheckOnClick = True
        Me.tlCATEGORY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tlCATEGORY.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlCATEGORY.ForeColor = System.Drawing.Color.Tomato
        Me.tlCATEGORY.Image = CType(resources.GetObject("tlCATEGORY.Image"), System.Drawing.Image)
        Me.tlCATEGORY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlCATEGORY.Margin = New System.Windows.Forms.Padding(0)
        Me.tlCATEGORY.Name = "tlCATEGORY"
        Me.tlCATEGORY.Size = New System.Drawing.Size(64, 64)
        Me.tlCATEGORY.Text = "CATEGORY"
        Me.tlCATEGORY.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tlCATEGORY.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tlSEASON
        '
        Me.tlSEASON.AutoSize = False
        Me.tlSEASON.BackColor = System.Drawing.Color.White
        Me.tlSEASON.CheckOnClick = True
        Me.tlSEASON.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlSEASON.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tlSEASON.Image = CType(resources.GetObject("tlSEASON.Image"), System.Drawing.Image)
        Me.tlSEASON.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlSEASON.Margin = New System.Windows.Forms.Padding(0)
        Me.tlSEASON.Name = "tlSEASON"
        Me.tlSEASON.Size = New System.Drawing.Size(64, 64)
        Me.tlSEASON.Text = "SEASON"
        Me.tlSEASON.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tlSEASON.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tlOFFER
        '
        Me.tlOFFER.AutoSize = False
        Me.tlOFFER.BackColor = System.Drawing.Color.White
        Me.tlOFFER.CheckOnClick = True
        Me.tlOFFER.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlOFFER.ForeColor = System.Drawing.Color.Green
        Me.tlOFFER.Image = CType(resources.GetObject("tlOFFER.Image"), System.Drawing.Image)
        Me.tlOFFER.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlOFFER.Margin = New System.Windows.Forms.Padding(0)
        Me.tlOFFER.Name = "tlOFFER"
        Me.tlOFFER.Size = New System.Drawing.Size(64, 64)
        Me.tlOFFER.Text = "COM/INV"
        Me.tlOFFER.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tlOFFER.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tlSALE
        '
        Me.tlSALE.AutoSize = False
        Me.tlSALE.BackColor = System.Drawing.Color.White
        Me.tlSALE.CheckOnClick = True
        Me.tlSALE.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlSALE.ForeColor = System.Drawing.Color.Goldenrod
        Me.tlSALE.Image = CType(resources.GetObject("tlSALE.Image"), System.Drawing.Image)
        Me.tlSALE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlSALE.Margin = New System.Windows.Forms.Padding(0)
        Me.tlSALE.Name = "tlSALE"
        Me.tlSALE.Size = New System.Drawing.Size(64, 64)
        Me.tlSALE.Text = "SALE"
        Me.tlSALE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tlSALE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 68)
        '
        'tlMODEL
        '
        Me.tlMODEL.AutoSize = False
        Me.tlMODEL.BackColor = System.Drawing.Color.White
        Me.tlMODEL.CheckOnClick = True
        Me.tlMODEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlMODEL.ForeColor = System.Drawing.Color.DarkTurquoise
        Me.tlMODEL.Image = CType(resources.GetObject("tlMODEL.Image"), System.Drawing.Image)
        Me.tlMODEL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlMODEL.Margin = New System.Windows.Forms.Padding(0)
        Me.tlMODEL.Name = "tlMODEL"
        Me.tlMODEL.Size = New System.Drawing.Size(64, 64)
        Me.tlMODEL.Text = "MODEL"
        Me.tlMODEL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tlMODEL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 68)
        '
        'ToolStripLabelView
        '
        Me.ToolStripLabelView.AutoSize = False
        Me.ToolStripLabelView.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabelView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripLabelView.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripLabelView.Name = "ToolStripLabelView"
        Me.ToolStripLabelView.Size = New System.Drawing.Size(64, 64)
        Me.ToolStripLabelView.Text = "View:"
        Me.ToolStripLabelView.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolStripLabelView.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 68)
        '
        'tlOrderHistory
        '
        Me.tlOrderHistory.AutoSize = False
        Me.tlOrderHistory.BackColor = System.Drawing.Color.White
        Me.tlOrderHistory.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlOrderHistory.ForeColor = System.Drawing.Color.Gray
        Me.tlOrderHistory.Image = CType(resources.GetObject("tlOrderHistory.Image"), System.Drawing.Image)
        Me.tlOrderHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlOrderHistory.Margin = New System.Windows.Forms.Padding(0)
        Me.tlOrderHistory.Name = "tlOrderHistory"
        Me.tlOrderHistory.Size = New System.Drawing.Size(64, 64)
        Me.tlOrderHistory.Text = "HISTORY"
        Me.tlOrderHistory.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tlOrderHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlOrderHistory.ToolTipText = "OPEN HISTORY FOLDER - FOLDER WITH ALL PROCESSED ORDERS"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 68)
        '
        'tl6
        '
        Me.tl6.AutoSize = False
        Me.tl6.BackColor = System.Drawing.Color.White
        Me.tl6.Checked = True
        Me.tl6.CheckOnClick = True
        Me.tl6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tl6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tl6.ForeColor = System.Drawing.Color.Gray
        Me.tl6.Image = CType(resources.GetObject("tl6.Image"), System.Drawing.Image)
        Me.tl6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tl6.Margin = New System.Windows.Forms.Padding(0)
        Me.tl6.Name = "tl6"
        Me.tl6.Size = New System.Drawing.Size(64, 64)
        Me.tl6.Text = "LIST"
        Me.tl6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tl6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tl7
        '
        Me.tl7.AutoSize = False
        Me.tl7.BackColor = System.Drawing.Color.White
        Me.tl7.Checked = True
        Me.tl7.CheckOnClick = True
        Me.tl7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tl7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tl7.ForeColor = System.Drawing.Color.Gray
        Me.tl7.Image = CType(resources.GetObject("tl7.Image"), System.Drawing.Image)
        Me.tl7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tl7.Margin = New System.Windows.Forms.Padding(0)
        Me.tl7.Name = "tl7"
        Me.tl7.Size = New System.Drawing.Size(64, 64)
        Me.tl7.Text = "DETAILS"
        Me.tl7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tl7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tl8
        '
        Me.tl8.AutoSize = False
        Me.tl8.BackColor = System.Drawing.Color.Lime
        Me.tl8.CheckOnClick = True
        Me.tl8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tl8.ForeColor = System.Drawing.Color.Gray
        Me.tl8.Image = CType(resources.GetObject("tl8.Image"), System.Drawing.Image)
        Me.tl8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tl8.Margin = New System.Windows.Forms.Padding(0)
        Me.tl8.Name = "tl8"
        Me.tl8.Size = New System.Drawing.Size(320, 64)
        Me.tl8.Text = "ORDER"
        Me.tl8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tl8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 68)
        '
        'ToolStripLabelLayout
        '
        Me.ToolStripLabelLayout.AutoSize = False
        Me.ToolStripLabelLayout.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabelLayout.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripLabelLayout.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripLabelLayout.Name = "ToolStripLabelLayout"
        Me.ToolStripLabelLayout.Size = New System.Drawing.Size(64, 64)
        Me.ToolStripLabelLayout.Text = "Layout:"
        Me.ToolStripLabelLayout.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolStripLabelLayout.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 68)
        '
        'tl9
        '
        Me.tl9.AutoSize = False
        Me.tl9.BackColor = System.Drawing.Color.White
        Me.tl9.CheckOnClick = True
        Me.tl9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tl9.ForeColor = System.Drawing.Color.Gray
        Me.tl9.Image = CType(resources.GetObject("tl9.Image"), System.Drawing.Image)
        Me.tl9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tl9.Margin = New System.Windows.Forms.Padding(0)
        Me.tl9.Name = "tl9"
        Me.tl9.Size = New System.Drawing.Size(64, 64)
        Me.tl9.Text = "SINGLE"
        Me.tl9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tl9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tl10
        '
        Me.tl10.AutoSize = False
        Me.tl10.BackColor = System.Drawing.Color.White
        Me.tl10.Checked = True
        Me.tl10.CheckOnClick = True
        Me.tl10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tl10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tl10.ForeColor = System.Drawing.Color.Gray
        Me.tl10.Image = CType(resources.GetObject("tl10.Image"), System.Drawing.Image)
        Me.tl10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tl10.Margin = New System.Windows.Forms.Padding(0)
        Me.tl10.Name = "tl10"
        Me.tl10.Size = New System.Drawing.Size(64, 64)
        Me.tl10.Text = "DUAL"
        Me.tl10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tl10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 68)
        '
        'tlPartnerDetail
        '
        Me.tlPartnerDetail.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tlPartnerDetail.AutoSize = False
        Me.tlPartnerDetail.BackColor = System.Drawing.Color.White
        Me.tlPartnerDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tlPartnerDetail.ForeColor = System.Drawing.Color.Gray
        Me.tlPartnerDetail.Image = My.Resources.Resources.icons8_user_menu_male_24
        Me.tlPartnerDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlPartnerDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.tlPartnerDetail.Name = "tlPartnerDetail"
        Me.tlPartnerDetail.Size = New System.Drawing.Size(64, 64)
        Me.tlPartnerDetail.Text = "DETAIL"
        Me.tlPartnerDetail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tlPartnerDetail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlPartnerDetail.ToolTipText = "PARTNER DETAIL"
        '
        'LabelInfo
        '
        Me.LabelInfo.BackColor = System.Drawing.Color.White
        Me.LabelInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelInfo.ForeColor = System.Drawing.Color.Gray
        Me.LabelInfo.Location = New System.Drawing.Point(0, 683)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Size = New System.Drawing.Size(1344, 14)
        Me.LabelInfo.TabIndex = 70
        Me.LabelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FormOrderGenerator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.pozadi_float
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1344, 729)
        Me.Controls.Add(Me.SplitContainerHlavni)
        Me.Controls.Add(Me.ToolStripFiltry)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LabelInfo)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.ToolStripToolbar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormOrderGenerator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "B2B - SeltaLio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.PanelCategory.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelSale.ResumeLayout(False)
        Me.StatusStrip4.ResumeLayout(False)
        Me.StatusStrip4.PerformLayout()
        Me.PanelSeason.ResumeLayout(False)
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.PanelStyle.ResumeLayout(False)
        Me.PanelStyleSearch.ResumeLayout(False)
        Me.PanelStyleSearch.PerformLayout()
        CType(Me.PictureBoxStyleSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip5.ResumeLayout(False)
        Me.StatusStrip5.PerformLayout()
        Me.PanelDetail.ResumeLayout(False)
        CType(Me.DGDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPridatDoKosiku.ResumeLayout(False)
        Me.PanelPridatDoKosiku.PerformLayout()
        CType(Me.PictureBoxModel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDetailTlacitka.ResumeLayout(False)
        Me.PanelDetailTlacitka.PerformLayout()
        CType(Me.PictureBoxSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGSeznamKomplet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPromo.ResumeLayout(False)
        Me.StatusStrip6.ResumeLayout(False)
        Me.StatusStrip6.PerformLayout()
        Me.PanelVyber.ResumeLayout(False)
        CType(Me.DGSeznamVyber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripFiltry.ResumeLayout(False)
        Me.ToolStripFiltry.PerformLayout()
        Me.SplitContainerHlavni.Panel1.ResumeLayout(False)
        Me.SplitContainerHlavni.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerHlavni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerHlavni.ResumeLayout(False)
        Me.PanelOrder.ResumeLayout(False)
        CType(Me.DGpolozky, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRemovePlusUpload.ResumeLayout(False)
        Me.PanelNote.ResumeLayout(False)
        Me.PanelNote.PerformLayout()
        Me.PanelPaymentMethod.ResumeLayout(False)
        Me.PanelPaymentMethod.PerformLayout()
        Me.SplitContainerListPlusDetail.Panel1.ResumeLayout(False)
        Me.SplitContainerListPlusDetail.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerListPlusDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerListPlusDetail.ResumeLayout(False)
        Me.ToolStripToolbar.ResumeLayout(False)
        Me.ToolStripToolbar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
