<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUvod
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormUvod))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonOfferGenerator = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonDownloadImages = New System.Windows.Forms.Button()
        Me.ButtonB2Bplatform = New System.Windows.Forms.Button()
        Me.ButtonOrderUpload = New System.Windows.Forms.Button()
        Me.ButtonESC = New System.Windows.Forms.Button()
        Me.ButtonOpenSharepoint = New System.Windows.Forms.Button()
        Me.ButtonUpdateINI = New System.Windows.Forms.Button()
        Me.LabelVerze = New System.Windows.Forms.Label()
        Me.LabelVyberAplikace = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxPassword = New System.Windows.Forms.TextBox()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ButtonOfferGenerator)
        Me.Panel1.Controls.Add(Me.ButtonDownloadImages)
        Me.Panel1.Controls.Add(Me.ButtonB2Bplatform)
        Me.Panel1.Controls.Add(Me.ButtonOrderUpload)
        Me.Panel1.Controls.Add(Me.ButtonESC)
        Me.Panel1.Controls.Add(Me.ButtonOpenSharepoint)
        Me.Panel1.Controls.Add(Me.ButtonUpdateINI)
        Me.Panel1.Controls.Add(Me.LabelVerze)
        Me.Panel1.Controls.Add(Me.LabelVyberAplikace)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBoxPassword)
        Me.Panel1.Controls.Add(Me.TextBoxName)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 480)
        Me.Panel1.TabIndex = 0
        '
        'ButtonOfferGenerator
        '
        Me.ButtonOfferGenerator.BackColor = System.Drawing.Color.Lime
        Me.ButtonOfferGenerator.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonOfferGenerator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOfferGenerator.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.ButtonOfferGenerator.ForeColor = System.Drawing.Color.Black
        Me.ButtonOfferGenerator.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonOfferGenerator.ImageKey = "icons8-input-52.png"
        Me.ButtonOfferGenerator.ImageList = Me.ImageList1
        Me.ButtonOfferGenerator.Location = New System.Drawing.Point(151, 316)
        Me.ButtonOfferGenerator.Name = "ButtonOfferGenerator"
        Me.ButtonOfferGenerator.Size = New System.Drawing.Size(340, 50)
        Me.ButtonOfferGenerator.TabIndex = 31
        Me.ButtonOfferGenerator.TabStop = False
        Me.ButtonOfferGenerator.Text = "OFFER GENERATOR"
        Me.ButtonOfferGenerator.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "b2b-52.png")
        Me.ImageList1.Images.SetKeyName(1, "icons8-download-52.png")
        Me.ImageList1.Images.SetKeyName(2, "icons8-exit-52.png")
        Me.ImageList1.Images.SetKeyName(3, "icons8-input-52.png")
        Me.ImageList1.Images.SetKeyName(4, "icons8-open-in-browser-52.png")
        '
        'ButtonDownloadImages
        '
        Me.ButtonDownloadImages.BackColor = System.Drawing.Color.Lime
        Me.ButtonDownloadImages.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonDownloadImages.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDownloadImages.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.ButtonDownloadImages.ForeColor = System.Drawing.Color.Black
        Me.ButtonDownloadImages.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDownloadImages.ImageKey = "icons8-download-52.png"
        Me.ButtonDownloadImages.ImageList = Me.ImageList1
        Me.ButtonDownloadImages.Location = New System.Drawing.Point(151, 261)
        Me.ButtonDownloadImages.Name = "ButtonDownloadImages"
        Me.ButtonDownloadImages.Size = New System.Drawing.Size(340, 50)
        Me.ButtonDownloadImages.TabIndex = 2
        Me.ButtonDownloadImages.TabStop = False
        Me.ButtonDownloadImages.Text = "DOWNLOAD IMAGES"
        Me.ButtonDownloadImages.UseVisualStyleBackColor = False
        '
        'ButtonB2Bplatform
        '
        Me.ButtonB2Bplatform.BackColor = System.Drawing.Color.Lime
        Me.ButtonB2Bplatform.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonB2Bplatform.Enabled = False
        Me.ButtonB2Bplatform.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonB2Bplatform.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.ButtonB2Bplatform.ForeColor = System.Drawing.Color.Black
        Me.ButtonB2Bplatform.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonB2Bplatform.ImageKey = "b2b-52.png"
        Me.ButtonB2Bplatform.ImageList = Me.ImageList1
        Me.ButtonB2Bplatform.Location = New System.Drawing.Point(151, 151)
        Me.ButtonB2Bplatform.Name = "ButtonB2Bplatform"
        Me.ButtonB2Bplatform.Size = New System.Drawing.Size(340, 50)
        Me.ButtonB2Bplatform.TabIndex = 0
        Me.ButtonB2Bplatform.TabStop = False
        Me.ButtonB2Bplatform.Text = "B2B PLATFORM"
        Me.ButtonB2Bplatform.UseVisualStyleBackColor = False
        '
        'ButtonOrderUpload
        '
        Me.ButtonOrderUpload.BackColor = System.Drawing.Color.Lime
        Me.ButtonOrderUpload.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonOrderUpload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOrderUpload.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.ButtonOrderUpload.ForeColor = System.Drawing.Color.Black
        Me.ButtonOrderUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonOrderUpload.ImageKey = "icons8-open-in-browser-52.png"
        Me.ButtonOrderUpload.ImageList = Me.ImageList1
        Me.ButtonOrderUpload.Location = New System.Drawing.Point(151, 206)
        Me.ButtonOrderUpload.Name = "ButtonOrderUpload"
        Me.ButtonOrderUpload.Size = New System.Drawing.Size(340, 50)
        Me.ButtonOrderUpload.TabIndex = 1
        Me.ButtonOrderUpload.TabStop = False
        Me.ButtonOrderUpload.Tag = ""
        Me.ButtonOrderUpload.Text = "UPLOAD ORDER-FILE"
        Me.ButtonOrderUpload.UseVisualStyleBackColor = False
        '
        'ButtonESC
        '
        Me.ButtonESC.BackColor = System.Drawing.Color.Lime
        Me.ButtonESC.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonESC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonESC.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.ButtonESC.ForeColor = System.Drawing.Color.Black
        Me.ButtonESC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonESC.ImageKey = "icons8-exit-52.png"
        Me.ButtonESC.ImageList = Me.ImageList1
        Me.ButtonESC.Location = New System.Drawing.Point(151, 371)
        Me.ButtonESC.Name = "ButtonESC"
        Me.ButtonESC.Size = New System.Drawing.Size(340, 50)
        Me.ButtonESC.TabIndex = 3
        Me.ButtonESC.TabStop = False
        Me.ButtonESC.Text = "QUIT APPLICATION [ESC]"
        Me.ButtonESC.UseVisualStyleBackColor = False
        '
        'ButtonOpenSharepoint
        '
        Me.ButtonOpenSharepoint.BackColor = System.Drawing.Color.White
        Me.ButtonOpenSharepoint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonOpenSharepoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOpenSharepoint.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ButtonOpenSharepoint.ForeColor = System.Drawing.Color.Gray
        Me.ButtonOpenSharepoint.Location = New System.Drawing.Point(367, 452)
        Me.ButtonOpenSharepoint.Name = "ButtonOpenSharepoint"
        Me.ButtonOpenSharepoint.Size = New System.Drawing.Size(183, 22)
        Me.ButtonOpenSharepoint.TabIndex = 4
        Me.ButtonOpenSharepoint.TabStop = False
        Me.ButtonOpenSharepoint.Text = "OPEN DORBERIA SHAREPOINT"
        Me.ButtonOpenSharepoint.UseVisualStyleBackColor = False
        '
        'ButtonUpdateINI
        '
        Me.ButtonUpdateINI.BackColor = System.Drawing.Color.White
        Me.ButtonUpdateINI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonUpdateINI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUpdateINI.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ButtonUpdateINI.ForeColor = System.Drawing.Color.Gray
        Me.ButtonUpdateINI.Location = New System.Drawing.Point(554, 452)
        Me.ButtonUpdateINI.Name = "ButtonUpdateINI"
        Me.ButtonUpdateINI.Size = New System.Drawing.Size(80, 22)
        Me.ButtonUpdateINI.TabIndex = 5
        Me.ButtonUpdateINI.TabStop = False
        Me.ButtonUpdateINI.Text = "UPDATE INI"
        Me.ButtonUpdateINI.UseVisualStyleBackColor = False
        '
        'LabelVerze
        '
        Me.LabelVerze.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.LabelVerze.ForeColor = System.Drawing.Color.Gray
        Me.LabelVerze.Location = New System.Drawing.Point(547, 2)
        Me.LabelVerze.Name = "LabelVerze"
        Me.LabelVerze.Size = New System.Drawing.Size(89, 21)
        Me.LabelVerze.TabIndex = 30
        Me.LabelVerze.Text = "v.0223"
        Me.LabelVerze.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelVyberAplikace
        '
        Me.LabelVyberAplikace.BackColor = System.Drawing.Color.White
        Me.LabelVyberAplikace.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.LabelVyberAplikace.ForeColor = System.Drawing.Color.Black
        Me.LabelVyberAplikace.Location = New System.Drawing.Point(151, 114)
        Me.LabelVyberAplikace.Name = "LabelVyberAplikace"
        Me.LabelVyberAplikace.Size = New System.Drawing.Size(340, 33)
        Me.LabelVyberAplikace.TabIndex = 3
        Me.LabelVyberAplikace.Text = "CHOOSE YOUR APPLICATION:"
        Me.LabelVyberAplikace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(182, 451)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 21)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "|"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxPassword
        '
        Me.TextBoxPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxPassword.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.TextBoxPassword.ForeColor = System.Drawing.Color.Gray
        Me.TextBoxPassword.Location = New System.Drawing.Point(195, 456)
        Me.TextBoxPassword.Name = "TextBoxPassword"
        Me.TextBoxPassword.Size = New System.Drawing.Size(192, 15)
        Me.TextBoxPassword.TabIndex = 24
        Me.TextBoxPassword.TabStop = False
        '
        'TextBoxName
        '
        Me.TextBoxName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxName.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.TextBoxName.ForeColor = System.Drawing.Color.Gray
        Me.TextBoxName.Location = New System.Drawing.Point(6, 456)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(176, 15)
        Me.TextBoxName.TabIndex = 23
        Me.TextBoxName.TabStop = False
        Me.TextBoxName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "*.ini"
        Me.OpenFileDialog1.Filter = "INI files|*.ini"
        Me.OpenFileDialog1.InitialDirectory = "C:\"
        Me.OpenFileDialog1.Title = "Open SeltaLio.ini"
        '
        'FormUvod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.uvod_float
        Me.CancelButton = Me.ButtonESC
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormUvod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SELTALIO"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ButtonESC As Button
    Friend WithEvents LabelVyberAplikace As Label
    Friend WithEvents TextBoxPassword As TextBox
    Friend WithEvents TextBoxName As TextBox
    Friend WithEvents ButtonOrderUpload As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents ButtonDownloadImages As Button
    Friend WithEvents ButtonB2Bplatform As Button
    Friend WithEvents LabelVerze As Label
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ButtonUpdateINI As Button
    Friend WithEvents ButtonOpenSharepoint As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ButtonOfferGenerator As Button
End Class
