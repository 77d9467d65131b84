<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVyber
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVyber))
        Me.GroupBoxInfo = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDeliveryDate = New System.Windows.Forms.GroupBox()
        Me.DateTimePickerDeliveryDate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBoxSeason = New System.Windows.Forms.GroupBox()
        Me.RadioButton000 = New System.Windows.Forms.RadioButton()
        Me.RadioButton300 = New System.Windows.Forms.RadioButton()
        Me.RadioButton180 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ButtonVyber = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxInfo.SuspendLayout()
        Me.GroupBoxDeliveryDate.SuspendLayout()
        Me.GroupBoxSeason.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxInfo
        '
        Me.GroupBoxInfo.Controls.Add(Me.GroupBoxDeliveryDate)
        Me.GroupBoxInfo.Controls.Add(Me.GroupBoxSeason)
        Me.GroupBoxInfo.Controls.Add(Me.RadioButton4)
        Me.GroupBoxInfo.Controls.Add(Me.RadioButton1)
        Me.GroupBoxInfo.Controls.Add(Me.RadioButton3)
        Me.GroupBoxInfo.Controls.Add(Me.RadioButton2)
        Me.GroupBoxInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxInfo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxInfo.Location = New System.Drawing.Point(10, 10)
        Me.GroupBoxInfo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxInfo.Name = "GroupBoxInfo"
        Me.GroupBoxInfo.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxInfo.Size = New System.Drawing.Size(278, 320)
        Me.GroupBoxInfo.TabIndex = 0
        Me.GroupBoxInfo.TabStop = False
        Me.GroupBoxInfo.Text = "Values"
        '
        'GroupBoxDeliveryDate
        '
        Me.GroupBoxDeliveryDate.Controls.Add(Me.DateTimePickerDeliveryDate)
        Me.GroupBoxDeliveryDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBoxDeliveryDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxDeliveryDate.Location = New System.Drawing.Point(4, 133)
        Me.GroupBoxDeliveryDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxDeliveryDate.Name = "GroupBoxDeliveryDate"
        Me.GroupBoxDeliveryDate.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxDeliveryDate.Size = New System.Drawing.Size(270, 64)
        Me.GroupBoxDeliveryDate.TabIndex = 12
        Me.GroupBoxDeliveryDate.TabStop = False
        Me.GroupBoxDeliveryDate.Text = "Delivery date"
        Me.GroupBoxDeliveryDate.Visible = False
        '
        'DateTimePickerDeliveryDate
        '
        Me.DateTimePickerDeliveryDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateTimePickerDeliveryDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerDeliveryDate.Location = New System.Drawing.Point(4, 27)
        Me.DateTimePickerDeliveryDate.Name = "DateTimePickerDeliveryDate"
        Me.DateTimePickerDeliveryDate.Size = New System.Drawing.Size(262, 29)
        Me.DateTimePickerDeliveryDate.TabIndex = 9
        Me.DateTimePickerDeliveryDate.TabStop = False
        '
        'GroupBoxSeason
        '
        Me.GroupBoxSeason.Controls.Add(Me.RadioButton000)
        Me.GroupBoxSeason.Controls.Add(Me.RadioButton300)
        Me.GroupBoxSeason.Controls.Add(Me.RadioButton180)
        Me.GroupBoxSeason.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBoxSeason.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxSeason.Location = New System.Drawing.Point(4, 197)
        Me.GroupBoxSeason.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxSeason.Name = "GroupBoxSeason"
        Me.GroupBoxSeason.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxSeason.Size = New System.Drawing.Size(270, 118)
        Me.GroupBoxSeason.TabIndex = 11
        Me.GroupBoxSeason.TabStop = False
        Me.GroupBoxSeason.Text = "Season prices"
        Me.GroupBoxSeason.Visible = False
        '
        'RadioButton000
        '
        Me.RadioButton000.AutoSize = True
        Me.RadioButton000.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton000.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton000.Location = New System.Drawing.Point(8, 31)
        Me.RadioButton000.Name = "RadioButton000"
        Me.RadioButton000.Size = New System.Drawing.Size(89, 25)
        Me.RadioButton000.TabIndex = 5
        Me.RadioButton000.Text = "ACTUAL"
        Me.RadioButton000.UseVisualStyleBackColor = True
        Me.RadioButton000.Visible = False
        '
        'RadioButton300
        '
        Me.RadioButton300.AutoSize = True
        Me.RadioButton300.Checked = True
        Me.RadioButton300.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton300.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton300.Location = New System.Drawing.Point(8, 85)
        Me.RadioButton300.Name = "RadioButton300"
        Me.RadioButton300.Size = New System.Drawing.Size(193, 25)
        Me.RadioButton300.TabIndex = 7
        Me.RadioButton300.TabStop = True
        Me.RadioButton300.Text = "VALID FROM: 1.8.2023"
        Me.RadioButton300.UseVisualStyleBackColor = True
        '
        'RadioButton180
        '
        Me.RadioButton180.AutoSize = True
        Me.RadioButton180.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton180.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton180.Location = New System.Drawing.Point(8, 58)
        Me.RadioButton180.Name = "RadioButton180"
        Me.RadioButton180.Size = New System.Drawing.Size(193, 25)
        Me.RadioButton180.TabIndex = 6
        Me.RadioButton180.Text = "VALID FROM: 1.1.2023"
        Me.RadioButton180.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton4.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton4.Location = New System.Drawing.Point(16, 179)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(48, 36)
        Me.RadioButton4.TabIndex = 8
        Me.RadioButton4.Text = "..."
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.RadioButton4.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton1.Location = New System.Drawing.Point(16, 35)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(214, 36)
        Me.RadioButton1.TabIndex = 5
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "001 - Main Stock"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton3.Location = New System.Drawing.Point(16, 131)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(48, 36)
        Me.RadioButton3.TabIndex = 7
        Me.RadioButton3.Text = "..."
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.RadioButton3.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton2.Location = New System.Drawing.Point(16, 83)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(48, 36)
        Me.RadioButton2.TabIndex = 6
        Me.RadioButton2.Text = "..."
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'ButtonVyber
        '
        Me.ButtonVyber.BackColor = System.Drawing.Color.Lime
        Me.ButtonVyber.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonVyber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonVyber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonVyber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonVyber.ImageKey = "icons8-tick-box-52.png"
        Me.ButtonVyber.ImageList = Me.ImageList2
        Me.ButtonVyber.Location = New System.Drawing.Point(10, 330)
        Me.ButtonVyber.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonVyber.Name = "ButtonVyber"
        Me.ButtonVyber.Size = New System.Drawing.Size(278, 48)
        Me.ButtonVyber.TabIndex = 2
        Me.ButtonVyber.Text = "CONTINUE"
        Me.ButtonVyber.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "32_xls.png")
        Me.ImageList2.Images.SetKeyName(1, "32_folder.png")
        Me.ImageList2.Images.SetKeyName(2, "32_file.png")
        Me.ImageList2.Images.SetKeyName(3, "32_upload.png")
        Me.ImageList2.Images.SetKeyName(4, "32_zpracovat.png")
        Me.ImageList2.Images.SetKeyName(5, "32_load.png")
        Me.ImageList2.Images.SetKeyName(6, "icons8-tick-box-52.png")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBoxInfo)
        Me.Panel1.Controls.Add(Me.ButtonVyber)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel1.Size = New System.Drawing.Size(300, 390)
        Me.Panel1.TabIndex = 5
        '
        'FormVyber
        '
        Me.AcceptButton = Me.ButtonVyber
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 390)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormVyber"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.GroupBoxInfo.ResumeLayout(False)
        Me.GroupBoxInfo.PerformLayout()
        Me.GroupBoxDeliveryDate.ResumeLayout(False)
        Me.GroupBoxSeason.ResumeLayout(False)
        Me.GroupBoxSeason.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxInfo As GroupBox
    Friend WithEvents ButtonVyber As Button
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents DateTimePickerDeliveryDate As DateTimePicker
    Friend WithEvents GroupBoxSeason As GroupBox
    Friend WithEvents RadioButton000 As RadioButton
    Friend WithEvents RadioButton300 As RadioButton
    Friend WithEvents RadioButton180 As RadioButton
    Friend WithEvents GroupBoxDeliveryDate As GroupBox
End Class
