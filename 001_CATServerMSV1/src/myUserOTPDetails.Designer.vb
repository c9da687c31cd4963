<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myUserOTPDetails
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
        Me.SecretData_Txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.OTP_Txt = New System.Windows.Forms.TextBox()
        Me.UserDetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UserPW_Txt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VerifyOTP_Txt = New System.Windows.Forms.TextBox()
        Me.Verify_PB = New System.Windows.Forms.Button()
        Me.CurrTime_Txt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FullName_Txt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LoginName_Txt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UserID_Txt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UsersView1 = New System.Windows.Forms.DataGridView()
        Me.UserDetailsGroupBox.SuspendLayout()
        CType(Me.UsersView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SecretData_Txt
        '
        Me.SecretData_Txt.Location = New System.Drawing.Point(364, 32)
        Me.SecretData_Txt.Name = "SecretData_Txt"
        Me.SecretData_Txt.ReadOnly = True
        Me.SecretData_Txt.Size = New System.Drawing.Size(89, 20)
        Me.SecretData_Txt.TabIndex = 7
        Me.SecretData_Txt.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(361, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Secret Data"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(279, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "OTP"
        '
        'OTP_Txt
        '
        Me.OTP_Txt.Location = New System.Drawing.Point(282, 32)
        Me.OTP_Txt.Name = "OTP_Txt"
        Me.OTP_Txt.ReadOnly = True
        Me.OTP_Txt.Size = New System.Drawing.Size(76, 20)
        Me.OTP_Txt.TabIndex = 6
        Me.OTP_Txt.Tag = ""
        '
        'UserDetailsGroupBox
        '
        Me.UserDetailsGroupBox.Controls.Add(Me.Label8)
        Me.UserDetailsGroupBox.Controls.Add(Me.UserPW_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label7)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label6)
        Me.UserDetailsGroupBox.Controls.Add(Me.VerifyOTP_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Verify_PB)
        Me.UserDetailsGroupBox.Controls.Add(Me.CurrTime_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label5)
        Me.UserDetailsGroupBox.Controls.Add(Me.SecretData_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label4)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label13)
        Me.UserDetailsGroupBox.Controls.Add(Me.OTP_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.FullName_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label3)
        Me.UserDetailsGroupBox.Controls.Add(Me.LoginName_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label2)
        Me.UserDetailsGroupBox.Controls.Add(Me.UserID_Txt)
        Me.UserDetailsGroupBox.Controls.Add(Me.Label1)
        Me.UserDetailsGroupBox.Location = New System.Drawing.Point(15, 32)
        Me.UserDetailsGroupBox.Name = "UserDetailsGroupBox"
        Me.UserDetailsGroupBox.Size = New System.Drawing.Size(624, 98)
        Me.UserDetailsGroupBox.TabIndex = 3
        Me.UserDetailsGroupBox.TabStop = False
        Me.UserDetailsGroupBox.Text = "User Details"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(456, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "User PW"
        '
        'UserPW_Txt
        '
        Me.UserPW_Txt.Location = New System.Drawing.Point(459, 70)
        Me.UserPW_Txt.Name = "UserPW_Txt"
        Me.UserPW_Txt.Size = New System.Drawing.Size(61, 20)
        Me.UserPW_Txt.TabIndex = 18
        Me.UserPW_Txt.Tag = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(342, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "To verify an OTP for selected user enter the OTP and press the button:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(361, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Verify OTP"
        '
        'VerifyOTP_Txt
        '
        Me.VerifyOTP_Txt.Location = New System.Drawing.Point(364, 70)
        Me.VerifyOTP_Txt.Name = "VerifyOTP_Txt"
        Me.VerifyOTP_Txt.Size = New System.Drawing.Size(89, 20)
        Me.VerifyOTP_Txt.TabIndex = 0
        Me.VerifyOTP_Txt.Tag = ""
        '
        'Verify_PB
        '
        Me.Verify_PB.Location = New System.Drawing.Point(547, 70)
        Me.Verify_PB.Name = "Verify_PB"
        Me.Verify_PB.Size = New System.Drawing.Size(71, 22)
        Me.Verify_PB.TabIndex = 1
        Me.Verify_PB.Text = "Verify"
        Me.Verify_PB.UseVisualStyleBackColor = True
        '
        'CurrTime_Txt
        '
        Me.CurrTime_Txt.Location = New System.Drawing.Point(459, 32)
        Me.CurrTime_Txt.Name = "CurrTime_Txt"
        Me.CurrTime_Txt.ReadOnly = True
        Me.CurrTime_Txt.Size = New System.Drawing.Size(159, 20)
        Me.CurrTime_Txt.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(456, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Current Time"
        '
        'FullName_Txt
        '
        Me.FullName_Txt.Location = New System.Drawing.Point(159, 32)
        Me.FullName_Txt.Name = "FullName_Txt"
        Me.FullName_Txt.ReadOnly = True
        Me.FullName_Txt.Size = New System.Drawing.Size(114, 20)
        Me.FullName_Txt.TabIndex = 5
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
        Me.LoginName_Txt.ReadOnly = True
        Me.LoginName_Txt.Size = New System.Drawing.Size(98, 20)
        Me.LoginName_Txt.TabIndex = 4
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
        Me.UserID_Txt.TabIndex = 3
        Me.UserID_Txt.Tag = "UserID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "#"
        '
        'UsersView1
        '
        Me.UsersView1.AllowUserToAddRows = False
        Me.UsersView1.AllowUserToDeleteRows = False
        Me.UsersView1.AllowUserToResizeRows = False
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
        Me.UsersView1.Location = New System.Drawing.Point(15, 148)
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
        Me.UsersView1.Size = New System.Drawing.Size(624, 157)
        Me.UsersView1.TabIndex = 2
        '
        'myUserOTPDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UserDetailsGroupBox)
        Me.Controls.Add(Me.UsersView1)
        Me.Name = "myUserOTPDetails"
        Me.Size = New System.Drawing.Size(660, 340)
        Me.UserDetailsGroupBox.ResumeLayout(False)
        Me.UserDetailsGroupBox.PerformLayout()
        CType(Me.UsersView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SecretData_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents OTP_Txt As System.Windows.Forms.TextBox
    Friend WithEvents UserDetailsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FullName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LoginName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UserID_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UsersView1 As System.Windows.Forms.DataGridView
    Friend WithEvents CurrTime_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VerifyOTP_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Verify_PB As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents UserPW_Txt As System.Windows.Forms.TextBox

End Class
