<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDotaz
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
        Me.GroupBoxInfo = New System.Windows.Forms.GroupBox()
        Me.TextBoxEmail = New System.Windows.Forms.TextBox()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonZpet = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxInfo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxInfo
        '
        Me.GroupBoxInfo.Controls.Add(Me.TextBoxEmail)
        Me.GroupBoxInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxInfo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxInfo.Location = New System.Drawing.Point(10, 10)
        Me.GroupBoxInfo.Name = "GroupBoxInfo"
        Me.GroupBoxInfo.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxInfo.Size = New System.Drawing.Size(278, 74)
        Me.GroupBoxInfo.TabIndex = 0
        Me.GroupBoxInfo.TabStop = False
        Me.GroupBoxInfo.Text = "E-MAIL"
        '
        'TextBoxEmail
        '
        Me.TextBoxEmail.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.TextBoxEmail.Location = New System.Drawing.Point(8, 32)
        Me.TextBoxEmail.Name = "TextBoxEmail"
        Me.TextBoxEmail.Size = New System.Drawing.Size(262, 29)
        Me.TextBoxEmail.TabIndex = 0
        '
        'ButtonOK
        '
        Me.ButtonOK.BackColor = System.Drawing.Color.Lime
        Me.ButtonOK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonOK.Location = New System.Drawing.Point(10, 84)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(278, 48)
        Me.ButtonOK.TabIndex = 1
        Me.ButtonOK.Text = "CONTINUE"
        Me.ButtonOK.UseVisualStyleBackColor = False
        '
        'ButtonZpet
        '
        Me.ButtonZpet.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonZpet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZpet.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonZpet.Location = New System.Drawing.Point(10, 132)
        Me.ButtonZpet.Name = "ButtonZpet"
        Me.ButtonZpet.Size = New System.Drawing.Size(278, 48)
        Me.ButtonZpet.TabIndex = 2
        Me.ButtonZpet.Text = "BACK"
        Me.ButtonZpet.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBoxInfo)
        Me.Panel1.Controls.Add(Me.ButtonOK)
        Me.Panel1.Controls.Add(Me.ButtonZpet)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel1.Size = New System.Drawing.Size(300, 190)
        Me.Panel1.TabIndex = 5
        '
        'FormDotaz
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonZpet
        Me.ClientSize = New System.Drawing.Size(300, 190)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormDotaz"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.GroupBoxInfo.ResumeLayout(False)
        Me.GroupBoxInfo.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxInfo As GroupBox
    Friend WithEvents TextBoxEmail As TextBox
    Friend WithEvents ButtonOK As Button
    Friend WithEvents ButtonZpet As Button
    Friend WithEvents Panel1 As Panel
End Class
