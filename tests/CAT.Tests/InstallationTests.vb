Imports CATServerMSV1

''' <summary>Start, the installation screens, Reset Installation, Current Setup, About and the tree (jobs 1 to 8, 23, 24).</summary>
Public Class InstallationTests
    <Fact>
    Public Sub FirstRunWalksTheInstallationToIdentityManagerAndTheNextStartAsksForTheLogin()
        Program.Install()
        Assert.Contains(Ui.Messages, Function(m) m.Contains("DSN was successfuly tested."))
        ' Install's defaults give key DEMO, Radius on and fixed passwords off. The walk ends after
        ' the admin password is saved, with the panel named myAddUsers showing. Ui.Run reads the
        ' panel on the UI thread.
        Assert.Equal("myAddUsers", Ui.Run(Function() Program.Panel().Name))
        ' ODBC returns COUNT(*) as a type that CLng converts, so it is compared with 1L. Exactly
        ' one root administrator row and exactly one Server row holding the DEMO key must exist
        ' after initialization.
        Assert.Equal(1L, CLng(Program.Scalar("SELECT COUNT(*) FROM Users WHERE LoginName = 'root' AND Administrator = 1")))
        Assert.Equal(1L, CLng(Program.Scalar("SELECT COUNT(*) FROM Server WHERE RegKey = 'DEMO'")))

        ' Login restarts the program with a fresh AppRegistry and Validator and answers the login
        ' dialog as root. The installation node InstProcess is gone from the tree by then.
        ' RadiusMan is present because Install enabled Radius.
        Program.Login()
        Assert.Equal("myAddUsers", Ui.Run(Function() Program.Panel().Name))
        Assert.Null(Program.Node("InstProcess"))
        Assert.NotNull(Program.Node("RadiusMan"))
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndCancelClosesTheProgram()
        ' Radius is turned off so that the final check can show RadiusMan missing from the tree.
        Program.Install(radius:=False)
        Ui.Reset()
        ' The handler presses OK with the wrong password and then Cancel on the same dialog. The
        ' messages below expect the refusal first and the shutdown notice last.
        Ui.OnDialog(Of frmLogin)(Sub(f)
                                     Ui.Type(f, "User_Txt", "root")
                                     Ui.Type(f, "PW_Txt", "wrong")
                                     Ui.Click(f, "cmdOK")
                                     Ui.Click(f, "cmdCancel")
                                 End Sub)
        ' Start returns the default main form, which must be hidden once the login is cancelled.
        Dim main As MainForm = Program.Start()
        Assert.Contains(Ui.Messages, Function(m) m.Contains("Invalid Password"))
        Assert.Contains("Logon failed. System is shutting down.", Ui.LastMessage())
        Assert.False(Ui.Run(Function() main.Visible))
        ' A correct login afterwards shows that the failed attempt left the installation intact,
        ' and that the tree follows the radius flag.
        Program.Login()
        Assert.Null(Program.Node("RadiusMan"))
    End Sub

    <Fact>
    Public Sub CompanyDetailsRefusesEmptyFieldsAndBadKeysAndTheDemoKeyGivesSMB()
        ' Both registry settings and tables are emptied, so this start opens on the company
        ' details screen that the assertions below name.
        Program.ClearSettings()
        Program.ClearDatabase()
        Ui.Reset()
        Program.Start()
        ' All steps run in one Ui.Run because the panels belong to the UI thread. page keeps
        ' pointing at the details panel even while later screens replace it.
        Ui.Run(Sub()
                   Dim page As Control = Program.Panel()
                   ' The fields are checked in order. Company name comes first, then administrator
                   ' name, then the key, and each gives its own message.
                   Ui.Click(page, "SaveDetails_PB")
                   Assert.Contains("Please enter a valid Company Name.", Ui.LastMessage())
                   Ui.Type(page, "CompanyName_Txt", "Acme Ltd")
                   Ui.Click(page, "SaveDetails_PB")
                   Assert.Contains("Please enter a valid Administrator Name.", Ui.LastMessage())
                   Ui.Type(page, "AdminName_Txt", "Jane Admin")
                   ' A key shaped like a real one is refused and the panel stays on details.
                   ' Lower-case demo is accepted, sets the SMB system type and moves on to the DSN
                   ' screen.
                   Ui.Type(page, "CATKey_Txt", "DEMO-1-2-34")
                   Ui.Click(page, "SaveDetails_PB")
                   Assert.Contains("Please enter your company CAT System Key.", Ui.LastMessage())
                   Assert.Equal("myCompanyDetails", Program.Panel().Name)
                   Ui.Type(page, "CATKey_Txt", "demo")
                   Ui.Click(page, "SaveDetails_PB")
                   Assert.Equal("SMB", Globals.MySettings.SystemType)
                   Assert.Equal("mySelectDSN", Program.Panel().Name)
                   Ui.Click(Program.Panel(), "Back_PB")
                   Assert.Equal("myCompanyDetails", Program.Panel().Name)
               End Sub)
        ' Opening a tree node before the installation finishes keeps the details panel and shows a
        ' message instead.
        Assert.Equal("myCompanyDetails", Program.Open("AddUser").Name)
        Assert.Contains("Please finish the installation first.", Ui.LastMessage())
    End Sub

    <Fact>
    Public Sub SelectDSNListsTheSystemDSNsAndInitiateAndTheAdminPasswordRefuseMistakes()
        ' After a full install the form is closed and the registry cleared, so the next start goes
        ' back to the installation screens while the database keeps its rows.
        Program.Install()
        Ui.Run(Sub() Program.Form().Close())
        Program.ClearSettings()
        Ui.Reset()
        Program.Start()
        Dim page As Control = Program.Open("SelectDSN")
        Ui.Run(Sub()
                   Dim list As ComboBox = Ui.Find(Of ComboBox)(page, "DSNList_Lst")
                   ' The list holds the machine's system DSNs, so both names must be configured
                   ' wherever the tests run.
                   Assert.Contains("schelper2", list.Items.Cast(Of String)())
                   Assert.Contains(Program.TestDSN, list.Items.Cast(Of String)())
                   ' Confirming before a DB type is chosen gives the type message. After the
                   ' selection is cleared, both Test and Confirm ask for a DSN, even with a type
                   ' set.
                   Ui.Click(page, "ConfirmDSN_PB")
                   Assert.Contains("Please set the DB Tye.", Ui.LastMessage())
                   list.SelectedIndex = -1
                   Ui.Click(page, "TestDSN_PB")
                   Assert.Contains("Please select a DSN.", Ui.LastMessage())
                   Ui.Find(Of ComboBox)(page, "DBType_PD").SelectedIndex = 2
                   Ui.Click(page, "ConfirmDSN_PB")
                   Assert.Contains("Please select a DSN.", Ui.LastMessage())
               End Sub)
        Dim init As Control = Program.Open("initCAT")
        Ui.Run(Sub()
                   ' DefDSN is set by hand because the DSN screen was not confirmed in this run.
                   ' Initializing the already populated database is refused.
                   Globals.DefDSN = Program.TestDSN
                   Ui.Click(init, "Init_PB")
                   Assert.Contains("System already initialized", Ui.LastMessage())
               End Sub)
        Dim adminPW As Control = Program.Open("adminPW")
        Ui.Run(Sub()
                   Ui.Type(adminPW, "NewPW_Txt", "one")
                   Ui.Type(adminPW, "RetypeAdminPW_Txt", "two")
                   Ui.Click(adminPW, "SavePW_PB")
                   Assert.Contains("check that it matches", Ui.LastMessage())
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetInstallationEmptiesTheDatabaseAndTheSettingsAndCloses()
        ' InstallWithActivity fills all four tables, so the zero counts below show that the reset
        ' really deleted rows.
        Program.InstallWithActivity()
        Dim page As Control = Program.Open("ResetInst")
        Ui.Run(Sub() Ui.Click(page, "resetInst_PB"))
        Assert.Contains("successfuly reset", Ui.LastMessage())
        For Each table As String In {"Users", "EventLog", "Logons", "Server"}
            Assert.Equal(0L, CLng(Program.Scalar("SELECT COUNT(*) FROM " & table)))
        Next
        ' OpenSubKey returns Nothing when the settings key no longer exists.
        Assert.Null(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\SyvaVex\Settings"))
        Assert.False(Ui.Run(Function() Program.Form().Visible))
    End Sub

    <Fact>
    Public Sub CurrentSetupAboutAndTheLicenceShowTheStoredSettings()
        Program.Install()
        Program.Login()
        Dim page As Control = Program.Open("currentSetUp")
        ' Each expected fragment comes from Install's values: company, administrator, key, the SMB
        ' type that the DEMO key gives, the DSN, the DB type picked by index 2 (shown as MySQL),
        ' and both flags.
        Dim shown As String = Ui.Run(Function() Ui.Find(Of Control)(page, "Settings_Txt").Text)
        For Each expected As String In {"Acme Ltd", "Jane Admin", "DEMO", "SMB", Program.TestDSN, "MySQL", "Radius is used: True", "Fixed Passwords: False"}
            Assert.Contains(expected, shown)
        Next
        Dim licence As String = ""
        ' The about box handler registers the licence handler before pressing Show_PB, so the
        ' licence dialog opened from inside the about box is answered. Its text is saved into
        ' licence for the check after the click.
        Ui.OnDialog(Of AboutBox1)(Sub(f)
                                      Assert.Equal("Acme Ltd", Ui.Find(Of Control)(f, "CompanyName_Txt").Text)
                                      Ui.OnDialog(Of LicenseAgreementForm)(Sub(l)
                                                                               licence = Ui.Find(Of Control)(l, "License_Txt").Text
                                                                               Ui.Click(l, "OK_PB")
                                                                           End Sub)
                                      Ui.Click(f, "Show_PB")
                                      Ui.Click(f, "OK_PB")
                                  End Sub)
        Ui.Run(Sub() Program.Form().AboutToolStripMenuItem.PerformClick())
        Assert.Contains("LICENSE AGREEMENT", licence)
    End Sub

    <Fact>
    Public Sub TreeNavigatesAndAnUnknownNodeAsksForASelection()
        Program.Install()
        Program.Login()
        Ui.Run(Sub()
                   Dim main As MainForm = Program.Form()
                   ' Forward from AddUser moves to UserOTPDetails and Back returns, so these names
                   ' depend on the node order in the tree.
                   main.AppTree.SelectedNode = Program.Node("AddUser")
                   main.forwardNode.PerformClick()
                   Assert.Equal("UserOTPDetails", main.AppTree.SelectedNode.Name)
                   main.backNode.PerformClick()
                   Assert.Equal("AddUser", main.AppTree.SelectedNode.Name)
               End Sub)
        ' Selecting UsersMan loads the panel asking for a selection, not a screen of its own.
        Assert.Equal("myPleaseMakeASelection", Program.Open("UsersMan").Name)
        Ui.Run(Sub() Program.Form().ExitToolStripMenuItem.PerformClick())
        Assert.False(Ui.Run(Function() Program.Form().Visible))
    End Sub

    <Fact>
    Public Sub TheInstalledProgramStartsToTheLoginAndDM1WritesTheDebugLog()
        ' Closing the form after the install leaves the stored settings in place. The old log is
        ' deleted so its contents come only from this run.
        Program.Install()
        Ui.Run(Sub() Program.Form().Close())
        Dim log As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VerifyOTPLog.txt")
        If IO.File.Exists(log) Then IO.File.Delete(log)
        ' Mono writes its registry to disk a few seconds after a change.
        Threading.Thread.Sleep(4000)
        ' The built program is started as a separate process under mono with the DM=1 argument.
        ' Its path is quoted so that spaces survive.
        Dim app As Process = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CATServerMSV1.exe") & """ DM=1") With {.UseShellExecute = False})
        Try
            ' xdotool waits (--sync) for a visible window titled exactly Login, and timeout stops
            ' it after 30 seconds. An exit code of 0 means the login window appeared in time.
            Dim login As Process = Process.Start(New ProcessStartInfo("timeout", "30 xdotool search --sync --onlyvisible --name ""^Login$""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            login.WaitForExit()
            Assert.Equal(0, login.ExitCode)
            ' The log line shows that the main form reported its init state while running with
            ' DM=1.
            Assert.Contains("MainForm - Init is: True", IO.File.ReadAllText(log))
        Finally
            ' Kill sits in Finally so the started program never outlives the test, whether it
            ' passes or fails.
            app.Kill()
        End Try
    End Sub
End Class
