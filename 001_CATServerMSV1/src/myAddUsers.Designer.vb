<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myAddUsers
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.UsersView1 = New System.Windows.Forms.DataGridView()
        Me.UserDetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.OrgUnit_PD = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Administrator_Ck = New System.Windows.Forms.CheckBox()
        Me.CellularType_PD = New System.Windows.Forms.ComboBox()
        Me.SMSEnabled_Ck = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CellularNo_Txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Comment_Txt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Email_Txt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ExpirationDate_Dt = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Enabled_Ck = New System.Windows.Forms.CheckBox()
        Me.PW_Txt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Password_Txt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.FullName_Txt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LoginName_Txt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UserID_Txt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.UsersView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UserDetailsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'UsersView1
        '
        Me.UsersView1.AllowUserToAddRows = False
        Me.UsersView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UsersView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.UsersView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UsersView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.UsersView1.Location = New System.Drawing.Point(15, 165)
        Me.UsersView1.Name = "UsersView1"
        Me.UsersView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UsersView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.UsersView1.Size = New System.Drawing.Size(611, 120)
        Me.UsersView1.TabIndex = 13
        '
        'UserDetailsGroupBox
        '
        Me.UserDetailsGroupBox.Controls.Add(Me.OrgUnit_PD)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label14)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label10)
        Me.UserDetailsGroupBox.Controls.Add(Me.Administrator_Ck)
        Me.UserDetailsGroupBox.Controls.Add(Me.CellularType_PD)
        Me.UserDetailsGroupBox.Controls.Add(Me.SMSEnabled_Ck)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label5)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label11)
        Me.UserDetailsGroupBox.Controls.Add(Me.CellularNo_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label4)
        Me.UserDetailsGroupBox.Controls.Add(Me.Comment_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label9)
        Me.UserDetailsGroupBox.Controls.Add(Me.Email_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label8)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label7)
        Me.UserDetailsGroupBox.Controls.Add(Me.ExpirationDate_Dt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label6)
        Me.UserDetailsGroupBox.Controls.Add(Me.Enabled_Ck)
        Me.UserDetailsGroupBox.Controls.Add(Me.PW_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label13)
        Me.UserDetailsGroupBox.Controls.Add(Me.Password_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label12)
        Me.UserDetailsGroupBox.Controls.Add(Me.FullName_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label3)
        Me.UserDetailsGroupBox.Controls.Add(Me.LoginName_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label2)
        Me.UserDetailsGroupBox.Controls.Add(Me.UserID_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label1)
        Me.UserDetailsGroupBox.Location = New System.Drawing.Point(15, 15)
        Me.UserDetailsGroupBox.Name = "UserDetailsGroupBox"
        Me.UserDetailsGroupBox.Size = New System.Drawing.Size(611, 144)
        Me.UserDetailsGroupBox.TabIndex = 1
        Me.UserDetailsGroupBox.TabStop = False
        Me.UserDetailsGroupBox.Text = "User Details"
        '
        'OrgUnit_PD
        '
        Me.OrgUnit_PD.FormattingEnabled = True
        Me.OrgUnit_PD.Location = New System.Drawing.Point(13, 109)
        Me.OrgUnit_PD.Name = "OrgUnit_PD"
        Me.OrgUnit_PD.Size = New System.Drawing.Size(312, 21)
        Me.OrgUnit_PD.TabIndex = 11
        Me.OrgUnit_PD.Tag = "OrgUnit"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Organization Unit"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(219, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "CAT Admin"
        '
        'Administrator_Ck
        '
        Me.Administrator_Ck.AutoSize = True
        Me.Administrator_Ck.Location = New System.Drawing.Point(239, 74)
        Me.Administrator_Ck.Name = "Administrator_Ck"
        Me.Administrator_Ck.Size = New System.Drawing.Size(15, 14)
        Me.Administrator_Ck.TabIndex = 6
        Me.Administrator_Ck.Tag = "Administrator"
        Me.Administrator_Ck.UseVisualStyleBackColor = True
        '
        'CellularType_PD
        '
        Me.CellularType_PD.FormattingEnabled = True
        Me.CellularType_PD.Location = New System.Drawing.Point(462, 71)
        Me.CellularType_PD.Name = "CellularType_PD"
        Me.CellularType_PD.Size = New System.Drawing.Size(128, 21)
        Me.CellularType_PD.TabIndex = 10
        Me.CellularType_PD.Tag = "CellularType"
        '
        'SMSEnabled_Ck
        '
        Me.SMSEnabled_Ck.AutoSize = True
        Me.SMSEnabled_Ck.Location = New System.Drawing.Point(292, 74)
        Me.SMSEnabled_Ck.Name = "SMSEnabled_Ck"
        Me.SMSEnabled_Ck.Size = New System.Drawing.Size(15, 14)
        Me.SMSEnabled_Ck.TabIndex = 7
        Me.SMSEnabled_Ck.Tag = "SMSEnabled"
        Me.SMSEnabled_Ck.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(459, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Cellular Type"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(285, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "SMS"
        '
        'CellularNo_Txt
        '
        Me.CellularNo_Txt.Location = New System.Drawing.Point(346, 71)
        Me.CellularNo_Txt.Name = "CellularNo_Txt"
        Me.CellularNo_Txt.Size = New System.Drawing.Size(94, 20)
        Me.CellularNo_Txt.TabIndex = 9
        Me.CellularNo_Txt.Tag = "CellularNo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(343, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Cellular #"
        '
        'Comment_Txt
        '
        Me.Comment_Txt.Location = New System.Drawing.Point(347, 110)
        Me.Comment_Txt.Name = "Comment_Txt"
        Me.Comment_Txt.Size = New System.Drawing.Size(243, 20)
        Me.Comment_Txt.TabIndex = 12
        Me.Comment_Txt.Tag = "Comment"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(343, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Comment"
        '
        'Email_Txt
        '
        Me.Email_Txt.Location = New System.Drawing.Point(12, 70)
        Me.Email_Txt.Name = "Email_Txt"
        Me.Email_Txt.Size = New System.Drawing.Size(212, 20)
        Me.Email_Txt.TabIndex = 8
        Me.Email_Txt.Tag = "Email"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Email"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(343, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Expiration Date"
        '
        'ExpirationDate_Dt
        '
        Me.ExpirationDate_Dt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ExpirationDate_Dt.Location = New System.Drawing.Point(346, 32)
        Me.ExpirationDate_Dt.Name = "ExpirationDate_Dt"
        Me.ExpirationDate_Dt.Size = New System.Drawing.Size(94, 20)
        Me.ExpirationDate_Dt.TabIndex = 3
        Me.ExpirationDate_Dt.Tag = "ExpirationDate"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(279, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Enabled"
        '
        'Enabled_Ck
        '
        Me.Enabled_Ck.AutoSize = True
        Me.Enabled_Ck.Checked = True
        Me.Enabled_Ck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Enabled_Ck.Location = New System.Drawing.Point(292, 35)
        Me.Enabled_Ck.Name = "Enabled_Ck"
        Me.Enabled_Ck.Size = New System.Drawing.Size(15, 14)
        Me.Enabled_Ck.TabIndex = 2
        Me.Enabled_Ck.Tag = "Enabled"
        Me.Enabled_Ck.UseVisualStyleBackColor = True
        '
        'PW_Txt
        '
        Me.PW_Txt.AcceptsTab = True
        Me.PW_Txt.Location = New System.Drawing.Point(529, 32)
        Me.PW_Txt.Name = "PW_Txt"
        Me.PW_Txt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PW_Txt.Size = New System.Drawing.Size(61, 20)
        Me.PW_Txt.TabIndex = 5
        Me.PW_Txt.Tag = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(526, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "PW Type again"
        '
        'Password_Txt
        '
        Me.Password_Txt.Location = New System.Drawing.Point(462, 32)
        Me.Password_Txt.Name = "Password_Txt"
        Me.Password_Txt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Password_Txt.Size = New System.Drawing.Size(61, 20)
        Me.Password_Txt.TabIndex = 4
        Me.Password_Txt.Tag = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(459, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Password"
        '
        'FullName_Txt
        '
        Me.FullName_Txt.Location = New System.Drawing.Point(159, 32)
        Me.FullName_Txt.Name = "FullName_Txt"
        Me.FullName_Txt.Size = New System.Drawing.Size(114, 20)
        Me.FullName_Txt.TabIndex = 1
        Me.FullName_Txt.Tag = "FullName"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(156, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Full Name"
        '
        'LoginName_Txt
        '
        Me.LoginName_Txt.Location = New System.Drawing.Point(55, 32)
        Me.LoginName_Txt.Name = "LoginName_Txt"
        Me.LoginName_Txt.Size = New System.Drawing.Size(98, 20)
        Me.LoginName_Txt.TabIndex = 0
        Me.LoginName_Txt.Tag = "LoginName"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(52, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Login Name"
        '
        'UserID_Txt
        '
        Me.UserID_Txt.Location = New System.Drawing.Point(13, 32)
        Me.UserID_Txt.Name = "UserID_Txt"
        Me.UserID_Txt.ReadOnly = True
        Me.UserID_Txt.Size = New System.Drawing.Size(36, 20)
        Me.UserID_Txt.TabIndex = 14
        Me.UserID_Txt.Tag = "UserID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "#"
        '
        'myAddUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UserDetailsGroupBox)
        Me.Controls.Add(Me.UsersView1)
        Me.Name = "myAddUsers"
        Me.Size = New System.Drawing.Size(647, 299)
        CType(Me.UsersView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UserDetailsGroupBox.ResumeLayout(False)
        Me.UserDetailsGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UsersView1 As System.Windows.Forms.DataGridView
    Friend WithEvents UserDetailsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents UserID_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LoginName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PW_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Password_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents FullName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Enabled_Ck As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ExpirationDate_Dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Comment_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Email_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SMSEnabled_Ck As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Administrator_Ck As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CellularNo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OrgUnit_PD As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CellularType_PD As System.Windows.Forms.ComboBox
End Class
