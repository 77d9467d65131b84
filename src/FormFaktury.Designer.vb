<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFaktury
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormFaktury))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStripDealerInfo = New System.Windows.Forms.StatusStrip()
        Me.LabelCustName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelCustomerName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelUnpaidInvoices = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelNumber = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LabelSUM = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelFakturyDole = New System.Windows.Forms.Panel()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonPokracovat = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonAktualizovat = New System.Windows.Forms.Button()
        Me.DGInvoices = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckBoxDealerVersion = New System.Windows.Forms.CheckBox()
        Me.StatusStripDealerInfo.SuspendLayout()
        Me.PanelFakturyDole.SuspendLayout()
        CType(Me.DGInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStripDealerInfo
        '
        Me.StatusStripDealerInfo.AutoSize = False
        Me.StatusStripDealerInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStripDealerInfo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusStripDealerInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelCustName, Me.LabelCustomerName, Me.LabelUnpaidInvoices, Me.LabelNumber, Me.ToolStripStatusLabel4, Me.LabelSUM})
        Me.StatusStripDealerInfo.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripDealerInfo.Location = New System.Drawing.Point(0, 0)
        Me.StatusStripDealerInfo.Name = "StatusStripDealerInfo"
        Me.StatusStripDealerInfo.Size = New System.Drawing.Size(784, 32)
        Me.StatusStripDealerInfo.SizingGrip = False
        Me.StatusStripDealerInfo.TabIndex = 41
        Me.StatusStripDealerInfo.Text = "StatusStrip2"
        '
        'LabelCustName
        '
        Me.LabelCustName.ForeColor = System.Drawing.Color.Gray
        Me.LabelCustName.Name = "LabelCustName"
        Me.LabelCustName.Size = New System.Drawing.Size(124, 21)
        Me.LabelCustName.Text = "Customer name:"
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelCustomerName.ForeColor = System.Drawing.Color.Black
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(22, 21)
        Me.LabelCustomerName.Text = "..."
        '
        'LabelUnpaidInvoices
        '
        Me.LabelUnpaidInvoices.ForeColor = System.Drawing.Color.Gray
        Me.LabelUnpaidInvoices.Name = "LabelUnpaidInvoices"
        Me.LabelUnpaidInvoices.Size = New System.Drawing.Size(201, 21)
        Me.LabelUnpaidInvoices.Text = "Unpaid Invoices - NUMBER:"
        '
        'LabelNumber
        '
        Me.LabelNumber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelNumber.ForeColor = System.Drawing.Color.Black
        Me.LabelNumber.Name = "LabelNumber"
        Me.LabelNumber.Size = New System.Drawing.Size(22, 21)
        Me.LabelNumber.Text = "..."
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(57, 21)
        Me.ToolStripStatusLabel4.Text = "SUMA:"
        '
        'LabelSUM
        '
        Me.LabelSUM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelSUM.ForeColor = System.Drawing.Color.Black
        Me.LabelSUM.Name = "LabelSUM"
        Me.LabelSUM.Size = New System.Drawing.Size(22, 21)
        Me.LabelSUM.Text = "..."
        '
        'PanelFakturyDole
        '
        Me.PanelFakturyDole.Controls.Add(Me.DateTimePicker1)
        Me.PanelFakturyDole.Controls.Add(Me.ButtonPokracovat)
        Me.PanelFakturyDole.Controls.Add(Me.ButtonAktualizovat)
        Me.PanelFakturyDole.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelFakturyDole.Location = New System.Drawing.Point(0, 461)
        Me.PanelFakturyDole.Name = "PanelFakturyDole"
        Me.PanelFakturyDole.Size = New System.Drawing.Size(784, 100)
        Me.PanelFakturyDole.TabIndex = 43
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(290, 57)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(206, 29)
        Me.DateTimePicker1.TabIndex = 45
        '
        'ButtonPokracovat
        '
        Me.ButtonPokracovat.BackColor = System.Drawing.Color.Lime
        Me.ButtonPokracovat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonPokracovat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPokracovat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPokracovat.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPokracovat.ImageKey = "icons8-tick-box-52.png"
        Me.ButtonPokracovat.ImageList = Me.ImageList2
        Me.ButtonPokracovat.Location = New System.Drawing.Point(521, 16)
        Me.ButtonPokracovat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonPokracovat.Name = "ButtonPokracovat"
        Me.ButtonPokracovat.Size = New System.Drawing.Size(250, 70)
        Me.ButtonPokracovat.TabIndex = 3
        Me.ButtonPokracovat.Text = "QUIT"
        Me.ButtonPokracovat.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPokracovat.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "icons8-tick-box-52.png")
        Me.ImageList2.Images.SetKeyName(1, "icons8-upload-52.png")
        '
        'ButtonAktualizovat
        '
        Me.ButtonAktualizovat.BackColor = System.Drawing.Color.Lime
        Me.ButtonAktualizovat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAktualizovat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAktualizovat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonAktualizovat.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonAktualizovat.ImageKey = "icons8-upload-52.png"
        Me.ButtonAktualizovat.ImageList = Me.ImageList2
        Me.ButtonAktualizovat.Location = New System.Drawing.Point(13, 16)
        Me.ButtonAktualizovat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonAktualizovat.Name = "ButtonAktualizovat"
        Me.ButtonAktualizovat.Size = New System.Drawing.Size(250, 70)
        Me.ButtonAktualizovat.TabIndex = 2
        Me.ButtonAktualizovat.Text = "UPDATE INFORMATIONS"
        Me.ButtonAktualizovat.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAktualizovat.UseVisualStyleBackColor = False
        '
        'DGInvoices
        '
        Me.DGInvoices.AllowUserToAddRows = False
        Me.DGInvoices.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGInvoices.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGInvoices.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGInvoices.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGInvoices.BackgroundColor = System.Drawing.Color.White
        Me.DGInvoices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGInvoices.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGInvoices.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGInvoices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGInvoices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.DGInvoices.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGInvoices.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGInvoices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGInvoices.GridColor = System.Drawing.SystemColors.Control
        Me.DGInvoices.Location = New System.Drawing.Point(0, 32)
        Me.DGInvoices.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.DGInvoices.Name = "DGInvoices"
        Me.DGInvoices.RowHeadersVisible = False
        Me.DGInvoices.RowHeadersWidth = 111
        Me.DGInvoices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGInvoices.Size = New System.Drawing.Size(784, 429)
        Me.DGInvoices.TabIndex = 44
        Me.DGInvoices.TabStop = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Currency"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 98
        '
        'Column2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "C2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "Paid"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 64
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "C2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.HeaderText = "Unpaid"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 85
        '
        'Column4
        '
        Me.Column4.HeaderText = "After due date"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 95
        '
        'Column5
        '
        Me.Column5.HeaderText = "Invoice No."
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 103
        '
        'Column6
        '
        Me.Column6.HeaderText = "Notes"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 76
        '
        'Column7
        '
        Me.Column7.HeaderText = "Will be paid date"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 111
        '
        'CheckBoxDealerVersion
        '
        Me.CheckBoxDealerVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxDealerVersion.AutoSize = True
        Me.CheckBoxDealerVersion.Location = New System.Drawing.Point(652, 3)
        Me.CheckBoxDealerVersion.Name = "CheckBoxDealerVersion"
        Me.CheckBoxDealerVersion.Size = New System.Drawing.Size(129, 25)
        Me.CheckBoxDealerVersion.TabIndex = 4
        Me.CheckBoxDealerVersion.TabStop = False
        Me.CheckBoxDealerVersion.Text = "Dealer version"
        Me.CheckBoxDealerVersion.UseVisualStyleBackColor = True
        Me.CheckBoxDealerVersion.Visible = False
        '
        'FormFaktury
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonPokracovat
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.CheckBoxDealerVersion)
        Me.Controls.Add(Me.DGInvoices)
        Me.Controls.Add(Me.PanelFakturyDole)
        Me.Controls.Add(Me.StatusStripDealerInfo)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormFaktury"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "List of Unpaid Invoices"
        Me.TopMost = True
        Me.StatusStripDealerInfo.ResumeLayout(False)
        Me.StatusStripDealerInfo.PerformLayout()
        Me.PanelFakturyDole.ResumeLayout(False)
        CType(Me.DGInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStripDealerInfo As StatusStrip
    Friend WithEvents LabelCustName As ToolStripStatusLabel
    Friend WithEvents LabelCustomerName As ToolStripStatusLabel
    Friend WithEvents LabelUnpaidInvoices As ToolStripStatusLabel
    Friend WithEvents LabelSUM As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents LabelNumber As ToolStripStatusLabel
    Friend WithEvents PanelFakturyDole As Panel
    Friend WithEvents ButtonAktualizovat As Button
    Friend WithEvents DGInvoices As DataGridView
    Friend WithEvents ButtonPokracovat As Button
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents CheckBoxDealerVersion As CheckBox
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
End Class
