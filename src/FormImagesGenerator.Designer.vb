<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormImagesGenerator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormImagesGenerator))
        Me.TreeViewCategory = New System.Windows.Forms.TreeView()
        Me.ImageList16 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelCategory = New System.Windows.Forms.Panel()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LabelSelected2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelCategory = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelSeason = New System.Windows.Forms.Panel()
        Me.TreeViewSeason = New System.Windows.Forms.TreeView()
        Me.LabelSeason = New System.Windows.Forms.Label()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.LabelSelected3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelSeason = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ListViewAll = New System.Windows.Forms.ListView()
        Me.ColumnHeaderItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderCategory = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderSeason = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageListItems = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.ListViewFilter = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LabelItems = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LinkLabelHTMLfile = New System.Windows.Forms.LinkLabel()
        Me.ButtonExportAll = New System.Windows.Forms.Button()
        Me.ImageList32 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonExportSelected = New System.Windows.Forms.Button()
        Me.StatusStrip4 = New System.Windows.Forms.StatusStrip()
        Me.LabelFilter1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelFilter3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelFilter1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelFilter2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainerHlavni = New System.Windows.Forms.SplitContainer()
        Me.PanelStyle = New System.Windows.Forms.Panel()
        Me.TreeViewModel = New System.Windows.Forms.TreeView()
        Me.PanelStyleSearch = New System.Windows.Forms.Panel()
        Me.TextBoxStyle = New System.Windows.Forms.TextBox()
        Me.PictureBoxStyleSearch = New System.Windows.Forms.PictureBox()
        Me.LabelStyle = New System.Windows.Forms.Label()
        Me.StatusStrip5 = New System.Windows.Forms.StatusStrip()
        Me.LabelSelected1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelModel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PanelCategory.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelSeason.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.StatusStrip4.SuspendLayout()
        CType(Me.SplitContainerHlavni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerHlavni.Panel1.SuspendLayout()
        Me.SplitContainerHlavni.Panel2.SuspendLayout()
        Me.SplitContainerHlavni.SuspendLayout()
        Me.PanelStyle.SuspendLayout()
        Me.PanelStyleSearch.SuspendLayout()
        CType(Me.PictureBoxStyleSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeViewCategory
        '
        Me.TreeViewCategory.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewCategory.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewCategory.HotTracking = True
        Me.TreeViewCategory.ImageIndex = 2
        Me.TreeViewCategory.ImageList = Me.ImageList16
        Me.TreeViewCategory.Indent = 24
        Me.TreeViewCategory.ItemHeight = 24
        Me.TreeViewCategory.Location = New System.Drawing.Point(3, 28)
        Me.TreeViewCategory.Name = "TreeViewCategory"
        Me.TreeViewCategory.PathSeparator = "/"
        Me.TreeViewCategory.SelectedImageIndex = 2
        Me.TreeViewCategory.Size = New System.Drawing.Size(206, 143)
        Me.TreeViewCategory.TabIndex = 0
        '
        'ImageList16
        '
        Me.ImageList16.ImageStream = CType(resources.GetObject("ImageList16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList16.Images.SetKeyName(0, "16_winter2.png")
        Me.ImageList16.Images.SetKeyName(1, "16_summer2.png")
        Me.ImageList16.Images.SetKeyName(2, "16_t-shirt.png")
        Me.ImageList16.Images.SetKeyName(3, "16_all.png")
        Me.ImageList16.Images.SetKeyName(4, "32_zpracovat.png")
        '
        'PanelCategory
        '
        Me.PanelCategory.BackColor = System.Drawing.Color.White
        Me.PanelCategory.Controls.Add(Me.TreeViewCategory)
        Me.PanelCategory.Controls.Add(Me.LabelCategory)
        Me.PanelCategory.Controls.Add(Me.StatusStrip1)
        Me.PanelCategory.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelCategory.Location = New System.Drawing.Point(3, 250)
        Me.PanelCategory.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelCategory.Name = "PanelCategory"
        Me.PanelCategory.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelCategory.Size = New System.Drawing.Size(212, 222)
        Me.PanelCategory.TabIndex = 1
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
        Me.LabelCategory.Size = New System.Drawing.Size(206, 25)
        Me.LabelCategory.TabIndex = 6
        Me.LabelCategory.Text = "Category"
        Me.LabelCategory.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.White
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelSelected2, Me.ToolStripStatusLabelCategory})
        Me.StatusStrip1.Location = New System.Drawing.Point(3, 171)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(206, 48)
        Me.StatusStrip1.TabIndex = 29
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LabelSelected2
        '
        Me.LabelSelected2.ForeColor = System.Drawing.Color.Gray
        Me.LabelSelected2.Name = "LabelSelected2"
        Me.LabelSelected2.Size = New System.Drawing.Size(71, 43)
        Me.LabelSelected2.Text = "Selected:"
        '
        'ToolStripStatusLabelCategory
        '
        Me.ToolStripStatusLabelCategory.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelCategory.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelCategory.Name = "ToolStripStatusLabelCategory"
        Me.ToolStripStatusLabelCategory.Size = New System.Drawing.Size(17, 43)
        Me.ToolStripStatusLabelCategory.Text = "?"
        '
        'PanelSeason
        '
        Me.PanelSeason.BackColor = System.Drawing.Color.White
        Me.PanelSeason.Controls.Add(Me.TreeViewSeason)
        Me.PanelSeason.Controls.Add(Me.LabelSeason)
        Me.PanelSeason.Controls.Add(Me.StatusStrip2)
        Me.PanelSeason.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelSeason.Location = New System.Drawing.Point(3, 478)
        Me.PanelSeason.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelSeason.Name = "PanelSeason"
        Me.PanelSeason.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelSeason.Size = New System.Drawing.Size(212, 222)
        Me.PanelSeason.TabIndex = 2
        '
        'TreeViewSeason
        '
        Me.TreeViewSeason.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewSeason.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewSeason.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewSeason.ImageIndex = 0
        Me.TreeViewSeason.ImageList = Me.ImageList16
        Me.TreeViewSeason.Indent = 24
        Me.TreeViewSeason.ItemHeight = 24
        Me.TreeViewSeason.Location = New System.Drawing.Point(3, 28)
        Me.TreeViewSeason.Name = "TreeViewSeason"
        Me.TreeViewSeason.PathSeparator = "/"
        Me.TreeViewSeason.SelectedImageIndex = 0
        Me.TreeViewSeason.Size = New System.Drawing.Size(206, 143)
        Me.TreeViewSeason.TabIndex = 0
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
        Me.LabelSeason.Size = New System.Drawing.Size(206, 25)
        Me.LabelSeason.TabIndex = 6
        Me.LabelSeason.Text = "Season"
        Me.LabelSeason.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip2
        '
        Me.StatusStrip2.AutoSize = False
        Me.StatusStrip2.BackColor = System.Drawing.Color.White
        Me.StatusStrip2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelSelected3, Me.ToolStripStatusLabelSeason})
        Me.StatusStrip2.Location = New System.Drawing.Point(3, 171)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(206, 48)
        Me.StatusStrip2.TabIndex = 29
        Me.StatusStrip2.Text = "StatusStrip1"
        '
        'LabelSelected3
        '
        Me.LabelSelected3.ForeColor = System.Drawing.Color.Gray
        Me.LabelSelected3.Name = "LabelSelected3"
        Me.LabelSelected3.Size = New System.Drawing.Size(71, 43)
        Me.LabelSelected3.Text = "Selected:"
        '
        'ToolStripStatusLabelSeason
        '
        Me.ToolStripStatusLabelSeason.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelSeason.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelSeason.Name = "ToolStripStatusLabelSeason"
        Me.ToolStripStatusLabelSeason.Size = New System.Drawing.Size(17, 43)
        Me.ToolStripStatusLabelSeason.Text = "?"
        '
        'ListViewAll
        '
        Me.ListViewAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderItem, Me.ColumnHeaderCategory, Me.ColumnHeaderSeason, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader8})
        Me.ListViewAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListViewAll.FullRowSelect = True
        Me.ListViewAll.GridLines = True
        Me.ListViewAll.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListViewAll.HideSelection = False
        Me.ListViewAll.Location = New System.Drawing.Point(565, 103)
        Me.ListViewAll.Margin = New System.Windows.Forms.Padding(0)
        Me.ListViewAll.Name = "ListViewAll"
        Me.ListViewAll.Size = New System.Drawing.Size(273, 72)
        Me.ListViewAll.SmallImageList = Me.ImageListItems
        Me.ListViewAll.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListViewAll.TabIndex = 31
        Me.ListViewAll.UseCompatibleStateImageBehavior = False
        Me.ListViewAll.View = System.Windows.Forms.View.Details
        Me.ListViewAll.Visible = False
        '
        'ColumnHeaderItem
        '
        Me.ColumnHeaderItem.Text = "Item"
        Me.ColumnHeaderItem.Width = 200
        '
        'ColumnHeaderCategory
        '
        Me.ColumnHeaderCategory.Text = "Category"
        Me.ColumnHeaderCategory.Width = 220
        '
        'ColumnHeaderSeason
        '
        Me.ColumnHeaderSeason.Text = "Season"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Title"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Popis"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Fotky"
        '
        'ImageListItems
        '
        Me.ImageListItems.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListItems.ImageSize = New System.Drawing.Size(28, 32)
        Me.ImageListItems.TransparentColor = System.Drawing.Color.Transparent
        '
        'LabelInfo
        '
        Me.LabelInfo.BackColor = System.Drawing.Color.White
        Me.LabelInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelInfo.ForeColor = System.Drawing.Color.Gray
        Me.LabelInfo.Location = New System.Drawing.Point(0, 715)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Size = New System.Drawing.Size(1349, 14)
        Me.LabelInfo.TabIndex = 43
        Me.LabelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar
        '
        Me.ProgressBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar.Location = New System.Drawing.Point(0, 707)
        Me.ProgressBar.Maximum = 4
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(1349, 8)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.TabIndex = 42
        '
        'ListViewFilter
        '
        Me.ListViewFilter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListViewFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListViewFilter.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.ListViewFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewFilter.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListViewFilter.FullRowSelect = True
        Me.ListViewFilter.GridLines = True
        Me.ListViewFilter.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListViewFilter.HideSelection = False
        Me.ListViewFilter.Location = New System.Drawing.Point(3, 28)
        Me.ListViewFilter.Name = "ListViewFilter"
        Me.ListViewFilter.Size = New System.Drawing.Size(1107, 618)
        Me.ListViewFilter.SmallImageList = Me.ImageListItems
        Me.ListViewFilter.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListViewFilter.TabIndex = 44
        Me.ListViewFilter.UseCompatibleStateImageBehavior = False
        Me.ListViewFilter.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Item"
        Me.ColumnHeader3.Width = 200
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Category"
        Me.ColumnHeader4.Width = 222
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Season"
        Me.ColumnHeader5.Width = 222
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Title"
        Me.ColumnHeader6.Width = 200
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Description"
        Me.ColumnHeader7.Width = 333
        '
        'LabelItems
        '
        Me.LabelItems.BackColor = System.Drawing.Color.Gray
        Me.LabelItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelItems.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelItems.ForeColor = System.Drawing.Color.White
        Me.LabelItems.Location = New System.Drawing.Point(3, 3)
        Me.LabelItems.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelItems.Name = "LabelItems"
        Me.LabelItems.Size = New System.Drawing.Size(1107, 25)
        Me.LabelItems.TabIndex = 45
        Me.LabelItems.Text = "Items"
        Me.LabelItems.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.LinkLabelHTMLfile)
        Me.Panel5.Controls.Add(Me.ButtonExportAll)
        Me.Panel5.Controls.Add(Me.ListViewAll)
        Me.Panel5.Controls.Add(Me.ButtonExportSelected)
        Me.Panel5.Controls.Add(Me.ListViewFilter)
        Me.Panel5.Controls.Add(Me.StatusStrip4)
        Me.Panel5.Controls.Add(Me.LabelItems)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel5.Size = New System.Drawing.Size(1113, 697)
        Me.Panel5.TabIndex = 46
        '
        'LinkLabelHTMLfile
        '
        Me.LinkLabelHTMLfile.AutoSize = True
        Me.LinkLabelHTMLfile.BackColor = System.Drawing.Color.Gray
        Me.LinkLabelHTMLfile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LinkLabelHTMLfile.ForeColor = System.Drawing.Color.White
        Me.LinkLabelHTMLfile.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabelHTMLfile.LinkColor = System.Drawing.Color.Lime
        Me.LinkLabelHTMLfile.Location = New System.Drawing.Point(7, 5)
        Me.LinkLabelHTMLfile.Name = "LinkLabelHTMLfile"
        Me.LinkLabelHTMLfile.Size = New System.Drawing.Size(14, 21)
        Me.LinkLabelHTMLfile.TabIndex = 50
        Me.LinkLabelHTMLfile.TabStop = True
        Me.LinkLabelHTMLfile.Tag = ""
        Me.LinkLabelHTMLfile.Text = "."
        '
        'ButtonExportAll
        '
        Me.ButtonExportAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExportAll.BackColor = System.Drawing.Color.Lime
        Me.ButtonExportAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExportAll.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonExportAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExportAll.ImageKey = "icons8-list-52.png"
        Me.ButtonExportAll.ImageList = Me.ImageList32
        Me.ButtonExportAll.Location = New System.Drawing.Point(610, 648)
        Me.ButtonExportAll.Name = "ButtonExportAll"
        Me.ButtonExportAll.Size = New System.Drawing.Size(248, 44)
        Me.ButtonExportAll.TabIndex = 49
        Me.ButtonExportAll.Text = "DOWNLOAD ALL ITEMS"
        Me.ButtonExportAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExportAll.UseVisualStyleBackColor = False
        '
        'ImageList32
        '
        Me.ImageList32.ImageStream = CType(resources.GetObject("ImageList32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList32.TransparentColor = System.Drawing.Color.Lime
        Me.ImageList32.Images.SetKeyName(0, "icons8-checklist-52.png")
        Me.ImageList32.Images.SetKeyName(1, "icons8-list-52.png")
        '
        'ButtonExportSelected
        '
        Me.ButtonExportSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExportSelected.BackColor = System.Drawing.Color.Lime
        Me.ButtonExportSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExportSelected.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonExportSelected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExportSelected.ImageKey = "icons8-checklist-52.png"
        Me.ButtonExportSelected.ImageList = Me.ImageList32
        Me.ButtonExportSelected.Location = New System.Drawing.Point(862, 648)
        Me.ButtonExportSelected.Name = "ButtonExportSelected"
        Me.ButtonExportSelected.Size = New System.Drawing.Size(248, 44)
        Me.ButtonExportSelected.TabIndex = 48
        Me.ButtonExportSelected.Text = "DOWNLOAD SELECTED"
        Me.ButtonExportSelected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExportSelected.UseVisualStyleBackColor = False
        '
        'StatusStrip4
        '
        Me.StatusStrip4.AutoSize = False
        Me.StatusStrip4.BackColor = System.Drawing.Color.White
        Me.StatusStrip4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.StatusStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelFilter1, Me.ToolStripStatusLabelFilter3, Me.ToolStripStatusLabelFilter1, Me.ToolStripStatusLabelFilter2})
        Me.StatusStrip4.Location = New System.Drawing.Point(3, 646)
        Me.StatusStrip4.Name = "StatusStrip4"
        Me.StatusStrip4.Size = New System.Drawing.Size(1107, 48)
        Me.StatusStrip4.SizingGrip = False
        Me.StatusStrip4.TabIndex = 29
        Me.StatusStrip4.Text = "StatusStrip1"
        '
        'LabelFilter1
        '
        Me.LabelFilter1.ForeColor = System.Drawing.Color.Gray
        Me.LabelFilter1.Name = "LabelFilter1"
        Me.LabelFilter1.Size = New System.Drawing.Size(48, 43)
        Me.LabelFilter1.Text = "Filter:"
        '
        'ToolStripStatusLabelFilter3
        '
        Me.ToolStripStatusLabelFilter3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelFilter3.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelFilter3.Name = "ToolStripStatusLabelFilter3"
        Me.ToolStripStatusLabelFilter3.Size = New System.Drawing.Size(17, 43)
        Me.ToolStripStatusLabelFilter3.Text = "?"
        '
        'ToolStripStatusLabelFilter1
        '
        Me.ToolStripStatusLabelFilter1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelFilter1.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelFilter1.Name = "ToolStripStatusLabelFilter1"
        Me.ToolStripStatusLabelFilter1.Size = New System.Drawing.Size(17, 43)
        Me.ToolStripStatusLabelFilter1.Text = "?"
        '
        'ToolStripStatusLabelFilter2
        '
        Me.ToolStripStatusLabelFilter2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelFilter2.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelFilter2.Name = "ToolStripStatusLabelFilter2"
        Me.ToolStripStatusLabelFilter2.Size = New System.Drawing.Size(17, 43)
        Me.ToolStripStatusLabelFilter2.Text = "?"
        '
        'SplitContainerHlavni
        '
        Me.SplitContainerHlavni.BackColor = System.Drawing.Color.White
        Me.SplitContainerHlavni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainerHlavni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerHlavni.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerHlavni.Name = "SplitContainerHlavni"
        '
        'SplitContainerHlavni.Panel1
        '
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.PanelStyle)
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.Splitter2)
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.PanelCategory)
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.Splitter1)
        Me.SplitContainerHlavni.Panel1.Controls.Add(Me.PanelSeason)
        Me.SplitContainerHlavni.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'SplitContainerHlavni.Panel2
        '
        Me.SplitContainerHlavni.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainerHlavni.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainerHlavni.Size = New System.Drawing.Size(1349, 707)
        Me.SplitContainerHlavni.SplitterDistance = 222
        Me.SplitContainerHlavni.TabIndex = 47
        Me.SplitContainerHlavni.Visible = False
        '
        'PanelStyle
        '
        Me.PanelStyle.BackColor = System.Drawing.Color.White
        Me.PanelStyle.Controls.Add(Me.TreeViewModel)
        Me.PanelStyle.Controls.Add(Me.PanelStyleSearch)
        Me.PanelStyle.Controls.Add(Me.LabelStyle)
        Me.PanelStyle.Controls.Add(Me.StatusStrip5)
        Me.PanelStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelStyle.Location = New System.Drawing.Point(3, 3)
        Me.PanelStyle.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelStyle.Name = "PanelStyle"
        Me.PanelStyle.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelStyle.Size = New System.Drawing.Size(212, 241)
        Me.PanelStyle.TabIndex = 0
        '
        'TreeViewModel
        '
        Me.TreeViewModel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewModel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewModel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.TreeViewModel.HotTracking = True
        Me.TreeViewModel.ImageIndex = 0
        Me.TreeViewModel.ImageList = Me.ImageList16
        Me.TreeViewModel.Indent = 18
        Me.TreeViewModel.ItemHeight = 24
        Me.TreeViewModel.Location = New System.Drawing.Point(3, 63)
        Me.TreeViewModel.Name = "TreeViewModel"
        Me.TreeViewModel.PathSeparator = "/"
        Me.TreeViewModel.SelectedImageIndex = 0
        Me.TreeViewModel.Size = New System.Drawing.Size(206, 131)
        Me.TreeViewModel.TabIndex = 0
        Me.TreeViewModel.TabStop = False
        '
        'PanelStyleSearch
        '
        Me.PanelStyleSearch.Controls.Add(Me.TextBoxStyle)
        Me.PanelStyleSearch.Controls.Add(Me.PictureBoxStyleSearch)
        Me.PanelStyleSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStyleSearch.Location = New System.Drawing.Point(3, 28)
        Me.PanelStyleSearch.Name = "PanelStyleSearch"
        Me.PanelStyleSearch.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelStyleSearch.Size = New System.Drawing.Size(206, 35)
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
        Me.TextBoxStyle.Size = New System.Drawing.Size(171, 29)
        Me.TextBoxStyle.TabIndex = 0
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
        Me.LabelStyle.Size = New System.Drawing.Size(206, 25)
        Me.LabelStyle.TabIndex = 6
        Me.LabelStyle.Text = "Model"
        Me.LabelStyle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip5
        '
        Me.StatusStrip5.AutoSize = False
        Me.StatusStrip5.BackColor = System.Drawing.Color.White
        Me.StatusStrip5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelSelected1, Me.ToolStripStatusLabelModel})
        Me.StatusStrip5.Location = New System.Drawing.Point(3, 194)
        Me.StatusStrip5.Name = "StatusStrip5"
        Me.StatusStrip5.Size = New System.Drawing.Size(206, 44)
        Me.StatusStrip5.TabIndex = 29
        Me.StatusStrip5.Text = "StatusStrip5"
        '
        'LabelSelected1
        '
        Me.LabelSelected1.ForeColor = System.Drawing.Color.Gray
        Me.LabelSelected1.Name = "LabelSelected1"
        Me.LabelSelected1.Size = New System.Drawing.Size(71, 39)
        Me.LabelSelected1.Text = "Selected:"
        '
        'ToolStripStatusLabelModel
        '
        Me.ToolStripStatusLabelModel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabelModel.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabelModel.Name = "ToolStripStatusLabelModel"
        Me.ToolStripStatusLabelModel.Size = New System.Drawing.Size(17, 39)
        Me.ToolStripStatusLabelModel.Text = "?"
        '
        'Splitter2
        '
        Me.Splitter2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(3, 244)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(212, 6)
        Me.Splitter2.TabIndex = 32
        Me.Splitter2.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(3, 472)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(212, 6)
        Me.Splitter1.TabIndex = 31
        Me.Splitter1.TabStop = False
        '
        'FormImagesGenerator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.pozadi_float
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1349, 729)
        Me.Controls.Add(Me.SplitContainerHlavni)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LabelInfo)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormImagesGenerator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DOWNLOAD IMAGES - SeltaLio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelCategory.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelSeason.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.StatusStrip4.ResumeLayout(False)
        Me.StatusStrip4.PerformLayout()
        Me.SplitContainerHlavni.Panel1.ResumeLayout(False)
        Me.SplitContainerHlavni.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerHlavni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerHlavni.ResumeLayout(False)
        Me.PanelStyle.ResumeLayout(False)
        Me.PanelStyleSearch.ResumeLayout(False)
        Me.PanelStyleSearch.PerformLayout()
        CType(Me.PictureBoxStyleSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip5.ResumeLayout(False)
        Me.StatusStrip5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeViewCategory As System.Windows.Forms.TreeView
    Friend WithEvents ImageList16 As System.Windows.Forms.ImageList
    Friend WithEvents PanelCategory As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelCategory As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents PanelSeason As System.Windows.Forms.Panel
    Friend WithEvents TreeViewSeason As System.Windows.Forms.TreeView
    Friend WithEvents LabelSeason As System.Windows.Forms.Label
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelSeason As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LabelSelected2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LabelSelected3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ListViewAll As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents LabelInfo As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ColumnHeaderSeason As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewFilter As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LabelItems As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip4 As System.Windows.Forms.StatusStrip
    Friend WithEvents LabelFilter1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelFilter2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SplitContainerHlavni As System.Windows.Forms.SplitContainer
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ToolStripStatusLabelFilter1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButtonExportSelected As System.Windows.Forms.Button
    Friend WithEvents ImageList32 As System.Windows.Forms.ImageList
    Friend WithEvents ButtonExportAll As System.Windows.Forms.Button
    Friend WithEvents LinkLabelHTMLfile As System.Windows.Forms.LinkLabel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents PanelStyle As System.Windows.Forms.Panel
    Friend WithEvents TreeViewModel As System.Windows.Forms.TreeView
    Friend WithEvents PanelStyleSearch As System.Windows.Forms.Panel
    Friend WithEvents TextBoxStyle As System.Windows.Forms.TextBox
    Friend WithEvents PictureBoxStyleSearch As System.Windows.Forms.PictureBox
    Friend WithEvents LabelStyle As System.Windows.Forms.Label
    Friend WithEvents StatusStrip5 As System.Windows.Forms.StatusStrip
    Friend WithEvents LabelSelected1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelModel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelFilter3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImageListItems As System.Windows.Forms.ImageList
End Class
