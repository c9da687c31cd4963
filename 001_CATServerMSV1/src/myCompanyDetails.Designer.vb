<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myCompanyDetails
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CompanyName_Txt = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.AdminName_Txt = New System.Windows.Forms.TextBox
        Me.CATKey_Txt = New System.Windows.Forms.TextBox
        Me.CompanyLogoPath_Txt = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FindLogo_PB = New System.Windows.Forms.Button
        Me.CompanyLogo_Pic = New System.Windows.Forms.PictureBox
        Me.SaveDetails_PB = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.CompanyLogo_Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(54, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 111)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Initiation - Step 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Company Name"
        '
        'CompanyName_Txt
        '
        Me.CompanyName_Txt.Location = New System.Drawing.Point(51, 174)
        Me.CompanyName_Txt.Name = "CompanyName_Txt"
        Me.CompanyName_Txt.Size = New System.Drawing.Size(191, 20)
        Me.CompanyName_Txt.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(51, 243)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Administrator Name"
        '
        'AdminName_Txt
        '
        Me.AdminName_Txt.Location = New System.Drawing.Point(51, 259)
        Me.AdminName_Txt.Name = "AdminName_Txt"
        Me.AdminName_Txt.Size = New System.Drawing.Size(295, 20)
        Me.AdminName_Txt.TabIndex = 3
        '
        'CATKey_Txt
        '
        Me.CATKey_Txt.Location = New System.Drawing.Point(51, 303)
        Me.CATKey_Txt.Name = "CATKey_Txt"
        Me.CATKey_Txt.Size = New System.Drawing.Size(295, 20)
        Me.CATKey_Txt.TabIndex = 4
        '
        'CompanyLogoPath_Txt
        '
        Me.CompanyLogoPath_Txt.Location = New System.Drawing.Point(51, 217)
        Me.CompanyLogoPath_Txt.Name = "CompanyLogoPath_Txt"
        Me.CompanyLogoPath_Txt.Size = New System.Drawing.Size(257, 20)
        Me.CompanyLogoPath_Txt.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(51, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Company Logo Path"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FindLogo_PB
        '
        Me.FindLogo_PB.Location = New System.Drawing.Point(314, 217)
        Me.FindLogo_PB.Name = "FindLogo_PB"
        Me.FindLogo_PB.Size = New System.Drawing.Size(31, 20)
        Me.FindLogo_PB.TabIndex = 2
        Me.FindLogo_PB.Text = "..."
        Me.FindLogo_PB.UseVisualStyleBackColor = True
        '
        'CompanyLogo_Pic
        '
        Me.CompanyLogo_Pic.Location = New System.Drawing.Point(270, 148)
        Me.CompanyLogo_Pic.Name = "CompanyLogo_Pic"
        Me.CompanyLogo_Pic.Size = New System.Drawing.Size(78, 62)
        Me.CompanyLogo_Pic.TabIndex = 22
        Me.CompanyLogo_Pic.TabStop = False
        '
        'SaveDetails_PB
        '
        Me.SaveDetails_PB.Location = New System.Drawing.Point(51, 339)
        Me.SaveDetails_PB.Name = "SaveDetails_PB"
        Me.SaveDetails_PB.Size = New System.Drawing.Size(136, 24)
        Me.SaveDetails_PB.TabIndex = 5
        Me.SaveDetails_PB.Text = "Save Details && Continue"
        Me.SaveDetails_PB.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(51, 287)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "CAT System Key"
        '
        'myCompanyDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SaveDetails_PB)
        Me.Controls.Add(Me.CompanyLogo_Pic)
        Me.Controls.Add(Me.FindLogo_PB)
        Me.Controls.Add(Me.CompanyLogoPath_Txt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CATKey_Txt)
        Me.Controls.Add(Me.AdminName_Txt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CompanyName_Txt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "myCompanyDetails"
        Me.Size = New System.Drawing.Size(402, 375)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.CompanyLogo_Pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CompanyName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AdminName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CATKey_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CompanyLogoPath_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FindLogo_PB As System.Windows.Forms.Button
    Friend WithEvents CompanyLogo_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents SaveDetails_PB As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
