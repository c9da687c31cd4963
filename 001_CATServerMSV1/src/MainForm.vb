' Main window of the management console: selecting a node in the navigation tree either loads one
' screen into a panel, sets shared selection and report globals, or starts an outside program.
' MainForm_Load runs first. It reads the command line and saved settings, configures SCV, decides
' whether the system is initialized, prunes tree branches and asks for a login when a password is
' stored. AppTree_AfterSelect clears the panel and hides toolbar buttons, then LoadPanel adds the
' new screen, records it and shows that screen's buttons. The toolbar handlers then call methods
' late-bound on whatever screen LoadPanel last recorded.
Imports CATSERVERDLL2Lib

Public Class MainForm

    ''' <summary>
    ''' Declared As Object so toolbar handlers can call screen methods late-bound. It is assigned
    ''' only in LoadPanel, so after AfterSelect clears the panel it still refers to the removed
    ''' control until LoadPanel runs again; handlers guard with a Controls.Count check.
    ''' </summary>
    Dim currPanel1Control As Object 'used to store the current control on myPanel 

    ''' <summary>
    ''' Built in MainForm_Load as every command-line argument preceded by one space, e.g. arguments
    ''' DM=1 and X give " DM=1 X"; PrsCom searches this string.
    ''' </summary>
    Dim Command As String = ""

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: clear the panel, hide buttons, record CurrNode, apply the
    ''' initialization and SMB gates, then dispatch on the node name. Branches that start a program
    ''' or dialog (DefDSN, StartMonitor, EditRadiusUsers, TestRadius, EditRadiusClients, About)
    ''' never call LoadPanel, so the panel stays empty for them.
    ''' </summary>
    Private Sub AppTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles AppTree.AfterSelect
        Dim objItem As Object
        Debug.Print("AppTree_AfterSelect: " & e.Node.Name)
        ' Clearing here is what lets LoadPanel treat Controls(0) as the new screen; if a control
        ' were left behind, the older one would stay at index 0.
        MyPanel.Controls.Clear()
        ' Items are read as Object, so Tag and Visible are late-bound; any item whose Tag is not
        ' "A" is hidden, and LoadPanel re-shows only the buttons the new screen uses.
        For Each objItem In ToolStrip1.Items ' hide all tool strip buttons except the A class
            If objItem.Tag <> "A" Then objItem.Visible = False
        Next
        CurrNode = e.Node
        ' Until initialization completes, only the install-process nodes and About may be opened.
        ' When SystemIsInitialized is True, MainForm_Load has already removed the InstProcess
        ' branch, so the path below is only reached while that branch still exists.
        If SystemIsInitialized = False Then
            Select Case e.Node.Name
                Case "CompanyDetails", "SelectDSN", "initCAT", "adminPW", "ResetInst", "About"
                Case Else
                    MsgBox("Please finish the installation first.", MsgBoxStyle.Exclamation, "Initiation Message")
                    ' Setting SelectedNode raises AfterSelect again for CompanyDetails, which is
                    ' in the allowed list above, so the redirect does not repeat.
                    AppTree.SelectedNode = AppTree.Nodes("AppTree").Nodes("SysConfiguration").Nodes("InstProcess").Nodes("CompanyDetails")
                    Exit Sub
            End Select
        Else
            ' The panel was already cleared, so a blocked report or export node leaves an empty
            ' panel after the message.
            If MySettings.SystemType = "SMB" Then
                'reports and export not available in the SMB version
                Select Case e.Node.Name
                    Case "rptEventsByDate", "rptLogonsDistByHoursHist", "rptUsersList", "ExpUsers", "ExpLogons", "ExpEvents"
                        MsgBox("The SMB version does not include this option.", MsgBoxStyle.Exclamation, "SMB Version")
                        Exit Sub
                End Select
            End If
        End If
        Select Case e.Node.Name
            Case "CompanyDetails"
                LoadPanel(e.Node.Name)
            Case "SelectDSN"
                LoadPanel(e.Node.Name)
            Case "DefDSN"
                Dim myprocess As New Process
                ' Opens the Windows ODBC Data Source Administrator from a fixed system path so a
                ' DSN can be defined; the panel is left empty.
                myprocess.StartInfo.FileName = "C:\WINDOWS\system32\odbcad32.exe"
                myprocess.Start()
            Case "initCAT"
                LoadPanel(e.Node.Name)
            Case "adminPW"
                LoadPanel(e.Node.Name)
            Case "ResetInst"
                LoadPanel(e.Node.Name)
            Case "currentSetUp"
                LoadPanel(e.Node.Name)
            Case "StartMonitor"
                ' Checked by process name first so a second Monitor is not started; the existing
                ' window is not brought forward.
                If ProcessIsActive("CATMonitor") Then
                    MsgBox("CAT Monitor is already open.", MsgBoxStyle.Information, "CAT Monitor")
                    Exit Sub
                End If
                ' Existence is checked in StartupPath, and the Monitor is started from that folder.
                If IO.File.Exists(Application.StartupPath & "\CATMonitor.exe") Then
                    Dim myprocess As New Process
                    Try
                        myprocess.StartInfo.FileName = IO.Path.Combine(Application.StartupPath, "CATMonitor.exe")
                        myprocess.StartInfo.WorkingDirectory = Application.StartupPath
                        myprocess.Start()
                        Exit Sub
                    Catch er As Exception
                        AddToLog("Could not start the CAT Monitor. Err: " & er.Message, "DEBUG")
                        MsgBox("Could not start the CAT Monitor. Err: " & er.Message, MsgBoxStyle.Information, "CAT Monitor")
                        Exit Sub
                    End Try
                Else
                    AddToLog("Could not find the CAT Monitor at: " & Application.StartupPath, "DEBUG")
                    MsgBox("Could not find the CAT Monitor at: " & Application.StartupPath, MsgBoxStyle.Information, "CAT Monitor")
                    Exit Sub
                End If
            Case "AddUser"
                LoadPanel(e.Node.Name)
            Case "UserOTPDetails"
                LoadPanel(e.Node.Name)
            Case "ChangeAdminPW"
                LoadPanel(e.Node.Name)
            Case "eventsLog"
                LoadPanel(e.Node.Name)
            Case "logonsLog"
                LoadPanel(e.Node.Name)
            Case "ExpUsers"
                ' Export cases only set shared globals and then load the ExportFile screen. The
                ' Selection lists are comma-terminated (each name followed by a comma, e.g.
                ' "CellularType," holds one name), and an empty string means no entries.
                CurrReportSQL = "SELECT UserID, LoginName, FullName, CreationDate, Enabled, ExpirationDate, Email, Comment, Administrator,Creator,SMSEnabled, SMSNumber, CellularNo, CellularType, OrgUnit FROM Users"
                CurrExportTable = "Users Table"
                CurrSelectionTable = "Users"
                CurrSelectionFields = "LoginName,FullName,CreationDate,ExpirationDate,Enabled,Email,Comment,Administrator,SMSEnabled,SMSNumber,CellularNo,CellularType,OrgUnit,"
                CurrSelectionCombos = "CellularType,"
                CurrSelectionLists = "OrgUnit,"
                LoadPanel("ExportFile")
            Case "ExpLogons"
                CurrReportSQL = "SELECT * FROM QLogons"
                CurrExportTable = "Logons Events"
                CurrSelectionTable = "QLogons"
                CurrSelectionFields = "Date,LoginName,FullName,UserAgent,RemoteAddress,"
                CurrSelectionCombos = ""
                CurrSelectionLists = ""
                LoadPanel("ExportFile")
            Case "ExpEvents"
                CurrReportSQL = "SELECT * FROM QEventsLog"
                CurrExportTable = "Events List"
                CurrSelectionTable = "QEventsLog"
                CurrSelectionFields = "Date,LoginName,FullName,EventID,Description,Comment,"
                CurrSelectionCombos = ""
                CurrSelectionLists = "Description,Comment,"
                LoadPanel("ExportFile")
                'report management
            Case "rptUsersList"
                ' Report cases set the same selection globals plus the .rdlc file name, title and
                ' selection flag before creating ViewReportForm. A form that reads these globals
                ' when it is built or loaded therefore sees this report's values. It is shown
                ' modelessly, and the panel only shows a placeholder.
                CurrReport = "rptUsersList.rdlc"
                CurrReportSQL = "SELECT UserID, LoginName, FullName, CreationDate, Enabled, ExpirationDate, Email, Comment, Administrator,Creator,SMSEnabled, SMSNumber, CellularNo, CellularType, OrgUnit FROM Users"
                CurrReportTitle = "CAT Registered Users List"
                CurrReportEnableSelection = True
                CurrSelectionTable = "Users"
                CurrSelectionFields = "LoginName,FullName,CreationDate,ExpirationDate,Enabled,Email,Comment,Administrator,SMSEnabled,SMSNumber,CellularNo,CellularType,OrgUnit,"
                CurrSelectionCombos = "CellularType,"
                CurrSelectionLists = "OrgUnit,"
                Dim myreport As New ViewReportForm
                myreport.Show()
                LoadPanel("Report")
            Case "rptLogonsDistByHoursHist"
                CurrReport = "rptLogonsDistByHoursHist.rdlc"
                CurrReportSQL = "select * from QLogons;"
                CurrReportTitle = "CAT Logons By Hours"
                CurrReportEnableSelection = True
                CurrSelectionTable = "QLogons"
                CurrSelectionFields = "Date,LoginName,FullName,UserAgent,RemoteAddress,"
                CurrSelectionCombos = ""
                CurrSelectionLists = ""
                Dim myreport As New ViewReportForm
                myreport.Show()
                LoadPanel("Report")
            Case "rptEventsByDate"
                CurrReport = "rptEventsByDate.rdlc"
                CurrReportSQL = "select * from QEventsLog;"
                CurrReportTitle = "CAT Events By Date"
                CurrReportEnableSelection = True
                CurrSelectionTable = "QEventsLog"
                CurrSelectionFields = "Date,LoginName,FullName,EventID,Description,Comment,"
                CurrSelectionCombos = ""
                CurrSelectionLists = "Description,Comment,"
                Dim myreport As New ViewReportForm
                myreport.Show()
                LoadPanel("Report")
                'Radius Management
            Case "UpdateRadiusDetails"
                LoadPanel(e.Node.Name)
            Case "RadiusConf"
                LoadPanel(e.Node.Name)
            Case "StartStopRadius"
                LoadPanel(e.Node.Name)
            Case "EditRadiusUsers"
                ' With UseShellExecute False and the working directory set to RadiusPATH, the
                ' quoted relative argument names the users file under that folder. A start failure
                ' is only printed to the debug output.
                Dim myprocess As New Process
                Try
                    myprocess.StartInfo.FileName = "write.exe"
                    myprocess.StartInfo.Arguments = """etc\raddb\users"""
                    myprocess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                    myprocess.StartInfo.UseShellExecute = False
                    myprocess.StartInfo.WorkingDirectory = MySettings.RadiusPATH
                    myprocess.Start()
                    Exit Sub
                Catch er As Exception
                    Debug.Print(er.Message)
                End Try
            Case "TestRadius"
                ' The message box is modal, so the test utility starts only after the user closes
                ' these instructions.
                MsgBox("The NTRadPing Test Utility is a Radius client applicatio. " & ControlChars.CrLf & _
                "You should set the RADIUS Server/Port to: localhost / 1812" & ControlChars.CrLf & _
                "the RADIUS Secret key to: testing123" & ControlChars.CrLf & _
                "Choose Request Type: Authentication Request" & ControlChars.CrLf & _
                "Enter the User name and in the Password enter the OTP and Send" _
                & ControlChars.CrLf & ControlChars.CrLf & _
                "Press Enter to continue.", MsgBoxStyle.Information, "Radius Testing")

                Dim sFileName As String = Application.StartupPath & "\NTRadPing.exe"

                Try
                    Dim myProcess As New Process
                    ' Removes a "\bin\Debug" segment so that, when run from that build folder, the
                    ' utility is looked for two folders up; any other path passes through
                    ' unchanged.
                    sFileName = Replace(sFileName, "\bin\Debug", "")
                    myProcess.StartInfo.FileName = sFileName
                    myProcess.Start()
                    ' Blocks the UI thread for up to one second; the return value is ignored and
                    ' the utility keeps running.
                    myProcess.WaitForExit(1000)
                Catch err As Exception
                    AddToLog("Problem starting: " & sFileName, "DEBUG")
                    Debug.Print("Problem starting: " & sFileName & " error: " & err.Message)
                End Try


            ' Same launch pattern as EditRadiusUsers, opening clients.conf under RadiusPATH.
            Case "EditRadiusClients"
                Dim myprocess As New Process
                Try
                    myprocess.StartInfo.FileName = "write.exe"
                    myprocess.StartInfo.Arguments = """etc\raddb\clients.conf"""
                    myprocess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                    myprocess.StartInfo.UseShellExecute = False
                    myprocess.StartInfo.WorkingDirectory = MySettings.RadiusPATH
                    myprocess.Start()
                    Exit Sub
                Catch er As Exception
                    Debug.Print(er.Message)
                End Try
            Case "About"
                AboutBox1.ShowDialog()
            ' Any node not listed, such as a group heading, loads the "please make a selection"
            ' placeholder.
            Case Else
                LoadPanel("PleaseMakeASelection")

        End Select

    End Sub
    ''' <summary>
    ''' Adds exactly one new control per call, since every Case, including Else, adds one. It
    ''' expects the caller to have cleared MyPanel first, as AfterSelect does, because Controls(0)
    ''' is taken as the current screen. Shows only the toolbar buttons that screen supports; the
    ''' Click handlers below rely on that to call only methods the screen has.
    ''' </summary>
    Public Sub LoadPanel(ByVal PID As String)
        Me.Cursor = Cursors.WaitCursor
        Select Case PID
            Case "CompanyDetails"
                MyPanel.Controls.Add(New myCompanyDetails)
            Case "SelectDSN"
                MyPanel.Controls.Add(New mySelectDSN)
            Case "initCAT"
                MyPanel.Controls.Add(New myInitCAT)
            Case "adminPW"
                MyPanel.Controls.Add(New myAdminPassword)
            Case "ResetInst"
                MyPanel.Controls.Add(New myResetInst)
            Case "currentSetUp"
                MyPanel.Controls.Add(New myCurrentSetUp)
            Case "AddUser"
                ToolStrip1.Items("Locate").Visible = True
                ToolStrip1.Items("Clear").Visible = True
                ToolStrip1.Items("AddUser").Visible = True
                ToolStrip1.Items("DeleteUser").Visible = True
                ToolStrip1.Items("UpdateUser").Visible = True
                ToolStrip1.Items("UserDisable").Visible = True
                ToolStrip1.Items("UserEnable").Visible = True
                ToolStrip1.Items("ResetSelection").Visible = True
                ToolStrip1.Items("Randomize").Visible = True
                MyPanel.Controls.Add(New myAddUsers)
            Case "UserOTPDetails"
                ToolStrip1.Items("Locate").Visible = True
                ToolStrip1.Items("Clear").Visible = True
                ToolStrip1.Items("ResetSelection").Visible = True
                MyPanel.Controls.Add(New myUserOTPDetails)
            Case "ChangeAdminPW"
                ToolStrip1.Items("Clear").Visible = True
                MyPanel.Controls.Add(New myChangeAdminPW)
            Case "eventsLog"
                ToolStrip1.Items("Locate").Visible = True
                ToolStrip1.Items("ResetSelection").Visible = True
                MyPanel.Controls.Add(New myEventsLog)
            Case "logonsLog"
                ToolStrip1.Items("Locate").Visible = True
                ToolStrip1.Items("ResetSelection").Visible = True
                MyPanel.Controls.Add(New myLogonsLog)
            Case "ExportFile"
                ToolStrip1.Items("Locate").Visible = True
                MyPanel.Controls.Add(New myExportFile)
            Case "UpdateRadiusDetails"
                MyPanel.Controls.Add(New myUpdateRadiusDetails)
            Case "RadiusConf"
                MyPanel.Controls.Add(New myRadiusConf)
            Case "StartStopRadius"
                MyPanel.Controls.Add(New myStartStopRadius)
            Case "Report"
                MyPanel.Controls.Add(New myReportIsShowing)
            Case Else
                MyPanel.Controls.Add(New myPleaseMakeASelection)
        End Select
        ' Always true after the Select. The screen is sized 15 pixels shorter than the panel;
        ' MainForm_Resize later resizes it with a 20-pixel margin.
        If MyPanel.Controls.Count > 0 Then
            currPanel1Control = MyPanel.Controls(0)
            MyPanel.Controls(0).Size = New Size(MyPanel.Size.Width, MyPanel.Size.Height - 15)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MainForm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    ''' <summary>
    ''' Startup order matters: globals are reset, then the command line is read, then settings. SCV
    ''' is set up only when a DSN exists, and the login runs last. A successful login selects a
    ''' node, and that selection loads the first screen through AfterSelect.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Init As Boolean
        Dim FirstTime As Boolean = False
        Dim dsn As String

        AdminID = "root"
        DefDSN = ""
        SystemIsInitialized = False
        DebugMode = ""

        ' check the variables...
        Try
            Dim Cnt As Integer = 0
            ' The loop concatenates with a leading space, so Command starts with a space whenever
            ' there is at least one argument; any exception leaves it empty.
            For Cnt = 0 To My.Application.CommandLineArgs.Count - 1
                Command = Command & " " & My.Application.CommandLineArgs.Item(Cnt)
            Next
        Catch er As Exception
            Command = ""
        End Try
        If Len(Trim(Command)) > 0 Then
            ' PrsCom returns the text after "DM=" up to the next space, e.g. " DM=1 X" gives "1".
            If InStr(Command, "DM=") > 0 Then
                DebugMode = PrsCom("DM=")
            End If
        End If

        Text = "CAT Management System  Version 3.1"
        ' if no Settings file is found then get it from the User

        FirstTime = False
        ' An empty saved DSN marks a first run; a non-empty one replaces the empty DefDSN set
        ' above.
        dsn = MySettings.DefDSN

        If dsn <> DefDSN And dsn <> "" Then
            DefDSN = dsn
        End If
        If dsn = "" Then
            FirstTime = True
        End If

        DBType = MySettings.DBType
        Radius = MySettings.UsingRadius
        UsingFixedPW = MySettings.UsingFixedPW
        ' Built even on a first run, when it is just "DSN=".
        strConn = "DSN=" & DefDSN

        If FirstTime = False Then
            SCV.DSN = DefDSN
            ' Settings values 0, 1 and 2 map to SQL, Oracle and MySQL; any other value leaves
            ' SCV.DBType unchanged.
            Select Case DBType
                Case 0
                    SCV.DBType = DBTypeEnum.eSQLDB
                Case 1
                    SCV.DBType = DBTypeEnum.eOracleDB
                Case 2
                    SCV.DBType = DBTypeEnum.eMySQLDB
            End Select
            Try
                ' Init is True when SCV.Initialized is non-zero. If this block throws, Init keeps
                ' its default False, and the user chooses between resetting the installation and
                ' closing the form.
                Init = (SCV.Initialized <> 0)
                SCV.RegKey = MySettings.CompanyCATKey
                Text = "CAT Management System " & MySettings.SystemType & " Version 3.1"
                AddToLog("MainForm - Init is: " & Init, "DEBUG")
            Catch er As Exception
                Debug.Print("MainForm - Init error: " & er.Message)
                AddToLog("MainForm - Init error: " & er.Message, "DEBUG")
                If MsgBox("An error occured when trying to verify the CAT Init. This could be because the Database is not found (or not started). " & _
                ControlChars.CrLf & "You can Reset the installation now and continue, or Abort to identify and fix the problem. " & _
                ControlChars.CrLf & "Please press OK to Reset Installation or Cancel to Abort. ", MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel, "About to Shutdown") = MsgBoxResult.Ok Then
                    ResetInstallation()
                Else
                    Close()
                End If
            End Try
            ' here we check if the Password is present.. if not the system is not initiated and verify what is initiated
            If Init = False Or MySettings.Password = "" Then
                MySettings.Password = ""
                AddToLog("MainForm - Init false or Settings Password is empty", "DEBUG")
            Else
                ' Removing the install branch here is why AfterSelect only looks up that branch
                ' while the system is uninitialized.
                AppTree.Nodes("AppTree").Nodes("SysConfiguration").Nodes("InstProcess").Remove() 'remove the initiation process
                SystemIsInitialized = True
                If MySettings.UsingRadius = False Then
                    AppTree.Nodes("AppTree").Nodes("RadiusMan").Remove() 'remove the Radius tree
                    AddToLog("MainForm - removing Radius tree", "DEBUG")
                End If
                AddToLog("MainForm - saving Settings DefDSN: " & DefDSN & " and DBType: " & DBType, "DEBUG")
            End If
        Else
            ' The splash is closed before the modal welcome dialog so it does not stay on screen
            ' with it; a failure is only printed to debug output.
            Try 'close the Splash Screen
                CatSplashScreen.CloseMe()
            Catch er As Exception
                Debug.Print("Error closing Splash: " + er.Message)
            End Try
            WelcomeForm.ShowDialog()
            AddToLog("MainForm - first time. After dialog", "DEBUG")
        End If

        ' With AdminPW empty, a login is required exactly when a password is stored, so first runs
        ' and uninitialized systems skip it.
        AdminPW = ""
        If MySettings.Password <> AdminPW Then
            LoginSucceeded = False
            frmLogin.ShowDialog()
            ' if still not initialized or data is wrong, then shut down
            If LoginSucceeded = False Then
                MsgBox("Logon failed. System is shutting down.", MsgBoxStyle.Exclamation, "Logon message")
                Me.Close()
                Exit Sub
            End If
            ' Selecting this node raises AfterSelect, which loads the AddUser screen and its
            ' toolbar buttons.
            Me.AppTree.SelectedNode = Me.AppTree.Nodes("AppTree").Nodes("UsersMan").Nodes("AddUser")
        End If

        If FirstTime = True Then 'moved it here as the user object was not generated when the company details screen was shown when Startup was called - it is called within the Leave Event
            Dim CompanyDetailsTreeNode As TreeNode = AppTree.Nodes("AppTree").Nodes("SysConfiguration").Nodes("InstProcess").Nodes("CompanyDetails")
            ' EnsureVisible expands the parent nodes so the selected first-run node can be seen in
            ' the tree.
            CompanyDetailsTreeNode.EnsureVisible()
            AppTree.SelectedNode = CompanyDetailsTreeNode
        End If

        ' Maximizing raises Resize, which fits the panel and the loaded screen to the new window
        ' size.
        WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Panel size comes from the form size minus the tree width and fixed margins. For example, a
    ''' 1024x768 form with a 250-wide tree gives a 719x658 panel, a tree height of 658, and a
    ''' 719x638 screen.
    ''' </summary>
    Private Sub MainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyPanel.Size = New Size(Me.Width - AppTree.Size.Width - 55, Me.Height - 110)
        AppTree.Size = New Size(AppTree.Size.Width, MyPanel.Size.Height)
        If MyPanel.Controls.Count > 0 Then
            MyPanel.Controls(0).Size = New Size(MyPanel.Size.Width, MyPanel.Size.Height - 20)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the Name of the control in the panel, because the screens expose differently
    ''' named locate methods (both log screens use LocateEvent). A late-bound call that fails is
    ''' caught and logged with the control name.
    ''' </summary>
    Private Sub Locate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Locate.Click
        If MyPanel.Controls.Count > 0 Then
            Try
                Select Case MyPanel.Controls(0).Name
                    Case "myAddUsers", "myUserOTPDetails"
                        currPanel1Control.LocateUser()
                    Case "myEventsLog"
                        currPanel1Control.LocateEvent()
                    Case "myLogonsLog"
                        currPanel1Control.LocateEvent()
                    Case "myExportFile"
                        currPanel1Control.Locate()
                End Select
            Catch er As Exception
                Debug.Print(er.Message)
                AddToLog("Error trying to open a sub control: " & MyPanel.Controls(0).Name & " error: " & er.Message, "DEBUG")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Calls Clear late-bound on the current screen with no name check. It relies on LoadPanel
    ''' showing this button only for screens that have the method, and there is no Try here, so an
    ''' exception from the screen is not caught.
    ''' </summary>
    Private Sub Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear.Click
        If MyPanel.Controls.Count > 0 Then
            currPanel1Control.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same late-bound pattern as Clear_Click. This and the user buttons below are shown only for
    ''' the AddUser screen.
    ''' </summary>
    Private Sub AddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddUser.Click
        If MyPanel.Controls.Count > 0 Then
            currPanel1Control.AddUser()
        End If
    End Sub

    Private Sub UserDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserDisable.Click
        If MyPanel.Controls.Count > 0 Then
            currPanel1Control.DisableUser()
        End If
    End Sub

    Private Sub expandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles expandAll.Click
        AppTree.ExpandAll()
    End Sub

    ''' <summary>
    ''' ExpandAll first makes NextVisibleNode step through every node in tree order. The move is
    ''' skipped when the selection equals the root's last child, and the empty Catch discards errors
    ''' such as there being no selection.
    ''' </summary>
    Private Sub forwardNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forwardNode.Click
        AppTree.ExpandAll()
        Try
            If Not (Me.AppTree.SelectedNode.Equals(Me.AppTree.Nodes("AppTree").LastNode)) Then
                Me.AppTree.SelectedNode = Me.AppTree.SelectedNode.NextVisibleNode
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' ExpandAll lets PrevVisibleNode walk back through every node; stepping stops at the root
    ''' node. Unlike forwardNode_Click there is no Try, so a missing selection throws here.
    ''' </summary>
    Private Sub backNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backNode.Click
        AppTree.ExpandAll()
        If Not (Me.AppTree.SelectedNode.Equals(Me.AppTree.Nodes("AppTree"))) Then
            Me.AppTree.SelectedNode = Me.AppTree.SelectedNode.PrevVisibleNode
        End If

    End Sub

    ''' <summary>
    ''' Only these four screens expose ResetSelection; for any other screen the button does nothing.
    ''' </summary>
    Private Sub ResetSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetSelection.Click
        If MyPanel.Controls.Count > 0 Then
            Select Case MyPanel.Controls(0).Name
                Case "myAddUsers", "myEventsLog", "myLogonsLog", "myUserOTPDetails"
                    currPanel1Control.ResetSelection()
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Finds the first occurrence of wrd anywhere in Command and returns the trimmed text up to the
    ''' next space. A space is appended so a value at the very end still has a terminator, which
    ''' keeps NS above zero. Example: Command " DM=1 X" with "DM=" gives FS=2 and NS=6, so
    ''' Mid(Command, 5, 1) returns "1". Returns "" when wrd is absent or has no value.
    ''' </summary>
    Public Function PrsCom(ByVal wrd As String) As String
        Dim FS As Integer
        Dim NS As Integer
        Dim ReturnWord As String = ""

        FS = InStr(Command, wrd)
        If FS > 0 Then
            NS = InStr(FS, Command & " ", " ")
            If NS > 0 Then
                ReturnWord = Trim(Mid(Command, FS + Len(wrd), NS - FS - Len(wrd)))
            End If
        End If
        Return ReturnWord
    End Function

    Private Sub UpdateUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateUser.Click
        If MyPanel.Controls.Count > 0 Then
            currPanel1Control.UpdateUser()
        End If
    End Sub

    Private Sub UserEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserEnable.Click
        If MyPanel.Controls.Count > 0 Then
            currPanel1Control.EnableUser()
        End If
    End Sub

    Private Sub Randomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Randomize.Click
        If MyPanel.Controls.Count > 0 Then
            currPanel1Control.Randomize()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows fixed support contact text in an information box.
    ''' </summary>
    Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        MsgBox("CAT Support is available from Contoso Services." & _
        ControlChars.CrLf & ControlChars.CrLf & _
        " Email:  support@contoso.example" & ControlChars.CrLf & _
        " Phone: +1 555 0100", MsgBoxStyle.Information, "CAT Support")
    End Sub

    Private Sub DeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteUser.Click
        If MyPanel.Controls.Count > 0 Then
            currPanel1Control.DeleteUser()
        End If
    End Sub
End Class
