Partial Class FormOrderUpload
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOrderUpload))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ButtonVybratSlozku = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Soubory = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DGdokumenty = New System.Windows.Forms.DataGridView()
        Me.A = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonZobrazitExcel = New System.Windows.Forms.Button()
        Me.LabelPRICE = New System.Windows.Forms.Label()
        Me.ComboBoxPRICE = New System.Windows.Forms.ComboBox()
        Me.LabelPIECES = New System.Windows.Forms.Label()
        Me.ComboBoxPIECES = New System.Windows.Forms.ComboBox()
        Me.LabelEAN = New System.Windows.Forms.Label()
        Me.ComboBoxEAN = New System.Windows.Forms.ComboBox()
        Me.ButtonCreateOrderFile = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelFolderPlusFile = New System.Windows.Forms.Panel()
        Me.LabelvybranaSlozka = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CheckBoxOdeslatFakturaci = New System.Windows.Forms.CheckBox()
        Me.DGdokumentyNEKOMISE = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckBoxOdeslatKomisi = New System.Windows.Forms.CheckBox()
        Me.DGdokumentyKOMISE = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonOtevritGridVExcelu = New System.Windows.Forms.Button()
        Me.PanelKonfigurace = New System.Windows.Forms.Panel()
        Me.PanelPaymentMethod = New System.Windows.Forms.Panel()
        Me.RadioButtonBankTransfer = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCashOnDelivery = New System.Windows.Forms.RadioButton()
        Me.ButtonOpenHistoryFolder = New System.Windows.Forms.Button()
        Me.LabelPocetPolozek = New System.Windows.Forms.Label()
        Me.ButtonUploadOrderFile = New System.Windows.Forms.Button()
        Me.CheckBoxCheckAvailability = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCena = New System.Windows.Forms.CheckBox()
        Me.LabelOrderInfo = New System.Windows.Forms.Label()
        Me.TextBoxPoznamka = New System.Windows.Forms.TextBox()
        Me.RadioButtonITEM = New System.Windows.Forms.RadioButton()
        Me.RadioButtonEAN = New System.Windows.Forms.RadioButton()
        Me.CheckBoxPrvniRadekZahlavi = New System.Windows.Forms.CheckBox()
        Me.LabelDefineCol = New System.Windows.Forms.Label()
        Me.PanelAmazon = New System.Windows.Forms.Panel()
        Me.LabelAmazonSoubor = New System.Windows.Forms.Label()
        Me.LabelVydejkaSoubor = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonAmazon = New System.Windows.Forms.Button()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ButtonDetail = New System.Windows.Forms.ToolStripDropDownButton()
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
        Me.ToolStripStatusLabelOrderFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelExcelObjednavka = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelMezera = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelReloadFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.CheckBoxRozkladKomiseFakturace = New System.Windows.Forms.CheckBox()
        CType(Me.DGdokumenty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelFolderPlusFile.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGdokumentyNEKOMISE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGdokumentyKOMISE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelKonfigurace.SuspendLayout()
        Me.PanelPaymentMethod.SuspendLayout()
        Me.PanelAmazon.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonVybratSlozku
        '
        Me.ButtonVybratSlozku.BackColor = System.Drawing.Color.Lime
        Me.ButtonVybratSlozku.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonVybratSlozku.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonVybratSlozku.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonVybratSlozku.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonVybratSlozku.ImageKey = "icons8-downloads-folder-48.png"
        Me.ButtonVybratSlozku.ImageList = Me.ImageList2
        Me.ButtonVybratSlozku.Location = New System.Drawing.Point(0, 0)
        Me.ButtonVybratSlozku.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonVybratSlozku.Name = "ButtonVybratSlozku"
        Me.ButtonVybratSlozku.Size = New System.Drawing.Size(260, 44)
        Me.ButtonVybratSlozku.TabIndex = 10
        Me.ButtonVybratSlozku.Text = "SOURCE FOLDER :"
        Me.ButtonVybratSlozku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonVybratSlozku.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Lime
        Me.ImageList2.Images.SetKeyName(0, "icons8-downloads-folder-48.png")
        Me.ImageList2.Images.SetKeyName(1, "icons8-open-in-browser-52.png")
        Me.ImageList2.Images.SetKeyName(2, "icons8-checklist-52.png")
        Me.ImageList2.Images.SetKeyName(3, "icons8-upload-52.png")
        Me.ImageList2.Images.SetKeyName(4, "icons8-tick-box-52.png")
        Me.ImageList2.Images.SetKeyName(5, "icons8-time-machine-52.png")
        Me.ImageList2.Images.SetKeyName(6, "icons8-upload-52.png")
        Me.ImageList2.Images.SetKeyName(7, "icons8-view-details-52.png")
        Me.ImageList2.Images.SetKeyName(8, "icons8-send-file-52.png")
        Me.ImageList2.Images.SetKeyName(9, "amazon.png")
        '
        'Soubory
        '
        Me.Soubory.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Soubory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Soubory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.Soubory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Soubory.FullRowSelect = True
        Me.Soubory.GridLines = True
        Me.Soubory.HideSelection = False
        Me.Soubory.Location = New System.Drawing.Point(5, 49)
        Me.Soubory.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Soubory.Name = "Soubory"
        Me.Soubory.Size = New System.Drawing.Size(980, 327)
        Me.Soubory.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Soubory.TabIndex = 9
        Me.Soubory.TabStop = False
        Me.Soubory.UseCompatibleStateImageBehavior = False
        Me.Soubory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "XLSX"
        Me.ColumnHeader1.Width = 450
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Created"
        Me.ColumnHeader2.Width = 222
        '
        'DGdokumenty
        '
        Me.DGdokumenty.AllowUserToAddRows = False
        Me.DGdokumenty.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGdokumenty.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGdokumenty.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGdokumenty.BackgroundColor = System.Drawing.Color.White
        Me.DGdokumenty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGdokumenty.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGdokumenty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.A, Me.B, Me.C, Me.D})
        Me.DGdokumenty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGdokumenty.Location = New System.Drawing.Point(5, 153)
        Me.DGdokumenty.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.DGdokumenty.Name = "DGdokumenty"
        Me.DGdokumenty.ReadOnly = True
        Me.DGdokumenty.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGdokumenty.Size = New System.Drawing.Size(980, 223)
        Me.DGdokumenty.TabIndex = 34
        '
        'A
        '
        Me.A.HeaderText = "A"
        Me.A.Name = "A"
        Me.A.ReadOnly = True
        Me.A.Width = 45
        '
        'B
        '
        Me.B.HeaderText = "B"
        Me.B.Name = "B"
        Me.B.ReadOnly = True
        Me.B.Width = 44
        '
        'C
        '
        Me.C.HeaderText = "C"
        Me.C.Name = "C"
        Me.C.ReadOnly = True
        Me.C.Width = 45
        '
        'D
        '
        Me.D.HeaderText = "D"
        Me.D.Name = "D"
        Me.D.ReadOnly = True
        Me.D.Width = 46
        '
        'ButtonZobrazitExcel
        '
        Me.ButtonZobrazitExcel.BackColor = System.Drawing.Color.Lime
        Me.ButtonZobrazitExcel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonZobrazitExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZobrazitExcel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonZobrazitExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonZobrazitExcel.ImageKey = "icons8-upload-52.png"
        Me.ButtonZobrazitExcel.ImageList = Me.ImageList2
        Me.ButtonZobrazitExcel.Location = New System.Drawing.Point(720, 0)
        Me.ButtonZobrazitExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonZobrazitExcel.Name = "ButtonZobrazitExcel"
        Me.ButtonZobrazitExcel.Size = New System.Drawing.Size(260, 44)
        Me.ButtonZobrazitExcel.TabIndex = 10
        Me.ButtonZobrazitExcel.Text = "OPEN SELECTED FILE"
        Me.ButtonZobrazitExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonZobrazitExcel.UseVisualStyleBackColor = False
        '
        'LabelPRICE
        '
        Me.LabelPRICE.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelPRICE.ForeColor = System.Drawing.Color.Gray
        Me.LabelPRICE.Location = New System.Drawing.Point(566, 8)
        Me.LabelPRICE.Name = "LabelPRICE"
        Me.LabelPRICE.Size = New System.Drawing.Size(100, 38)
        Me.LabelPRICE.TabIndex = 1
        Me.LabelPRICE.Text = "PRICE >"
        Me.LabelPRICE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelPRICE.Visible = False
        '
        'ComboBoxPRICE
        '
        Me.ComboBoxPRICE.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxPRICE.FormattingEnabled = True
        Me.ComboBoxPRICE.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.ComboBoxPRICE.Location = New System.Drawing.Point(666, 11)
        Me.ComboBoxPRICE.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComboBoxPRICE.Name = "ComboBoxPRICE"
        Me.ComboBoxPRICE.Size = New System.Drawing.Size(60, 33)
        Me.ComboBoxPRICE.TabIndex = 2
        Me.ComboBoxPRICE.TabStop = False
        Me.ComboBoxPRICE.Visible = False
        '
        'LabelPIECES
        '
        Me.LabelPIECES.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelPIECES.ForeColor = System.Drawing.Color.Gray
        Me.LabelPIECES.Location = New System.Drawing.Point(402, 8)
        Me.LabelPIECES.Name = "LabelPIECES"
        Me.LabelPIECES.Size = New System.Drawing.Size(100, 38)
        Me.LabelPIECES.TabIndex = 1
        Me.LabelPIECES.Text = "PIECES >"
        Me.LabelPIECES.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxPIECES
        '
        Me.ComboBoxPIECES.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxPIECES.FormattingEnabled = True
        Me.ComboBoxPIECES.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.ComboBoxPIECES.Location = New System.Drawing.Point(502, 11)
        Me.ComboBoxPIECES.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComboBoxPIECES.Name = "ComboBoxPIECES"
        Me.ComboBoxPIECES.Size = New System.Drawing.Size(60, 33)
        Me.ComboBoxPIECES.TabIndex = 1
        Me.ComboBoxPIECES.TabStop = False
        '
        'LabelEAN
        '
        Me.LabelEAN.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelEAN.ForeColor = System.Drawing.Color.Gray
        Me.LabelEAN.Location = New System.Drawing.Point(250, 8)
        Me.LabelEAN.Name = "LabelEAN"
        Me.LabelEAN.Size = New System.Drawing.Size(88, 38)
        Me.LabelEAN.TabIndex = 1
        Me.LabelEAN.Text = "EAN >"
        Me.LabelEAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxEAN
        '
        Me.ComboBoxEAN.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxEAN.FormattingEnabled = True
        Me.ComboBoxEAN.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.ComboBoxEAN.Location = New System.Drawing.Point(338, 11)
        Me.ComboBoxEAN.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComboBoxEAN.Name = "ComboBoxEAN"
        Me.ComboBoxEAN.Size = New System.Drawing.Size(60, 33)
        Me.ComboBoxEAN.TabIndex = 0
        Me.ComboBoxEAN.TabStop = False
        '
        'ButtonCreateOrderFile
        '
        Me.ButtonCreateOrderFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCreateOrderFile.BackColor = System.Drawing.Color.Lime
        Me.ButtonCreateOrderFile.Enabled = False
        Me.ButtonCreateOrderFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCreateOrderFile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonCreateOrderFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonCreateOrderFile.ImageKey = "icons8-tick-box-52.png"
        Me.ButtonCreateOrderFile.ImageList = Me.ImageList2
        Me.ButtonCreateOrderFile.Location = New System.Drawing.Point(735, 4)
        Me.ButtonCreateOrderFile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonCreateOrderFile.Name = "ButtonCreateOrderFile"
        Me.ButtonCreateOrderFile.Size = New System.Drawing.Size(240, 37)
        Me.ButtonCreateOrderFile.TabIndex = 37
        Me.ButtonCreateOrderFile.Text = "1, CHECK AVAILABILITY"
        Me.ButtonCreateOrderFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonCreateOrderFile.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.ImageList2
        Me.TabControl1.ItemSize = New System.Drawing.Size(488, 48)
        Me.TabControl1.Location = New System.Drawing.Point(5, 63)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(5, 5)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(998, 437)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.Soubory)
        Me.TabPage1.Controls.Add(Me.PanelFolderPlusFile)
        Me.TabPage1.ImageKey = "icons8-send-file-52.png"
        Me.TabPage1.Location = New System.Drawing.Point(4, 52)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(5)
        Me.TabPage1.Size = New System.Drawing.Size(990, 381)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "1) Select local ORDER file"
        '
        'PanelFolderPlusFile
        '
        Me.PanelFolderPlusFile.Controls.Add(Me.LabelvybranaSlozka)
        Me.PanelFolderPlusFile.Controls.Add(Me.ButtonVybratSlozku)
        Me.PanelFolderPlusFile.Controls.Add(Me.ButtonZobrazitExcel)
        Me.PanelFolderPlusFile.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFolderPlusFile.Location = New System.Drawing.Point(5, 5)
        Me.PanelFolderPlusFile.Name = "PanelFolderPlusFile"
        Me.PanelFolderPlusFile.Size = New System.Drawing.Size(980, 44)
        Me.PanelFolderPlusFile.TabIndex = 12
        '
        'LabelvybranaSlozka
        '
        Me.LabelvybranaSlozka.BackColor = System.Drawing.SystemColors.Control
        Me.LabelvybranaSlozka.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelvybranaSlozka.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelvybranaSlozka.ForeColor = System.Drawing.Color.Gray
        Me.LabelvybranaSlozka.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelvybranaSlozka.Location = New System.Drawing.Point(260, 0)
        Me.LabelvybranaSlozka.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelvybranaSlozka.Name = "LabelvybranaSlozka"
        Me.LabelvybranaSlozka.Size = New System.Drawing.Size(460, 44)
        Me.LabelvybranaSlozka.TabIndex = 11
        Me.LabelvybranaSlozka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.CheckBoxOdeslatFakturaci)
        Me.TabPage2.Controls.Add(Me.DGdokumentyNEKOMISE)
        Me.TabPage2.Controls.Add(Me.CheckBoxOdeslatKomisi)
        Me.TabPage2.Controls.Add(Me.DGdokumentyKOMISE)
        Me.TabPage2.Controls.Add(Me.ButtonOtevritGridVExcelu)
        Me.TabPage2.Controls.Add(Me.DGdokumenty)
        Me.TabPage2.Controls.Add(Me.PanelKonfigurace)
        Me.TabPage2.ImageKey = "icons8-open-in-browser-52.png"
        Me.TabPage2.Location = New System.Drawing.Point(4, 52)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(5)
        Me.TabPage2.Size = New System.Drawing.Size(990, 381)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "2) Upload ORDER to Dorberia"
        '
        'CheckBoxOdeslatFakturaci
        '
        Me.CheckBoxOdeslatFakturaci.AutoSize = True
        Me.CheckBoxOdeslatFakturaci.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckBoxOdeslatFakturaci.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxOdeslatFakturaci.ForeColor = System.Drawing.Color.LimeGreen
        Me.CheckBoxOdeslatFakturaci.Location = New System.Drawing.Point(5, 132)
        Me.CheckBoxOdeslatFakturaci.Name = "CheckBoxOdeslatFakturaci"
        Me.CheckBoxOdeslatFakturaci.Size = New System.Drawing.Size(980, 25)
        Me.CheckBoxOdeslatFakturaci.TabIndex = 38
        Me.CheckBoxOdeslatFakturaci.Text = "Odeslat FAKTURACI"
        Me.CheckBoxOdeslatFakturaci.UseVisualStyleBackColor = True
        Me.CheckBoxOdeslatFakturaci.Visible = False
        '
        'DGdokumentyNEKOMISE
        '
        Me.DGdokumentyNEKOMISE.AllowUserToAddRows = False
        Me.DGdokumentyNEKOMISE.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGdokumentyNEKOMISE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGdokumentyNEKOMISE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGdokumentyNEKOMISE.BackgroundColor = System.Drawing.Color.White
        Me.DGdokumentyNEKOMISE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGdokumentyNEKOMISE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGdokumentyNEKOMISE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.DGdokumentyNEKOMISE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DGdokumentyNEKOMISE.Location = New System.Drawing.Point(5, 157)
        Me.DGdokumentyNEKOMISE.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.DGdokumentyNEKOMISE.Name = "DGdokumentyNEKOMISE"
        Me.DGdokumentyNEKOMISE.ReadOnly = True
        Me.DGdokumentyNEKOMISE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGdokumentyNEKOMISE.Size = New System.Drawing.Size(980, 97)
        Me.DGdokumentyNEKOMISE.TabIndex = 37
        Me.DGdokumentyNEKOMISE.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "FAKTURACE | A"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 140
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "B"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 44
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "C"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 45
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "D"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 46
        '
        'CheckBoxOdeslatKomisi
        '
        Me.CheckBoxOdeslatKomisi.AutoSize = True
        Me.CheckBoxOdeslatKomisi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckBoxOdeslatKomisi.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxOdeslatKomisi.ForeColor = System.Drawing.Color.LimeGreen
        Me.CheckBoxOdeslatKomisi.Location = New System.Drawing.Point(5, 254)
        Me.CheckBoxOdeslatKomisi.Name = "CheckBoxOdeslatKomisi"
        Me.CheckBoxOdeslatKomisi.Size = New System.Drawing.Size(980, 25)
        Me.CheckBoxOdeslatKomisi.TabIndex = 39
        Me.CheckBoxOdeslatKomisi.Text = "Odeslat KOMISI"
        Me.CheckBoxOdeslatKomisi.UseVisualStyleBackColor = True
        Me.CheckBoxOdeslatKomisi.Visible = False
        '
        'DGdokumentyKOMISE
        '
        Me.DGdokumentyKOMISE.AllowUserToAddRows = False
        Me.DGdokumentyKOMISE.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGdokumentyKOMISE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGdokumentyKOMISE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGdokumentyKOMISE.BackgroundColor = System.Drawing.Color.White
        Me.DGdokumentyKOMISE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGdokumentyKOMISE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGdokumentyKOMISE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.DGdokumentyKOMISE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DGdokumentyKOMISE.Location = New System.Drawing.Point(5, 279)
        Me.DGdokumentyKOMISE.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.DGdokumentyKOMISE.Name = "DGdokumentyKOMISE"
        Me.DGdokumentyKOMISE.ReadOnly = True
        Me.DGdokumentyKOMISE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGdokumentyKOMISE.Size = New System.Drawing.Size(980, 97)
        Me.DGdokumentyKOMISE.TabIndex = 36
        Me.DGdokumentyKOMISE.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "KOMISE | A"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 112
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "B"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 44
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "C"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 45
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "D"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 46
        '
        'ButtonOtevritGridVExcelu
        '
        Me.ButtonOtevritGridVExcelu.BackColor = System.Drawing.Color.Lime
        Me.ButtonOtevritGridVExcelu.ImageList = Me.ImageList2
        Me.ButtonOtevritGridVExcelu.Location = New System.Drawing.Point(8, 156)
        Me.ButtonOtevritGridVExcelu.Name = "ButtonOtevritGridVExcelu"
        Me.ButtonOtevritGridVExcelu.Size = New System.Drawing.Size(39, 26)
        Me.ButtonOtevritGridVExcelu.TabIndex = 35
        Me.ButtonOtevritGridVExcelu.Text = ".."
        Me.ButtonOtevritGridVExcelu.UseVisualStyleBackColor = False
        '
        'PanelKonfigurace
        '
        Me.PanelKonfigurace.Controls.Add(Me.PanelPaymentMethod)
        Me.PanelKonfigurace.Controls.Add(Me.ButtonOpenHistoryFolder)
        Me.PanelKonfigurace.Controls.Add(Me.LabelPocetPolozek)
        Me.PanelKonfigurace.Controls.Add(Me.ButtonUploadOrderFile)
        Me.PanelKonfigurace.Controls.Add(Me.CheckBoxCheckAvailability)
        Me.PanelKonfigurace.Controls.Add(Me.CheckBoxCena)
        Me.PanelKonfigurace.Controls.Add(Me.LabelOrderInfo)
        Me.PanelKonfigurace.Controls.Add(Me.ButtonCreateOrderFile)
        Me.PanelKonfigurace.Controls.Add(Me.TextBoxPoznamka)
        Me.PanelKonfigurace.Controls.Add(Me.RadioButtonITEM)
        Me.PanelKonfigurace.Controls.Add(Me.RadioButtonEAN)
        Me.PanelKonfigurace.Controls.Add(Me.CheckBoxPrvniRadekZahlavi)
        Me.PanelKonfigurace.Controls.Add(Me.LabelEAN)
        Me.PanelKonfigurace.Controls.Add(Me.ComboBoxEAN)
        Me.PanelKonfigurace.Controls.Add(Me.LabelPIECES)
        Me.PanelKonfigurace.Controls.Add(Me.ComboBoxPIECES)
        Me.PanelKonfigurace.Controls.Add(Me.LabelPRICE)
        Me.PanelKonfigurace.Controls.Add(Me.ComboBoxPRICE)
        Me.PanelKonfigurace.Controls.Add(Me.LabelDefineCol)
        Me.PanelKonfigurace.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelKonfigurace.Location = New System.Drawing.Point(5, 5)
        Me.PanelKonfigurace.Name = "PanelKonfigurace"
        Me.PanelKonfigurace.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelKonfigurace.Size = New System.Drawing.Size(980, 148)
        Me.PanelKonfigurace.TabIndex = 0
        '
        'PanelPaymentMethod
        '
        Me.PanelPaymentMethod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPaymentMethod.Controls.Add(Me.RadioButtonBankTransfer)
        Me.PanelPaymentMethod.Controls.Add(Me.RadioButtonCashOnDelivery)
        Me.PanelPaymentMethod.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelPaymentMethod.Location = New System.Drawing.Point(740, 43)
        Me.PanelPaymentMethod.Name = "PanelPaymentMethod"
        Me.PanelPaymentMethod.Size = New System.Drawing.Size(229, 22)
        Me.PanelPaymentMethod.TabIndex = 45
        '
        'RadioButtonBankTransfer
        '
        Me.RadioButtonBankTransfer.AutoSize = True
        Me.RadioButtonBankTransfer.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadioButtonBankTransfer.ForeColor = System.Drawing.Color.Green
        Me.RadioButtonBankTransfer.Location = New System.Drawing.Point(0, 0)
        Me.RadioButtonBankTransfer.Name = "RadioButtonBankTransfer"
        Me.RadioButtonBankTransfer.Size = New System.Drawing.Size(102, 22)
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
        Me.RadioButtonCashOnDelivery.Location = New System.Drawing.Point(107, 0)
        Me.RadioButtonCashOnDelivery.Name = "RadioButtonCashOnDelivery"
        Me.RadioButtonCashOnDelivery.Size = New System.Drawing.Size(122, 22)
        Me.RadioButtonCashOnDelivery.TabIndex = 1
        Me.RadioButtonCashOnDelivery.Text = "Cash on delivery"
        Me.RadioButtonCashOnDelivery.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonCashOnDelivery.UseVisualStyleBackColor = True
        '
        'ButtonOpenHistoryFolder
        '
        Me.ButtonOpenHistoryFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOpenHistoryFolder.BackColor = System.Drawing.Color.Lime
        Me.ButtonOpenHistoryFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOpenHistoryFolder.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonOpenHistoryFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonOpenHistoryFolder.ImageKey = "icons8-time-machine-52.png"
        Me.ButtonOpenHistoryFolder.ImageList = Me.ImageList2
        Me.ButtonOpenHistoryFolder.Location = New System.Drawing.Point(735, 105)
        Me.ButtonOpenHistoryFolder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonOpenHistoryFolder.Name = "ButtonOpenHistoryFolder"
        Me.ButtonOpenHistoryFolder.Size = New System.Drawing.Size(240, 37)
        Me.ButtonOpenHistoryFolder.TabIndex = 44
        Me.ButtonOpenHistoryFolder.Text = "OPEN ORDERS HISTORY"
        Me.ButtonOpenHistoryFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonOpenHistoryFolder.UseVisualStyleBackColor = False
        '
        'LabelPocetPolozek
        '
        Me.LabelPocetPolozek.AutoSize = True
        Me.LabelPocetPolozek.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelPocetPolozek.Location = New System.Drawing.Point(5, 105)
        Me.LabelPocetPolozek.Name = "LabelPocetPolozek"
        Me.LabelPocetPolozek.Size = New System.Drawing.Size(16, 15)
        Me.LabelPocetPolozek.TabIndex = 43
        Me.LabelPocetPolozek.Text = "..."
        '
        'ButtonUploadOrderFile
        '
        Me.ButtonUploadOrderFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUploadOrderFile.BackColor = System.Drawing.Color.Lime
        Me.ButtonUploadOrderFile.Enabled = False
        Me.ButtonUploadOrderFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUploadOrderFile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonUploadOrderFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUploadOrderFile.ImageKey = "icons8-upload-52.png"
        Me.ButtonUploadOrderFile.ImageList = Me.ImageList2
        Me.ButtonUploadOrderFile.Location = New System.Drawing.Point(735, 66)
        Me.ButtonUploadOrderFile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonUploadOrderFile.Name = "ButtonUploadOrderFile"
        Me.ButtonUploadOrderFile.Size = New System.Drawing.Size(240, 37)
        Me.ButtonUploadOrderFile.TabIndex = 41
        Me.ButtonUploadOrderFile.Text = "2, UPLOAD TO DORBERIA"
        Me.ButtonUploadOrderFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUploadOrderFile.UseVisualStyleBackColor = False
        '
        'CheckBoxCheckAvailability
        '
        Me.CheckBoxCheckAvailability.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxCheckAvailability.AutoSize = True
        Me.CheckBoxCheckAvailability.Checked = True
        Me.CheckBoxCheckAvailability.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxCheckAvailability.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxCheckAvailability.ForeColor = System.Drawing.Color.Gray
        Me.CheckBoxCheckAvailability.Location = New System.Drawing.Point(587, 105)
        Me.CheckBoxCheckAvailability.Name = "CheckBoxCheckAvailability"
        Me.CheckBoxCheckAvailability.Size = New System.Drawing.Size(142, 19)
        Me.CheckBoxCheckAvailability.TabIndex = 40
        Me.CheckBoxCheckAvailability.TabStop = False
        Me.CheckBoxCheckAvailability.Text = "CHECK AVAILABILITY"
        Me.CheckBoxCheckAvailability.UseVisualStyleBackColor = True
        Me.CheckBoxCheckAvailability.Visible = False
        '
        'CheckBoxCena
        '
        Me.CheckBoxCena.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxCena.AutoSize = True
        Me.CheckBoxCena.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxCena.ForeColor = System.Drawing.Color.Gray
        Me.CheckBoxCena.Location = New System.Drawing.Point(347, 105)
        Me.CheckBoxCena.Name = "CheckBoxCena"
        Me.CheckBoxCena.Size = New System.Drawing.Size(195, 19)
        Me.CheckBoxCena.TabIndex = 40
        Me.CheckBoxCena.TabStop = False
        Me.CheckBoxCena.Text = "USE PRICES FROM ORDER FILE"
        Me.CheckBoxCena.UseVisualStyleBackColor = True
        Me.CheckBoxCena.Visible = False
        '
        'LabelOrderInfo
        '
        Me.LabelOrderInfo.ForeColor = System.Drawing.Color.Gray
        Me.LabelOrderInfo.Location = New System.Drawing.Point(97, 52)
        Me.LabelOrderInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelOrderInfo.Name = "LabelOrderInfo"
        Me.LabelOrderInfo.Size = New System.Drawing.Size(150, 32)
        Me.LabelOrderInfo.TabIndex = 1
        Me.LabelOrderInfo.Text = "Order information:"
        Me.LabelOrderInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxPoznamka
        '
        Me.TextBoxPoznamka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPoznamka.Location = New System.Drawing.Point(272, 54)
        Me.TextBoxPoznamka.Name = "TextBoxPoznamka"
        Me.TextBoxPoznamka.Size = New System.Drawing.Size(454, 29)
        Me.TextBoxPoznamka.TabIndex = 0
        '
        'RadioButtonITEM
        '
        Me.RadioButtonITEM.AutoSize = True
        Me.RadioButtonITEM.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButtonITEM.ForeColor = System.Drawing.Color.Gray
        Me.RadioButtonITEM.Location = New System.Drawing.Point(13, 54)
        Me.RadioButtonITEM.Name = "RadioButtonITEM"
        Me.RadioButtonITEM.Size = New System.Drawing.Size(75, 29)
        Me.RadioButtonITEM.TabIndex = 0
        Me.RadioButtonITEM.Text = "ITEM"
        Me.RadioButtonITEM.UseVisualStyleBackColor = True
        '
        'RadioButtonEAN
        '
        Me.RadioButtonEAN.AutoSize = True
        Me.RadioButtonEAN.Checked = True
        Me.RadioButtonEAN.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButtonEAN.ForeColor = System.Drawing.Color.Gray
        Me.RadioButtonEAN.Location = New System.Drawing.Point(13, 13)
        Me.RadioButtonEAN.Name = "RadioButtonEAN"
        Me.RadioButtonEAN.Size = New System.Drawing.Size(68, 29)
        Me.RadioButtonEAN.TabIndex = 0
        Me.RadioButtonEAN.TabStop = True
        Me.RadioButtonEAN.Text = "EAN"
        Me.RadioButtonEAN.UseVisualStyleBackColor = True
        '
        'CheckBoxPrvniRadekZahlavi
        '
        Me.CheckBoxPrvniRadekZahlavi.AutoSize = True
        Me.CheckBoxPrvniRadekZahlavi.Checked = True
        Me.CheckBoxPrvniRadekZahlavi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPrvniRadekZahlavi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxPrvniRadekZahlavi.ForeColor = System.Drawing.Color.Gray
        Me.CheckBoxPrvniRadekZahlavi.Location = New System.Drawing.Point(101, 105)
        Me.CheckBoxPrvniRadekZahlavi.Name = "CheckBoxPrvniRadekZahlavi"
        Me.CheckBoxPrvniRadekZahlavi.Size = New System.Drawing.Size(201, 19)
        Me.CheckBoxPrvniRadekZahlavi.TabIndex = 39
        Me.CheckBoxPrvniRadekZahlavi.TabStop = False
        Me.CheckBoxPrvniRadekZahlavi.Text = "FIRST ROW CONTAINS HEADER"
        Me.CheckBoxPrvniRadekZahlavi.UseVisualStyleBackColor = True
        '
        'LabelDefineCol
        '
        Me.LabelDefineCol.ForeColor = System.Drawing.Color.Gray
        Me.LabelDefineCol.Location = New System.Drawing.Point(97, 11)
        Me.LabelDefineCol.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelDefineCol.Name = "LabelDefineCol"
        Me.LabelDefineCol.Size = New System.Drawing.Size(150, 32)
        Me.LabelDefineCol.TabIndex = 12
        Me.LabelDefineCol.Text = "Define columns for:"
        Me.LabelDefineCol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelAmazon
        '
        Me.PanelAmazon.Controls.Add(Me.LabelAmazonSoubor)
        Me.PanelAmazon.Controls.Add(Me.LabelVydejkaSoubor)
        Me.PanelAmazon.Controls.Add(Me.Label1)
        Me.PanelAmazon.Controls.Add(Me.Label2)
        Me.PanelAmazon.Controls.Add(Me.ButtonAmazon)
        Me.PanelAmazon.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAmazon.Location = New System.Drawing.Point(5, 5)
        Me.PanelAmazon.Name = "PanelAmazon"
        Me.PanelAmazon.Size = New System.Drawing.Size(998, 58)
        Me.PanelAmazon.TabIndex = 35
        Me.PanelAmazon.Visible = False
        '
        'LabelAmazonSoubor
        '
        Me.LabelAmazonSoubor.AutoSize = True
        Me.LabelAmazonSoubor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelAmazonSoubor.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelAmazonSoubor.Location = New System.Drawing.Point(164, 31)
        Me.LabelAmazonSoubor.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelAmazonSoubor.Name = "LabelAmazonSoubor"
        Me.LabelAmazonSoubor.Size = New System.Drawing.Size(22, 21)
        Me.LabelAmazonSoubor.TabIndex = 49
        Me.LabelAmazonSoubor.Text = "..."
        Me.LabelAmazonSoubor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelVydejkaSoubor
        '
        Me.LabelVydejkaSoubor.AutoSize = True
        Me.LabelVydejkaSoubor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelVydejkaSoubor.ForeColor = System.Drawing.Color.Green
        Me.LabelVydejkaSoubor.Location = New System.Drawing.Point(164, 3)
        Me.LabelVydejkaSoubor.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelVydejkaSoubor.Name = "LabelVydejkaSoubor"
        Me.LabelVydejkaSoubor.Size = New System.Drawing.Size(22, 21)
        Me.LabelVydejkaSoubor.TabIndex = 50
        Me.LabelVydejkaSoubor.Text = "..."
        Me.LabelVydejkaSoubor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(4, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 21)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "AMAZON shipment:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(33, 3)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 21)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "DORBERIA výdejka:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonAmazon
        '
        Me.ButtonAmazon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAmazon.BackColor = System.Drawing.Color.Lime
        Me.ButtonAmazon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAmazon.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonAmazon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAmazon.ImageKey = "amazon.png"
        Me.ButtonAmazon.ImageList = Me.ImageList2
        Me.ButtonAmazon.Location = New System.Drawing.Point(732, 5)
        Me.ButtonAmazon.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonAmazon.Name = "ButtonAmazon"
        Me.ButtonAmazon.Size = New System.Drawing.Size(260, 47)
        Me.ButtonAmazon.TabIndex = 46
        Me.ButtonAmazon.Text = "AMAZON"
        Me.ButtonAmazon.UseVisualStyleBackColor = False
        '
        'StatusStrip2
        '
        Me.StatusStrip2.AutoSize = False
        Me.StatusStrip2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonDetail, Me.ToolStripStatusLabelPartner, Me.LabelOdberatel, Me.ToolStripStatusLabelCode, Me.LabelKlicOdb, Me.ToolStripStatusLabelPriceCode, Me.LabelKodCeny, Me.ToolStripStatusLabelStock, Me.DropDownButtonSklad, Me.ToolStripStatusLabelOrderType, Me.DropDownButtonTypObjednavky, Me.LabelVIP, Me.LabelKomise, Me.LabelSleva, Me.ToolStripStatusLabelOrderFile, Me.ToolStripStatusLabelExcelObjednavka, Me.ToolStripStatusLabelMezera, Me.ToolStripStatusLabelReloadFile})
        Me.StatusStrip2.Location = New System.Drawing.Point(5, 524)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(998, 32)
        Me.StatusStrip2.TabIndex = 39
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ButtonDetail
        '
        Me.ButtonDetail.AutoSize = False
        Me.ButtonDetail.AutoToolTip = False
        Me.ButtonDetail.BackColor = System.Drawing.Color.Silver
        Me.ButtonDetail.ForeColor = System.Drawing.Color.White
        Me.ButtonDetail.Image = My.Resources.Resources.icons8_user_menu_male_24
        Me.ButtonDetail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonDetail.Name = "ButtonDetail"
        Me.ButtonDetail.ShowDropDownArrow = False
        Me.ButtonDetail.Size = New System.Drawing.Size(77, 30)
        Me.ButtonDetail.Text = "Detail"
        Me.ButtonDetail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'ToolStripStatusLabelOrderFile
        '
        Me.ToolStripStatusLabelOrderFile.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelOrderFile.Name = "ToolStripStatusLabelOrderFile"
        Me.ToolStripStatusLabelOrderFile.Size = New System.Drawing.Size(79, 27)
        Me.ToolStripStatusLabelOrderFile.Text = "Order file:"
        '
        'ToolStripStatusLabelExcelObjednavka
        '
        Me.ToolStripStatusLabelExcelObjednavka.BackColor = System.Drawing.Color.Lime
        Me.ToolStripStatusLabelExcelObjednavka.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabelExcelObjednavka.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabelExcelObjednavka.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabelExcelObjednavka.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabelExcelObjednavka.IsLink = True
        Me.ToolStripStatusLabelExcelObjednavka.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.ToolStripStatusLabelExcelObjednavka.LinkColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabelExcelObjednavka.Name = "ToolStripStatusLabelExcelObjednavka"
        Me.ToolStripStatusLabelExcelObjednavka.Size = New System.Drawing.Size(26, 27)
        Me.ToolStripStatusLabelExcelObjednavka.Text = "..."
        '
        'ToolStripStatusLabelMezera
        '
        Me.ToolStripStatusLabelMezera.AutoSize = False
        Me.ToolStripStatusLabelMezera.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripStatusLabelMezera.Name = "ToolStripStatusLabelMezera"
        Me.ToolStripStatusLabelMezera.Size = New System.Drawing.Size(6, 27)
        Me.ToolStripStatusLabelMezera.Text = "   "
        '
        'ToolStripStatusLabelReloadFile
        '
        Me.ToolStripStatusLabelReloadFile.ActiveLinkColor = System.Drawing.Color.Green
        Me.ToolStripStatusLabelReloadFile.BackColor = System.Drawing.Color.Lime
        Me.ToolStripStatusLabelReloadFile.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabelReloadFile.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabelReloadFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabelReloadFile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelReloadFile.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabelReloadFile.IsLink = True
        Me.ToolStripStatusLabelReloadFile.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.ToolStripStatusLabelReloadFile.LinkColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabelReloadFile.Name = "ToolStripStatusLabelReloadFile"
        Me.ToolStripStatusLabelReloadFile.Size = New System.Drawing.Size(110, 27)
        Me.ToolStripStatusLabelReloadFile.Text = "RELOAD FILE"
        Me.ToolStripStatusLabelReloadFile.ToolTipText = "Reload actually selected order file"
        Me.ToolStripStatusLabelReloadFile.VisitedLinkColor = System.Drawing.Color.Black
        '
        'ProgressBar
        '
        Me.ProgressBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar.Location = New System.Drawing.Point(5, 500)
        Me.ProgressBar.Maximum = 4
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(998, 8)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.TabIndex = 40
        '
        'LabelInfo
        '
        Me.LabelInfo.BackColor = System.Drawing.Color.White
        Me.LabelInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelInfo.ForeColor = System.Drawing.Color.Gray
        Me.LabelInfo.Location = New System.Drawing.Point(5, 508)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Size = New System.Drawing.Size(998, 16)
        Me.LabelInfo.TabIndex = 41
        Me.LabelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxRozkladKomiseFakturace
        '
        Me.CheckBoxRozkladKomiseFakturace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxRozkladKomiseFakturace.AutoSize = True
        Me.CheckBoxRozkladKomiseFakturace.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxRozkladKomiseFakturace.Location = New System.Drawing.Point(988, 510)
        Me.CheckBoxRozkladKomiseFakturace.Name = "CheckBoxRozkladKomiseFakturace"
        Me.CheckBoxRozkladKomiseFakturace.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxRozkladKomiseFakturace.TabIndex = 42
        Me.CheckBoxRozkladKomiseFakturace.UseVisualStyleBackColor = True
        Me.CheckBoxRozkladKomiseFakturace.Visible = False
        '
        'FormOrderUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 561)
        Me.Controls.Add(Me.CheckBoxRozkladKomiseFakturace)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelAmazon)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LabelInfo)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormOrderUpload"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ORDER UPLOAD - SeltaLio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGdokumenty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanelFolderPlusFile.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DGdokumentyNEKOMISE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGdokumentyKOMISE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelKonfigurace.ResumeLayout(False)
        Me.PanelKonfigurace.PerformLayout()
        Me.PanelPaymentMethod.ResumeLayout(False)
        Me.PanelPaymentMethod.PerformLayout()
        Me.PanelAmazon.ResumeLayout(False)
        Me.PanelAmazon.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
