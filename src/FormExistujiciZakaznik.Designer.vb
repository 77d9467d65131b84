<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormExistujiciZakaznik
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormExistujiciZakaznik))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonAktualizovat = New System.Windows.Forms.Button()
        Me.DGCustomers = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_Invoice_billing_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_KLIC_ODB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBoxUseTemplate = New System.Windows.Forms.CheckBox()
        Me.PanelLegenda = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonQuit = New System.Windows.Forms.Button()
        Me.ButtonOdstranit = New System.Windows.Forms.Button()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        CType(Me.DGCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelLegenda.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "32_load.png")
        Me.ImageList2.Images.SetKeyName(1, "32_save.png")
        Me.ImageList2.Images.SetKeyName(2, "32_delete.png")
        Me.ImageList2.Images.SetKeyName(3, "32_new.png")
        Me.ImageList2.Images.SetKeyName(4, "32_edit.png")
        Me.ImageList2.Images.SetKeyName(5, "32_remove.png")
        Me.ImageList2.Images.SetKeyName(6, "32_upload.png")
        '
        'ButtonAktualizovat
        '
        Me.ButtonAktualizovat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAktualizovat.BackColor = System.Drawing.Color.Lime
        Me.ButtonAktualizovat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAktualizovat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonAktualizovat.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonAktualizovat.ImageKey = "32_edit.png"
        Me.ButtonAktualizovat.ImageList = Me.ImageList2
        Me.ButtonAktualizovat.Location = New System.Drawing.Point(10, 25)
        Me.ButtonAktualizovat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonAktualizovat.Name = "ButtonAktualizovat"
        Me.ButtonAktualizovat.Size = New System.Drawing.Size(168, 64)
        Me.ButtonAktualizovat.TabIndex = 0
        Me.ButtonAktualizovat.Text = "UPDATE SELECTED"
        Me.ButtonAktualizovat.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAktualizovat.UseVisualStyleBackColor = False
        '
        'DGCustomers
        '
        Me.DGCustomers.AllowUserToAddRows = False
        Me.DGCustomers.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGCustomers.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGCustomers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGCustomers.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGCustomers.BackgroundColor = System.Drawing.Color.White
        Me.DGCustomers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGCustomers.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGCustomers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGCustomers.ColumnHeadersHeight = 32
        Me.DGCustomers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column_Invoice_billing_name, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column_KLIC_ODB})
        Me.DGCustomers.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGCustomers.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGCustomers.GridColor = System.Drawing.SystemColors.Control
        Me.DGCustomers.Location = New System.Drawing.Point(0, 0)
        Me.DGCustomers.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.DGCustomers.Name = "DGCustomers"
        Me.DGCustomers.ReadOnly = True
        Me.DGCustomers.RowHeadersVisible = False
        Me.DGCustomers.RowHeadersWidth = 24
        Me.DGCustomers.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGCustomers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGCustomers.Size = New System.Drawing.Size(1008, 556)
        Me.DGCustomers.TabIndex = 45
        Me.DGCustomers.TabStop = False
        Me.DGCustomers.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Shop Name"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 102
        '
        'Column2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "C2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "Contact Person"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 121
        '
        'Column_Invoice_billing_name
        '
        Me.Column_Invoice_billing_name.HeaderText = "Company Invoice Name"
        Me.Column_Invoice_billing_name.Name = "Column_Invoice_billing_name"
        Me.Column_Invoice_billing_name.ReadOnly = True
        Me.Column_Invoice_billing_name.Width = 171
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "C2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.HeaderText = "Address"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 81
        '
        'Column4
        '
        Me.Column4.HeaderText = "Town"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 63
        '
        'Column5
        '
        Me.Column5.HeaderText = "ZIP Code"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 85
        '
        'Column6
        '
        Me.Column6.HeaderText = "Phone"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 69
        '
        'Column7
        '
        Me.Column7.HeaderText = "Email"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 64
        '
        'Column8
        '
        Me.Column8.HeaderText = "SHIPMENT Company"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 154
        '
        'Column9
        '
        Me.Column9.HeaderText = "SHIPMENT Address"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 147
        '
        'Column10
        '
        Me.Column10.HeaderText = "SHIPMENT Town"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 129
        '
        'Column11
        '
        Me.Column11.HeaderText = "SHIPMENT ZIPcode"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 145
        '
        'Column_KLIC_ODB
        '
        Me.Column_KLIC_ODB.HeaderText = "KLIC_ODB"
        Me.Column_KLIC_ODB.Name = "Column_KLIC_ODB"
        Me.Column_KLIC_ODB.ReadOnly = True
        Me.Column_KLIC_ODB.Width = 89
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CheckBoxUseTemplate)
        Me.Panel1.Controls.Add(Me.PanelLegenda)
        Me.Panel1.Controls.Add(Me.ButtonQuit)
        Me.Panel1.Controls.Add(Me.ButtonOdstranit)
        Me.Panel1.Controls.Add(Me.ButtonAktualizovat)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 562)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 99)
        Me.Panel1.TabIndex = 0
        '
        'CheckBoxUseTemplate
        '
        Me.CheckBoxUseTemplate.AutoSize = True
        Me.CheckBoxUseTemplate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxUseTemplate.Location = New System.Drawing.Point(12, 2)
        Me.CheckBoxUseTemplate.Name = "CheckBoxUseTemplate"
        Me.CheckBoxUseTemplate.Size = New System.Drawing.Size(427, 21)
        Me.CheckBoxUseTemplate.TabIndex = 51
        Me.CheckBoxUseTemplate.Text = "USE SELECTED PARTNER DATA AS TEMPLATE FOR NEW PARTNER"
        Me.CheckBoxUseTemplate.UseVisualStyleBackColor = True
        Me.CheckBoxUseTemplate.Visible = False
        '
        'PanelLegenda
        '
        Me.PanelLegenda.Controls.Add(Me.Label1)
        Me.PanelLegenda.Controls.Add(Me.Label2)
        Me.PanelLegenda.Controls.Add(Me.Label4)
        Me.PanelLegenda.Controls.Add(Me.Label3)
        Me.PanelLegenda.Location = New System.Drawing.Point(428, 12)
        Me.PanelLegenda.Name = "PanelLegenda"
        Me.PanelLegenda.Size = New System.Drawing.Size(332, 77)
        Me.PanelLegenda.TabIndex = 50
        Me.PanelLegenda.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 17)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Legenda:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(3, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 17)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "- PRIMARY CONTACT"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(253, 17)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "- CONTACT ONLY IN DORBERIA INTERNAL DB"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(3, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 17)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "- CONTACT ALREADY IN FLOAT"
        '
        'ButtonQuit
        '
        Me.ButtonQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonQuit.BackColor = System.Drawing.Color.Lime
        Me.ButtonQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonQuit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonQuit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonQuit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonQuit.ImageKey = "32_remove.png"
        Me.ButtonQuit.ImageList = Me.ImageList2
        Me.ButtonQuit.Location = New System.Drawing.Point(828, 25)
        Me.ButtonQuit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonQuit.Name = "ButtonQuit"
        Me.ButtonQuit.Size = New System.Drawing.Size(168, 64)
        Me.ButtonQuit.TabIndex = 2
        Me.ButtonQuit.Text = "QUIT"
        Me.ButtonQuit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonQuit.UseVisualStyleBackColor = False
        '
        'ButtonOdstranit
        '
        Me.ButtonOdstranit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonOdstranit.BackColor = System.Drawing.Color.Lime
        Me.ButtonOdstranit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOdstranit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonOdstranit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonOdstranit.ImageKey = "32_delete.png"
        Me.ButtonOdstranit.ImageList = Me.ImageList2
        Me.ButtonOdstranit.Location = New System.Drawing.Point(184, 25)
        Me.ButtonOdstranit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonOdstranit.Name = "ButtonOdstranit"
        Me.ButtonOdstranit.Size = New System.Drawing.Size(168, 64)
        Me.ButtonOdstranit.TabIndex = 1
        Me.ButtonOdstranit.Text = "REMOVE SELECTED"
        Me.ButtonOdstranit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonOdstranit.UseVisualStyleBackColor = False
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar.Location = New System.Drawing.Point(0, 556)
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBar.Maximum = 4
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(1008, 6)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.TabIndex = 47
        '
        'FormExistujiciZakaznik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonQuit
        Me.ClientSize = New System.Drawing.Size(1008, 661)
        Me.Controls.Add(Me.DGCustomers)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FormExistujiciZakaznik"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Existing Customers"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelLegenda.ResumeLayout(False)
        Me.PanelLegenda.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents ButtonAktualizovat As Button
    Friend WithEvents DGCustomers As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ProgressBar As ProgressBar
    Friend WithEvents ButtonOdstranit As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonQuit As Button
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column_Invoice_billing_name As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column_KLIC_ODB As DataGridViewTextBoxColumn
    Friend WithEvents PanelLegenda As Panel
    Friend WithEvents CheckBoxUseTemplate As CheckBox
End Class
