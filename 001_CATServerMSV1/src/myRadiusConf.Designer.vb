<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myRadiusConf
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myRadiusConf))
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbrClients = New System.Windows.Forms.ToolBar
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.cboNasType = New System.Windows.Forms.ComboBox
        Me.txtSecret = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtShortname = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnVerReset = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtVerifyOTP = New System.Windows.Forms.TextBox
        Me.btnVerUpdate = New System.Windows.Forms.Button
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.lvwClients = New System.Windows.Forms.ListView
        Me.columnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.pnlAdd = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnPrtDefault = New System.Windows.Forms.Button
        Me.btnPrtUpdate = New System.Windows.Forms.Button
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.groupBox2.SuspendLayout()
        Me.pnlAdd.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 3
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Text = "Refresh"
        Me.ToolBarButton1.ToolTipText = "Refresh Client List"
        '
        'tbrClients
        '
        Me.tbrClients.AutoSize = False
        Me.tbrClients.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6})
        Me.tbrClients.ButtonSize = New System.Drawing.Size(16, 16)
        Me.tbrClients.Dock = System.Windows.Forms.DockStyle.Left
        Me.tbrClients.DropDownArrows = True
        Me.tbrClients.ImageList = Me.ImageList
        Me.tbrClients.Location = New System.Drawing.Point(3, 16)
        Me.tbrClients.Name = "tbrClients"
        Me.tbrClients.ShowToolTips = True
        Me.tbrClients.Size = New System.Drawing.Size(50, 242)
        Me.tbrClients.TabIndex = 1
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 1
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Text = "Add"
        Me.ToolBarButton3.ToolTipText = "Add Client"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 2
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Text = "Edit"
        Me.ToolBarButton4.ToolTipText = "Edit Client"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 0
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Text = "Delete"
        Me.ToolBarButton6.ToolTipText = "Delete Client"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        Me.ImageList.Images.SetKeyName(2, "")
        Me.ImageList.Images.SetKeyName(3, "")
        '
        'cboNasType
        '
        Me.cboNasType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNasType.Items.AddRange(New Object() {"(none)", "cisco", "computone", "livingston", "max40xx", "multitech", "netserver", "pathras", "patton", "portslave", "tc", "usrhiper", "other"})
        Me.cboNasType.Location = New System.Drawing.Point(368, 8)
        Me.cboNasType.Name = "cboNasType"
        Me.cboNasType.Size = New System.Drawing.Size(121, 21)
        Me.cboNasType.TabIndex = 6
        '
        'txtSecret
        '
        Me.txtSecret.Location = New System.Drawing.Point(112, 56)
        Me.txtSecret.Name = "txtSecret"
        Me.txtSecret.Size = New System.Drawing.Size(100, 20)
        Me.txtSecret.TabIndex = 5
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(112, 32)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(100, 20)
        Me.txtAddress.TabIndex = 4
        '
        'txtShortname
        '
        Me.txtShortname.Location = New System.Drawing.Point(112, 8)
        Me.txtShortname.Name = "txtShortname"
        Me.txtShortname.Size = New System.Drawing.Size(100, 20)
        Me.txtShortname.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Secret"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Address"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Shortname"
        '
        'btnVerReset
        '
        Me.btnVerReset.Location = New System.Drawing.Point(600, 4)
        Me.btnVerReset.Name = "btnVerReset"
        Me.btnVerReset.Size = New System.Drawing.Size(75, 23)
        Me.btnVerReset.TabIndex = 14
        Me.btnVerReset.Text = "Reset"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 23)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Radius Port"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Verify OTP Executable"
        '
        'txtVerifyOTP
        '
        Me.txtVerifyOTP.Location = New System.Drawing.Point(128, 4)
        Me.txtVerifyOTP.Name = "txtVerifyOTP"
        Me.txtVerifyOTP.Size = New System.Drawing.Size(384, 20)
        Me.txtVerifyOTP.TabIndex = 11
        '
        'btnVerUpdate
        '
        Me.btnVerUpdate.Location = New System.Drawing.Point(520, 4)
        Me.btnVerUpdate.Name = "btnVerUpdate"
        Me.btnVerUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnVerUpdate.TabIndex = 15
        Me.btnVerUpdate.Text = "Update"
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.lvwClients)
        Me.groupBox2.Controls.Add(Me.pnlAdd)
        Me.groupBox2.Controls.Add(Me.tbrClients)
        Me.groupBox2.Location = New System.Drawing.Point(0, 67)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(686, 261)
        Me.groupBox2.TabIndex = 18
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Radius Clients"
        '
        'lvwClients
        '
        Me.lvwClients.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader2, Me.columnHeader1, Me.columnHeader3, Me.columnHeader4, Me.columnHeader5, Me.columnHeader6})
        Me.lvwClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwClients.GridLines = True
        Me.lvwClients.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwClients.Location = New System.Drawing.Point(53, 104)
        Me.lvwClients.Name = "lvwClients"
        Me.lvwClients.Size = New System.Drawing.Size(630, 154)
        Me.lvwClients.TabIndex = 0
        Me.lvwClients.UseCompatibleStateImageBehavior = False
        Me.lvwClients.View = System.Windows.Forms.View.Details
        '
        'columnHeader2
        '
        Me.columnHeader2.Text = "Shortname"
        Me.columnHeader2.Width = 108
        '
        'columnHeader1
        '
        Me.columnHeader1.Text = "Address"
        Me.columnHeader1.Width = 115
        '
        'columnHeader3
        '
        Me.columnHeader3.Text = "Secret"
        Me.columnHeader3.Width = 112
        '
        'columnHeader4
        '
        Me.columnHeader4.Text = "NAS Type"
        Me.columnHeader4.Width = 94
        '
        'columnHeader5
        '
        Me.columnHeader5.Text = "Login"
        Me.columnHeader5.Width = 87
        '
        'columnHeader6
        '
        Me.columnHeader6.Text = "Password"
        Me.columnHeader6.Width = 89
        '
        'pnlAdd
        '
        Me.pnlAdd.Controls.Add(Me.btnCancel)
        Me.pnlAdd.Controls.Add(Me.btnAdd)
        Me.pnlAdd.Controls.Add(Me.Label8)
        Me.pnlAdd.Controls.Add(Me.Label7)
        Me.pnlAdd.Controls.Add(Me.txtPassword)
        Me.pnlAdd.Controls.Add(Me.txtLogin)
        Me.pnlAdd.Controls.Add(Me.Label6)
        Me.pnlAdd.Controls.Add(Me.cboNasType)
        Me.pnlAdd.Controls.Add(Me.txtSecret)
        Me.pnlAdd.Controls.Add(Me.txtAddress)
        Me.pnlAdd.Controls.Add(Me.txtShortname)
        Me.pnlAdd.Controls.Add(Me.Label5)
        Me.pnlAdd.Controls.Add(Me.Label4)
        Me.pnlAdd.Controls.Add(Me.Label3)
        Me.pnlAdd.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAdd.Location = New System.Drawing.Point(53, 16)
        Me.pnlAdd.Name = "pnlAdd"
        Me.pnlAdd.Size = New System.Drawing.Size(630, 88)
        Me.pnlAdd.TabIndex = 2
        Me.pnlAdd.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(536, 48)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(536, 16)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "Add"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(264, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Password"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(264, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Login"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(368, 56)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 9
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(368, 32)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(100, 20)
        Me.txtLogin.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(264, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "NAS Type"
        '
        'btnPrtDefault
        '
        Me.btnPrtDefault.Location = New System.Drawing.Point(392, 28)
        Me.btnPrtDefault.Name = "btnPrtDefault"
        Me.btnPrtDefault.Size = New System.Drawing.Size(75, 23)
        Me.btnPrtDefault.TabIndex = 17
        Me.btnPrtDefault.Text = "Default"
        '
        'btnPrtUpdate
        '
        Me.btnPrtUpdate.Location = New System.Drawing.Point(312, 28)
        Me.btnPrtUpdate.Name = "btnPrtUpdate"
        Me.btnPrtUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnPrtUpdate.TabIndex = 16
        Me.btnPrtUpdate.Text = "Update"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(128, 28)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(176, 20)
        Me.txtPort.TabIndex = 10
        '
        'myRadiusConf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnVerReset)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtVerifyOTP)
        Me.Controls.Add(Me.btnVerUpdate)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.btnPrtDefault)
        Me.Controls.Add(Me.btnPrtUpdate)
        Me.Controls.Add(Me.txtPort)
        Me.Name = "myRadiusConf"
        Me.Size = New System.Drawing.Size(686, 338)
        Me.groupBox2.ResumeLayout(False)
        Me.pnlAdd.ResumeLayout(False)
        Me.pnlAdd.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClients As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents cboNasType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSecret As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtShortname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnVerReset As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVerifyOTP As System.Windows.Forms.TextBox
    Friend WithEvents btnVerUpdate As System.Windows.Forms.Button
    Friend WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lvwClients As System.Windows.Forms.ListView
    Friend WithEvents columnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlAdd As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnPrtDefault As System.Windows.Forms.Button
    Friend WithEvents btnPrtUpdate As System.Windows.Forms.Button
    Friend WithEvents txtPort As System.Windows.Forms.TextBox

End Class
