<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutBox1))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Show_PB = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabelCopyright = New System.Windows.Forms.Label
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.LabelProductName = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CATKey_Txt = New System.Windows.Forms.Label
        Me.AdminName_Txt = New System.Windows.Forms.Label
        Me.CompanyName_Txt = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Warning = New System.Windows.Forms.TextBox
        Me.LabelCompanyName = New System.Windows.Forms.Label
        Me.OK_PB = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(503, 69)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Font = New System.Drawing.Font("Arial Unicode MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 36)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "About the CAT"
        '
        'Show_PB
        '
        Me.Show_PB.Location = New System.Drawing.Point(16, 294)
        Me.Show_PB.Name = "Show_PB"
        Me.Show_PB.Size = New System.Drawing.Size(180, 25)
        Me.Show_PB.TabIndex = 2
        Me.Show_PB.Text = "Show CAT License Agreement"
        Me.Show_PB.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelCopyright)
        Me.GroupBox1.Controls.Add(Me.LabelVersion)
        Me.GroupBox1.Controls.Add(Me.LabelProductName)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(251, 81)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Product"
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.Location = New System.Drawing.Point(10, 50)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(77, 13)
        Me.LabelCopyright.TabIndex = 2
        Me.LabelCopyright.Text = "LabelCopyright"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(10, 33)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(68, 13)
        Me.LabelVersion.TabIndex = 1
        Me.LabelVersion.Text = "LabelVersion"
        '
        'LabelProductName
        '
        Me.LabelProductName.AutoSize = True
        Me.LabelProductName.Location = New System.Drawing.Point(10, 16)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(98, 13)
        Me.LabelProductName.TabIndex = 0
        Me.LabelProductName.Text = "LabelProductName"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CATKey_Txt)
        Me.GroupBox2.Controls.Add(Me.AdminName_Txt)
        Me.GroupBox2.Controls.Add(Me.CompanyName_Txt)
        Me.GroupBox2.Location = New System.Drawing.Point(273, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(218, 81)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Licensed to"
        '
        'CATKey_Txt
        '
        Me.CATKey_Txt.AutoSize = True
        Me.CATKey_Txt.Location = New System.Drawing.Point(6, 50)
        Me.CATKey_Txt.Name = "CATKey_Txt"
        Me.CATKey_Txt.Size = New System.Drawing.Size(46, 13)
        Me.CATKey_Txt.TabIndex = 5
        Me.CATKey_Txt.Text = "CATKey"
        '
        'AdminName_Txt
        '
        Me.AdminName_Txt.AutoSize = True
        Me.AdminName_Txt.Location = New System.Drawing.Point(6, 33)
        Me.AdminName_Txt.Name = "AdminName_Txt"
        Me.AdminName_Txt.Size = New System.Drawing.Size(64, 13)
        Me.AdminName_Txt.TabIndex = 4
        Me.AdminName_Txt.Text = "AdminName"
        '
        'CompanyName_Txt
        '
        Me.CompanyName_Txt.AutoSize = True
        Me.CompanyName_Txt.Location = New System.Drawing.Point(6, 16)
        Me.CompanyName_Txt.Name = "CompanyName_Txt"
        Me.CompanyName_Txt.Size = New System.Drawing.Size(79, 13)
        Me.CompanyName_Txt.TabIndex = 3
        Me.CompanyName_Txt.Text = "CompanyName"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Warning)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 214)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(470, 74)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Warning"
        '
        'Warning
        '
        Me.Warning.Location = New System.Drawing.Point(8, 16)
        Me.Warning.Multiline = True
        Me.Warning.Name = "Warning"
        Me.Warning.ReadOnly = True
        Me.Warning.Size = New System.Drawing.Size(451, 47)
        Me.Warning.TabIndex = 0
        Me.Warning.Text = resources.GetString("Warning.Text")
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.AutoSize = True
        Me.LabelCompanyName.BackColor = System.Drawing.Color.White
        Me.LabelCompanyName.Location = New System.Drawing.Point(15, 45)
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.Size = New System.Drawing.Size(105, 13)
        Me.LabelCompanyName.TabIndex = 6
        Me.LabelCompanyName.Text = "LabelCompanyName"
        '
        'OK_PB
        '
        Me.OK_PB.Location = New System.Drawing.Point(415, 293)
        Me.OK_PB.Name = "OK_PB"
        Me.OK_PB.Size = New System.Drawing.Size(71, 25)
        Me.OK_PB.TabIndex = 7
        Me.OK_PB.Text = "OK"
        Me.OK_PB.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(29, 167)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(454, 48)
        Me.TextBox1.TabIndex = 8
        Me.TextBox1.Text = "CAT Identity Management is a TFA OTP System using handsets such as Cellulars and " & _
            "PDAs for Online Identity Protection"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AboutBox1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 334)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.OK_PB)
        Me.Controls.Add(Me.LabelCompanyName)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Show_PB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About CAT"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Show_PB As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
    Friend WithEvents CATKey_Txt As System.Windows.Forms.Label
    Friend WithEvents AdminName_Txt As System.Windows.Forms.Label
    Friend WithEvents CompanyName_Txt As System.Windows.Forms.Label
    Friend WithEvents Warning As System.Windows.Forms.TextBox
    Friend WithEvents OK_PB As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
