<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container()
        Dim changeAdminPW As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Change Admin Password")
        Dim companyDetails As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Company Details")
        Dim selectDSN As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Select DSN for your DB")
        Dim initCAT As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Initiate CAT")
        Dim adminPWNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Set Admin Password")
        Dim InstProcess As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Initiation Process", New System.Windows.Forms.TreeNode() {companyDetails, selectDSN, initCAT, adminPWNode})
        Dim ResetInst As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reset Installation")
        Dim currentSetUp As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Current Setup")
        Dim SysInfo As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("System Information", New System.Windows.Forms.TreeNode() {ResetInst, currentSetUp})
        Dim SysConfiguration As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("System Configuration", New System.Windows.Forms.TreeNode() {changeAdminPW, InstProcess, SysInfo})
        Dim impUsers As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Users List")
        Dim impData As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Data", New System.Windows.Forms.TreeNode() {impUsers})
        Dim expUsers As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export Users")
        Dim expLogons As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export Logons")
        Dim expEvents As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export Events")
        Dim expData As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export Data", New System.Windows.Forms.TreeNode() {expUsers, expLogons, expEvents})
        Dim defDSNNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Define DSN to Database")
        Dim startMonitor As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Start CAT Monitor")
        Dim sysTools As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("System Tools", New System.Windows.Forms.TreeNode() {impData, expData, defDSNNode, startMonitor})
        Dim addUserNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add/Change Identity details")
        Dim userOTPDetails As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Identity OTP Details")
        Dim usersMan As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Identity Manager", New System.Windows.Forms.TreeNode() {addUserNode, userOTPDetails})
        Dim eventsLog As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Event Log")
        Dim logonsLog As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Authentication Log")
        Dim eventsMan As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Event Viewer", New System.Windows.Forms.TreeNode() {eventsLog, logonsLog})
        Dim UpdateRadiusDetails As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Radius library Path")
        Dim radiusConf As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Configure Radius")
        Dim startStopRadius As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Start\Stop Radius")
        Dim EditRadiusUsers As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Radius Users Definitions")
        Dim EditRadiusClients As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Radius Clients Definitions")
        Dim TestRadius As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Test Radius")
        Dim RadiusMan As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Radius Management", New System.Windows.Forms.TreeNode() {UpdateRadiusDetails, radiusConf, startStopRadius, EditRadiusUsers, EditRadiusClients, TestRadius})
        Dim RptUsersList As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Users List")
        Dim RptLogonsDistByHoursHist As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Logons  By Hours")
        Dim RptEventsByDate As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Events By Date")
        Dim Reports As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", New System.Windows.Forms.TreeNode() {RptUsersList, RptLogonsDistByHoursHist, RptEventsByDate})
        Dim About As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("About")
        Dim AppTree1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Application Tree", New System.Windows.Forms.TreeNode() {SysConfiguration, sysTools, usersMan, eventsMan, RadiusMan, Reports, About})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.AppTree = New System.Windows.Forms.TreeView()
        Me.SmallImages = New System.Windows.Forms.ImageList(Me.components)
        Me.MyPanel = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.backNode = New System.Windows.Forms.ToolStripButton()
        Me.forwardNode = New System.Windows.Forms.ToolStripButton()
        Me.expandAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Locate = New System.Windows.Forms.ToolStripButton()
        Me.Clear = New System.Windows.Forms.ToolStripButton()
        Me.AddUser = New System.Windows.Forms.ToolStripButton()
        Me.DeleteUser = New System.Windows.Forms.ToolStripButton()
        Me.ResetSelection = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpdateUser = New System.Windows.Forms.ToolStripButton()
        Me.UserDisable = New System.Windows.Forms.ToolStripButton()
        Me.UserEnable = New System.Windows.Forms.ToolStripButton()
        Me.Randomize = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DisableUser = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AppTree
        '
        Me.AppTree.FullRowSelect = True
        Me.AppTree.HideSelection = False
        Me.AppTree.HotTracking = True
        Me.AppTree.ImageIndex = 0
        Me.AppTree.ImageList = Me.SmallImages
        Me.AppTree.Location = New System.Drawing.Point(12, 61)
        Me.AppTree.Name = "AppTree"
        changeAdminPW.ImageKey = "MAN2.ICO"
        changeAdminPW.Name = "ChangeAdminPW"
        changeAdminPW.Text = "Change Admin Password"
        companyDetails.ImageKey = "MAN2.ICO"
        companyDetails.Name = "CompanyDetails"
        companyDetails.Text = "Company Details"
        selectDSN.ImageKey = "fonfile.ico"
        selectDSN.Name = "SelectDSN"
        selectDSN.Text = "Select DSN for your DB"
        initCAT.ImageKey = "KEY.ICO"
        initCAT.Name = "initCAT"
        initCAT.Text = "Initiate CAT"
        adminPWNode.ImageKey = "KEYS2.ICO"
        adminPWNode.Name = "adminPW"
        adminPWNode.Text = "Set Admin Password"
        InstProcess.ImageKey = "install.ico"
        InstProcess.Name = "InstProcess"
        InstProcess.Text = "Initiation Process"
        InstProcess.ToolTipText = "Initiation Process to complete the installation"
        ResetInst.ImageKey = "install.ico"
        ResetInst.Name = "ResetInst"
        ResetInst.Text = "Reset Installation"
        currentSetUp.ImageKey = "Setup.ico"
        currentSetUp.Name = "currentSetUp"
        currentSetUp.Text = "Current Setup"
        SysInfo.ImageKey = "INFO4.ICO"
        SysInfo.Name = "SysInfo"
        SysInfo.Text = "System Information"
        SysConfiguration.ImageKey = "inifile.ico"
        SysConfiguration.Name = "SysConfiguration"
        SysConfiguration.Text = "System Configuration"
        impUsers.ImageKey = "SON.ICO"
        impUsers.Name = "ImpUsers"
        impUsers.Text = "Import Users List"
        impData.ImageKey = "DATA.ICO"
        impData.Name = "ImpData"
        impData.Text = "Import Data"
        expUsers.ImageKey = "COMUNITY.ICO"
        expUsers.Name = "ExpUsers"
        expUsers.Text = "Export Users"
        expLogons.ImageKey = "KEYBOARD.ICO"
        expLogons.Name = "ExpLogons"
        expLogons.Text = "Export Logons"
        expEvents.ImageKey = "CRACKER.ICO"
        expEvents.Name = "ExpEvents"
        expEvents.Text = "Export Events"
        expData.ImageKey = "DATA2.ICO"
        expData.Name = "ExpData"
        expData.Text = "Export Data"
        defDSNNode.ImageKey = "fonfile.ico"
        defDSNNode.Name = "DefDSN"
        defDSNNode.Text = "Define DSN to Database"
        startMonitor.ImageKey = "CATNew.ico"
        startMonitor.Name = "StartMonitor"
        startMonitor.Text = "Start CAT Monitor"
        sysTools.ImageKey = "TOOLS1.ICO"
        sysTools.Name = "SysTools"
        sysTools.Text = "System Tools"
        addUserNode.ImageKey = "user.ico"
        addUserNode.Name = "AddUser"
        addUserNode.Text = "Add/Change Identity details"
        userOTPDetails.ImageKey = "KEY.ICO"
        userOTPDetails.Name = "UserOTPDetails"
        userOTPDetails.Text = "Identity OTP Details"
        usersMan.Checked = True
        usersMan.ImageKey = "users.ico"
        usersMan.Name = "UsersMan"
        usersMan.Text = "Identity Manager"
        eventsLog.ImageKey = "inifile.ico"
        eventsLog.Name = "eventsLog"
        eventsLog.Text = "Event Log"
        logonsLog.ImageKey = "internetconnection.ico"
        logonsLog.Name = "logonsLog"
        logonsLog.Text = "Authentication Log"
        eventsMan.ImageIndex = 6
        eventsMan.Name = "EventsMan"
        eventsMan.Text = "Event Viewer"
        UpdateRadiusDetails.ImageKey = "FILES3.ICO"
        UpdateRadiusDetails.Name = "UpdateRadiusDetails"
        UpdateRadiusDetails.Text = "Radius library Path"
        radiusConf.ImageIndex = 4
        radiusConf.Name = "RadiusConf"
        radiusConf.Text = "Configure Radius"
        startStopRadius.ImageKey = "TRAFFIC.ICO"
        startStopRadius.Name = "StartStopRadius"
        startStopRadius.Text = "Start\Stop Radius"
        EditRadiusUsers.ImageKey = "users.ico"
        EditRadiusUsers.Name = "EditRadiusUsers"
        EditRadiusUsers.Text = "Radius Users Definitions"
        EditRadiusClients.ImageKey = "Workgroup.ico"
        EditRadiusClients.Name = "EditRadiusClients"
        EditRadiusClients.Text = "Radius Clients Definitions"
        TestRadius.ImageKey = "KEYBRD.ICO"
        TestRadius.Name = "TestRadius"
        TestRadius.Text = "Test Radius"
        RadiusMan.ImageKey = "otheroptions.ico"
        RadiusMan.Name = "RadiusMan"
        RadiusMan.Text = "Radius Management"
        RptUsersList.ImageKey = "UtilityText.ico"
        RptUsersList.Name = "rptUsersList"
        RptUsersList.Text = "Users List"
        RptLogonsDistByHoursHist.ImageKey = "GRAPH09.ICO"
        RptLogonsDistByHoursHist.Name = "rptLogonsDistByHoursHist"
        RptLogonsDistByHoursHist.Text = "Logons  By Hours"
        RptEventsByDate.ImageKey = "GRAPH01.ICO"
        RptEventsByDate.Name = "rptEventsByDate"
        RptEventsByDate.Text = "Events By Date"
        Reports.ImageKey = "NOTE12.ICO"
        Reports.Name = "Reports"
        Reports.Text = "Reports"
        About.Name = "About"
        About.Text = "About"
        AppTree1.ImageKey = "TREE.ICO"
        AppTree1.Name = "AppTree"
        AppTree1.SelectedImageKey = "CAT1.ico"
        AppTree1.Text = "Application Tree"
        Me.AppTree.Nodes.AddRange(New System.Windows.Forms.TreeNode() {AppTree1})
        Me.AppTree.SelectedImageIndex = 0
        Me.AppTree.ShowNodeToolTips = True
        Me.AppTree.Size = New System.Drawing.Size(204, 310)
        Me.AppTree.TabIndex = 1
        '
        'SmallImages
        '
        Me.SmallImages.ImageStream = CType(resources.GetObject("SmallImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SmallImages.TransparentColor = System.Drawing.Color.Transparent
        Me.SmallImages.Images.SetKeyName(0, "CAT1.ico")
        Me.SmallImages.Images.SetKeyName(1, "inifile.ico")
        Me.SmallImages.Images.SetKeyName(2, "user.ico")
        Me.SmallImages.Images.SetKeyName(3, "users.ico")
        Me.SmallImages.Images.SetKeyName(4, "otheroptions.ico")
        Me.SmallImages.Images.SetKeyName(5, "TOOLS1.ICO")
        Me.SmallImages.Images.SetKeyName(6, "Workgroup.ico")
        Me.SmallImages.Images.SetKeyName(7, "install.ico")
        Me.SmallImages.Images.SetKeyName(8, "TREE.ICO")
        Me.SmallImages.Images.SetKeyName(9, "COMUNITY.ICO")
        Me.SmallImages.Images.SetKeyName(10, "CRACKER.ICO")
        Me.SmallImages.Images.SetKeyName(11, "DATA2.ICO")
        Me.SmallImages.Images.SetKeyName(12, "DATA.ICO")
        Me.SmallImages.Images.SetKeyName(13, "INFO4.ICO")
        Me.SmallImages.Images.SetKeyName(14, "INSTALL.ICO")
        Me.SmallImages.Images.SetKeyName(15, "KEY.ICO")
        Me.SmallImages.Images.SetKeyName(16, "KEYBOARD.ICO")
        Me.SmallImages.Images.SetKeyName(17, "KEYS2.ICO")
        Me.SmallImages.Images.SetKeyName(18, "Setup.ico")
        Me.SmallImages.Images.SetKeyName(19, "SON.ICO")
        Me.SmallImages.Images.SetKeyName(20, "fonfont.ico")
        Me.SmallImages.Images.SetKeyName(21, "fonfile.ico")
        Me.SmallImages.Images.SetKeyName(22, "inifile.ico")
        Me.SmallImages.Images.SetKeyName(23, "internetconnection.ico")
        Me.SmallImages.Images.SetKeyName(24, "NOTE12.ICO")
        Me.SmallImages.Images.SetKeyName(25, "GRAPH01.ICO")
        Me.SmallImages.Images.SetKeyName(26, "GRAPH09.ICO")
        Me.SmallImages.Images.SetKeyName(27, "GRAPH11.ICO")
        Me.SmallImages.Images.SetKeyName(28, "UtilityText.ico")
        Me.SmallImages.Images.SetKeyName(29, "MAN2.ICO")
        Me.SmallImages.Images.SetKeyName(30, "KEYBRD.ICO")
        Me.SmallImages.Images.SetKeyName(31, "TRAFFIC.ICO")
        Me.SmallImages.Images.SetKeyName(32, "FILES3.ICO")
        Me.SmallImages.Images.SetKeyName(33, "CATNew.ico")
        '
        'MyPanel
        '
        Me.MyPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MyPanel.Location = New System.Drawing.Point(234, 61)
        Me.MyPanel.Name = "MyPanel"
        Me.MyPanel.Size = New System.Drawing.Size(332, 309)
        Me.MyPanel.TabIndex = 2
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.backNode, Me.forwardNode, Me.expandAll, Me.ToolStripSeparator3, Me.Locate, Me.Clear, Me.AddUser, Me.DeleteUser, Me.ResetSelection, Me.ToolStripSeparator2, Me.UpdateUser, Me.UserDisable, Me.UserEnable, Me.Randomize})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(587, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'backNode
        '
        Me.backNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.backNode.Image = CType(resources.GetObject("backNode.Image"), System.Drawing.Image)
        Me.backNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.backNode.Name = "backNode"
        Me.backNode.Size = New System.Drawing.Size(23, 22)
        Me.backNode.Tag = "A"
        Me.backNode.Text = "ToolStripButton1"
        Me.backNode.ToolTipText = "Move up"
        '
        'forwardNode
        '
        Me.forwardNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.forwardNode.Image = CType(resources.GetObject("forwardNode.Image"), System.Drawing.Image)
        Me.forwardNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.forwardNode.Name = "forwardNode"
        Me.forwardNode.Size = New System.Drawing.Size(23, 22)
        Me.forwardNode.Tag = "A"
        Me.forwardNode.Text = "ToolStripButton1"
        Me.forwardNode.ToolTipText = "Move down"
        '
        'expandAll
        '
        Me.expandAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.expandAll.Image = CType(resources.GetObject("expandAll.Image"), System.Drawing.Image)
        Me.expandAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.expandAll.Name = "expandAll"
        Me.expandAll.Size = New System.Drawing.Size(23, 22)
        Me.expandAll.Tag = "A"
        Me.expandAll.Text = "ToolStripButton1"
        Me.expandAll.ToolTipText = "Expand all tree nodes"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator3.Tag = "A"
        '
        'Locate
        '
        Me.Locate.Image = CType(resources.GetObject("Locate.Image"), System.Drawing.Image)
        Me.Locate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Locate.Name = "Locate"
        Me.Locate.Size = New System.Drawing.Size(51, 22)
        Me.Locate.Text = "Filter"
        Me.Locate.Visible = False
        '
        'Clear
        '
        Me.Clear.Image = CType(resources.GetObject("Clear.Image"), System.Drawing.Image)
        Me.Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(52, 22)
        Me.Clear.Text = "Clear"
        Me.Clear.ToolTipText = "Clear"
        '
        'AddUser
        '
        Me.AddUser.Image = CType(resources.GetObject("AddUser.Image"), System.Drawing.Image)
        Me.AddUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddUser.Name = "AddUser"
        Me.AddUser.Size = New System.Drawing.Size(87, 22)
        Me.AddUser.Text = "Add Identity"
        Me.AddUser.ToolTipText = "Add new Identity"
        '
        'DeleteUser
        '
        Me.DeleteUser.Image = CType(resources.GetObject("DeleteUser.Image"), System.Drawing.Image)
        Me.DeleteUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteUser.Name = "DeleteUser"
        Me.DeleteUser.Size = New System.Drawing.Size(107, 22)
        Me.DeleteUser.Text = "Remove Identity"
        Me.DeleteUser.ToolTipText = "Remove an Identity from the list"
        '
        'ResetSelection
        '
        Me.ResetSelection.Image = CType(resources.GetObject("ResetSelection.Image"), System.Drawing.Image)
        Me.ResetSelection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResetSelection.Name = "ResetSelection"
        Me.ResetSelection.Size = New System.Drawing.Size(101, 22)
        Me.ResetSelection.Text = "Reset Selection"
        Me.ResetSelection.ToolTipText = "Reset Selection and show all records"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'UpdateUser
        '
        Me.UpdateUser.Image = CType(resources.GetObject("UpdateUser.Image"), System.Drawing.Image)
        Me.UpdateUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UpdateUser.Name = "UpdateUser"
        Me.UpdateUser.Size = New System.Drawing.Size(103, 22)
        Me.UpdateUser.Text = "Update Identity"
        Me.UpdateUser.ToolTipText = "Update selected Identity"
        '
        'UserDisable
        '
        Me.UserDisable.Image = CType(resources.GetObject("UserDisable.Image"), System.Drawing.Image)
        Me.UserDisable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UserDisable.Name = "UserDisable"
        Me.UserDisable.Size = New System.Drawing.Size(102, 20)
        Me.UserDisable.Text = "Disable Identity"
        Me.UserDisable.ToolTipText = "Disable selected Identity"
        '
        'UserEnable
        '
        Me.UserEnable.Image = CType(resources.GetObject("UserEnable.Image"), System.Drawing.Image)
        Me.UserEnable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UserEnable.Name = "UserEnable"
        Me.UserEnable.Size = New System.Drawing.Size(100, 20)
        Me.UserEnable.Text = "Enable Identity"
        Me.UserEnable.ToolTipText = "Enable Identity from today"
        '
        'Randomize
        '
        Me.Randomize.Image = CType(resources.GetObject("Randomize.Image"), System.Drawing.Image)
        Me.Randomize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Randomize.Name = "Randomize"
        Me.Randomize.Size = New System.Drawing.Size(91, 20)
        Me.Randomize.Text = "Change Seed"
        Me.Randomize.ToolTipText = "Generate a new Random string for Identity"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'DisableUser
        '
        Me.DisableUser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DisableUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DisableUser.Name = "DisableUser"
        Me.DisableUser.Size = New System.Drawing.Size(23, 22)
        Me.DisableUser.Text = "ToolStripButton1"
        Me.DisableUser.ToolTipText = "Disable existing user"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.SupportToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.SupportToolStripMenuItem.Text = "Support"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(587, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(587, 398)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MyPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.AppTree)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "CAT Server Management System"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AppTree As System.Windows.Forms.TreeView
    Friend WithEvents MyPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SmallImages As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Locate As System.Windows.Forms.ToolStripButton
    Friend WithEvents Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddUser As System.Windows.Forms.ToolStripButton
    Friend WithEvents DisableUser As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UserDisable As System.Windows.Forms.ToolStripButton
    Friend WithEvents UserEnable As System.Windows.Forms.ToolStripButton
    Friend WithEvents UpdateUser As System.Windows.Forms.ToolStripButton
    Friend WithEvents backNode As System.Windows.Forms.ToolStripButton
    Friend WithEvents forwardNode As System.Windows.Forms.ToolStripButton
    Friend WithEvents expandAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetSelection As System.Windows.Forms.ToolStripButton
    Friend WithEvents Randomize As System.Windows.Forms.ToolStripButton
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteUser As System.Windows.Forms.ToolStripButton

End Class
