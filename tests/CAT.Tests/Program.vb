Imports System.Data.Odbc
Imports Microsoft.Win32
Imports CATServerMSV1

''' <summary>
''' Starts the management program as its own start does (settings read anew, a new validator, the
''' main form's Load), and reaches its tree, panel and the test database (DSN cattest).
''' </summary>
Public Module Program
    ''' <summary>
    ''' The tests' own queries and the program's DSN screen both use this DSN, so it must exist on
    ''' the test machine.
    ''' </summary>
    Public Const TestDSN As String = "cattest"
    ''' <summary>
    ''' Install sets this password for root, and Login uses it by default.
    ''' </summary>
    Public Const AdminPassword As String = "Adm1n-pw"

    Public Function Start() As MainForm
        Dim form As MainForm = Nothing
        Ui.Run(Sub()
                   ' A visible main form is closed first so that Show runs its Load again. The
                   ' settings and validator are then replaced so that each start reads the
                   ' registry anew.
                   If CATServerMSV1.My.MyProject.Forms.MainForm.Visible Then CATServerMSV1.My.MyProject.Forms.MainForm.Close()
                   Globals.MySettings = New AppRegistry
                   Globals.SCV = New CATSERVERDLL2Lib.Validator
                   ' VB's My.Forms hands out a new default instance once the previous one has been
                   ' disposed by Close.
                   form = CATServerMSV1.My.MyProject.Forms.MainForm
                   form.Show()
               End Sub)
        Return form
    End Function

    ''' <summary>The main form's default instance, which belongs to the UI thread.</summary>
    Public Function Form() As MainForm
        Return Ui.Run(Function() CATServerMSV1.My.MyProject.Forms.MainForm)
    End Function

    Public Function Panel() As Control
        ' Controls(0) throws when the panel is empty. Open is the method that returns Nothing in
        ' that case.
        Return Form().MyPanel.Controls(0)
    End Function

    Public Function Node(ByVal name As String) As TreeNode
        ' Find with searchAllChildren True matches node names across the whole tree. The first
        ' match is returned, or Nothing when there is none.
        Dim found() As TreeNode = Form().AppTree.Nodes.Find(name, True)
        Return If(found.Length = 0, Nothing, found(0))
    End Function

    ''' <summary>Selects a tree node as a click does and returns the panel that it loads.</summary>
    Public Function Open(ByVal name As String) As Control
        Return Ui.Run(Function()
                          ' Clearing the selection first makes selecting the same node again count
                          ' as a change, so its panel reloads.
                          Form().AppTree.SelectedNode = Nothing
                          Form().AppTree.SelectedNode = Node(name)
                          ' Nothing means the node loaded no panel, as with the nodes the SMB
                          ' edition refuses.
                          Return If(Form().MyPanel.Controls.Count = 0, Nothing, Form().MyPanel.Controls(0))
                      End Function)
    End Function

    Public Sub ClearSettings()
        ' False for throwOnMissingSubKey lets this run when the settings were never written or are
        ' already gone.
        Registry.LocalMachine.DeleteSubKeyTree("Software\SyvaVex", False)
    End Sub

    Public Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        ' Each call opens its own connection. ODBC parameters are positional, so values bind to
        ' the ? markers in order.
        Using conn As New OdbcConnection("DSN=" & TestDSN), cmd As New OdbcCommand(sql, conn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            conn.Open()
            Dim result As New DataTable
            ' For DELETE or UPDATE statements, the loaded table comes back with no rows.
            result.Load(cmd.ExecuteReader())
            Return result
        End Using
    End Function

    Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim rows As DataTable = Query(sql, values)
        ' This is the first column of the first row, or Nothing when the query returns no rows.
        Return If(rows.Rows.Count = 0, Nothing, rows.Rows(0)(0))
    End Function

    Public Sub ClearDatabase()
        For Each table As String In {"Users", "EventLog", "Logons", "Server"}
            Query("DELETE FROM " & table)
        Next
    End Sub

    ''' <summary>A first run through the installation screens, as job 1 to 6 walk it.</summary>
    Public Sub Install(Optional ByVal key As String = "DEMO", Optional ByVal radius As Boolean = True, Optional ByVal fixedPW As Boolean = False)
        ClearSettings()
        ClearDatabase()
        Ui.Reset()
        ' The WelcomeForm handler is registered before Start, so that the dialog is answered when
        ' it opens during the start.
        Ui.OnDialog(Of WelcomeForm)(Sub(f) Ui.Click(f, "OK_PB"))
        Start()
        ' After each button click, Panel() is read again because the click replaces the screen.
        ' The order is details, DSN, initialization, then admin password.
        Ui.Run(Sub()
                   Dim details As Control = Panel()
                   Ui.Type(details, "CompanyName_Txt", "Acme Ltd")
                   Ui.Type(details, "AdminName_Txt", "Jane Admin")
                   Ui.Type(details, "CATKey_Txt", key)
                   Ui.Click(details, "SaveDetails_PB")
                   Dim dsn As Control = Panel()
                   Dim list As ComboBox = Ui.Find(Of ComboBox)(dsn, "DSNList_Lst")
                   ' IndexOf returns -1 when TestDSN is not listed, and setting -1 clears the
                   ' selection.
                   list.SelectedIndex = list.Items.IndexOf(TestDSN)
                   Ui.Find(Of ComboBox)(dsn, "DBType_PD").SelectedIndex = 2
                   ' The DSN is tested before it is confirmed. The first installation test looks
                   ' for the success message from this test.
                   Ui.Click(dsn, "TestDSN_PB")
                   Ui.Click(dsn, "ConfirmDSN_PB")
                   Dim init As Control = Panel()
                   Ui.Find(Of CheckBox)(init, "UsingRadius_Ck").Checked = radius
                   Ui.Find(Of CheckBox)(init, "UsingFixedPW_Ck").Checked = fixedPW
                   Ui.Click(init, "Init_PB")
                   Dim adminPW As Control = Panel()
                   Ui.Type(adminPW, "NewPW_Txt", AdminPassword)
                   Ui.Type(adminPW, "RetypeAdminPW_Txt", AdminPassword)
                   Ui.Click(adminPW, "SavePW_PB")
               End Sub)
    End Sub

    ''' <summary>A later start of an installed program, logging in as root.</summary>
    Public Function Login(Optional ByVal password As String = AdminPassword) As MainForm
        Ui.Reset()
        ' The handler is in place before Start, because the login dialog appears during the start.
        Ui.OnDialog(Of frmLogin)(Sub(f)
                                     Ui.Type(f, "User_Txt", "root")
                                     Ui.Type(f, "PW_Txt", password)
                                     Ui.Click(f, "cmdOK")
                                 End Sub)
        Return Start()
    End Function

    Public Function Grid(ByVal name As String) As DataGridView
        Return Ui.Run(Function() Ui.Find(Of DataGridView)(Panel(), name))
    End Function

    ''' <summary>Adds an identity through Identity Manager; returns the last message shown.</summary>
    Public Function AddIdentity(ByVal login As String, ByVal email As String, Optional ByVal orgUnit As String = "Sales", Optional ByVal password As String = "") As String
        Return Ui.Run(Function()
                          ' Messages is cleared so that the returned LastMessage comes from this
                          ' addition only.
                          Ui.Messages.Clear()
                          Dim page As Control = Open("AddUser")
                          Ui.Type(page, "LoginName_Txt", login)
                          Ui.Type(page, "FullName_Txt", login & " Full")
                          Ui.Type(page, "Email_Txt", email)
                          Ui.Find(Of ComboBox)(page, "OrgUnit_PD").Text = orgUnit
                          ' The same password goes into both fields, and it is empty by default.
                          Ui.Type(page, "Password_Txt", password)
                          Ui.Type(page, "PW_Txt", password)
                          ' Adding is triggered from the main form's AddUser item, not from a
                          ' button on the page.
                          Form().AddUser.PerformClick()
                          Return Ui.LastMessage()
                      End Function)
    End Function

    ''' <summary>Verifies an OTP in Identity OTP Details: otp turns the shown OTP into the one typed.</summary>
    Public Function Verify(ByVal login As String, ByVal otp As Func(Of String, String), Optional ByVal password As String = "") As String
        Return Ui.Run(Function()
                          ' The OTP details screen is opened only when another panel is showing,
                          ' so consecutive Verify calls keep the same page.
                          If Panel().Name <> "myUserOTPDetails" Then Open("UserOTPDetails")
                          Dim page As Control = Panel()
                          ' Clicking the user's row makes OTP_Txt show that user's OTP. The otp
                          ' function then receives it, and an identity function types it
                          ' unchanged.
                          Grids.ClickRow(Ui.Find(Of DataGridView)(page, "UsersView1"), "LoginName", login)
                          Ui.Type(page, "VerifyOTP_Txt", otp(Ui.Find(Of Control)(page, "OTP_Txt").Text))
                          Ui.Type(page, "UserPW_Txt", password)
                          Ui.Click(page, "Verify_PB")
                          Return Ui.LastMessage()
                      End Function)
    End Function

    ''' <summary>Locate on the open screen: the filter dialog is filled and its OK pressed.</summary>
    Public Sub Locate(ByVal fill As Action(Of DataFilterForm))
        ' The handler fills the dialog and presses Execute_PB. It has to be registered before
        ' PerformClick opens the dialog.
        Ui.OnDialog(Of DataFilterForm)(Sub(f)
                                           fill(f)
                                           Ui.Click(f, "Execute_PB")
                                       End Sub)
        Ui.Run(Sub() Form().Locate.PerformClick())
    End Sub

    ''' <summary>An installation with alice (Sales) and bob (Support), each logged on once, and one refused logon of bob.</summary>
    Public Sub InstallWithActivity()
        ' The order matters. Login makes the tree usable, and both identities must exist before
        ' any Verify. alice gets the default Sales unit, and bob has no email.
        Install()
        Login()
        AddIdentity("alice", "alice@example.com")
        AddIdentity("bob", "", "Support")
        Verify("alice", Function(otp) otp)
        Verify("bob", Function(otp) otp)
        Verify("bob", Function(otp) otp)
    End Sub
End Module

''' <summary>Programs that the management program starts, found by their command line.</summary>
Public Module Commands
    Public Function Running(ByVal pattern As String) As List(Of String)
        ' -f matches the pattern against the full command line, and -a prints each match with its
        ' command line. The pattern is wrapped in quotes inside the argument string.
        Dim pgrep As Process = Process.Start(New ProcessStartInfo("pgrep", "-af """ & pattern & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim found As String = pgrep.StandardOutput.ReadToEnd()
        pgrep.WaitForExit()
        ' Output is split on LF with empty lines removed. Lines mentioning pgrep are dropped so
        ' that a pgrep command line matching the pattern is never counted.
        Return found.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) Not l.Contains("pgrep")).ToList()
    End Function

    ''' <summary>Waits until the number of commands that match pattern is count; returns them.</summary>
    Public Function WaitFor(ByVal pattern As String, Optional ByVal count As Integer = 1) As List(Of String)
        ' Polls every 200 ms for up to 20 seconds. The current list is returned even on timeout,
        ' so the caller's count check shows the mismatch.
        Dim deadline As Date = Now.AddSeconds(20)
        Do While Running(pattern).Count <> count AndAlso Now < deadline
            Threading.Thread.Sleep(200)
        Loop
        Return Running(pattern)
    End Function

    Public Sub Kill(ByVal pattern As String)
        ' pkill -f matches full command lines. Its exit code is not read, so no match means
        ' nothing is killed and no error is raised.
        Process.Start("pkill", "-f """ & pattern & """").WaitForExit()
    End Sub
End Module
