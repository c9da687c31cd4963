Imports CATServerMSV1

''' <summary>Identity Manager, Identity OTP Details and Change Admin Password (jobs 9, 11, 12).</summary>
Public Class IdentityTests
    ''' <summary>
    ''' xUnit builds a new instance for every Fact, so Install and Login run before each test.
    ''' </summary>
    Public Sub New()
        Program.Install()
        Program.Login()
    End Sub

    Private Function Users() As DataGridView
        ' The grid is looked up on each call, so a test gets the grid named UsersView1 as it is at
        ' that moment.
        Return Program.Grid("UsersView1")
    End Function

    <Fact>
    Public Sub IdentityManagerAddsListsAndRefusesBadEntries()
        Program.AddIdentity("alice", "alice@example.com")
        Program.AddIdentity("bob", "")
        ' The list holds root as well as the two added identities, in this order.
        Assert.Equal({"root", "alice", "bob"}, Ui.Run(Function() Grids.Column(Users(), "LoginName")).ToArray())
        ' alice was added with no OrgUnit argument, and the test expects Sales for her.
        Assert.Equal("Sales", CStr(Program.Scalar("SELECT OrgUnit FROM Users WHERE LoginName = 'alice'")))
        ' Each refused entry returns its message text; the last call reuses alice to reach the
        ' duplicate check.
        Assert.Contains("Missing Login Name", Program.AddIdentity("", ""))
        Assert.Contains("Email Invalid", Program.AddIdentity("carol", "not-an-email"))
        Assert.Contains("User already exists", Program.AddIdentity("alice", ""))
        Ui.Run(Sub() Globals.UsingFixedPW = True)
        ' UsingFixedPW is a shared global, so it is set through Ui.Run and restored in Finally. A
        ' failed assert here then cannot leave later tests with fixed passwords required.
        Try
            Assert.Contains("Password is Required", Program.AddIdentity("dave", ""))
            Program.AddIdentity("dave", "", "Sales", "pw-dave")
            ' With fixed passwords on, verifying dave needs his password as well as the unchanged
            ' OTP.
            Assert.Contains("OTP was verified successfuly.", Program.Verify("dave", Function(otp) otp, "pw-dave"))
        Finally
            Ui.Run(Sub() Globals.UsingFixedPW = False)
        End Try
    End Sub

    <Fact>
    Public Sub IdentityManagerUpdatesDisablesEnablesRandomizesAndDeletes()
        Program.AddIdentity("alice", "alice@example.com")
        ' The secret is read before Randomize so the test can show later that it changed.
        Dim secret As String = CStr(Program.Scalar("SELECT Random FROM Users WHERE LoginName = 'alice'"))
        Ui.Run(Sub()
                   Dim page As Control = Program.Panel()
                   Dim main As MainForm = Program.Form()
                   ' alice's row is clicked again before each action, since an action may reload
                   ' the grid and lose the selection.
                   Grids.ClickRow(Users(), "LoginName", "alice")
                   Assert.Equal("alice@example.com", Ui.Find(Of Control)(page, "Email_Txt").Text)
                   Ui.Type(page, "Comment_Txt", "night shift")
                   main.UpdateUser.PerformClick()
                   Grids.ClickRow(Users(), "LoginName", "alice")
                   main.UserDisable.PerformClick()
                   Assert.False(CBool(Program.Scalar("SELECT Enabled FROM Users WHERE LoginName = 'alice'")))
                   Grids.ClickRow(Users(), "LoginName", "alice")
                   main.UserEnable.PerformClick()
                   Assert.True(CBool(Program.Scalar("SELECT Enabled FROM Users WHERE LoginName = 'alice'")))
                   Grids.ClickRow(Users(), "LoginName", "alice")
                   main.Randomize.PerformClick()
                   Assert.Contains("the new SecretData", Ui.LastMessage())
                   Assert.NotEqual(secret, CStr(Program.Scalar("SELECT Random FROM Users WHERE LoginName = 'alice'")))
                   Grids.ClickRow(Users(), "LoginName", "root")
                   main.DeleteUser.PerformClick()
                   ' root cannot be deleted; the refusal comes as a message, and alice is removed
                   ' next.
                   Assert.Contains("Root id can not be removed.", Ui.LastMessage())
                   Grids.ClickRow(Users(), "LoginName", "alice")
                   main.DeleteUser.PerformClick()
               End Sub)
        Assert.Equal(0L, CLng(Program.Scalar("SELECT COUNT(*) FROM Users WHERE LoginName = 'alice'")))
        ' The removal is logged once with EventID 8, and the QEventsLog view shows that same
        ' single row.
        Assert.Equal(1L, CLng(Program.Scalar("SELECT COUNT(*) FROM EventLog WHERE EventID = 8 AND Description = 'Identity removed by administrator'")))
        Assert.Equal(1L, CLng(Program.Scalar("SELECT COUNT(*) FROM QEventsLog WHERE EventID = 8")))
    End Sub

    <Fact>
    Public Sub IdentityManagerLocatesResetsAndClears()
        Program.AddIdentity("alice", "")
        Program.AddIdentity("bob", "")
        Program.Locate(Sub(f) Ui.Type(f, "LoginName_Txt", "bo"))
        Assert.Equal({"bob"}, Ui.Run(Function() Grids.Column(Users(), "LoginName")).ToArray())
        ' A second Locate keeps the first one's condition.
        Program.Locate(Sub(f) Ui.Type(f, "LoginName_Txt", "o"))
        ' Typing "o" alone would match root and bob. Getting only bob shows that the earlier "bo"
        ' condition still applies.
        Assert.Equal({"bob"}, Ui.Run(Function() Grids.Column(Users(), "LoginName")).ToArray())
        ' A row of the filtered list fills the details as it does before a Locate.
        Ui.Run(Sub() Grids.ClickRow(Users(), "LoginName", "bob"))
        Assert.Equal("bob", Ui.Run(Function() Ui.Find(Of Control)(Program.Panel(), "LoginName_Txt").Text))
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        ' ResetSelection brings back all three identities: root, alice and bob.
        Assert.Equal(3, Ui.Run(Function() Users().Rows.Count))
        Ui.Run(Sub()
                   Grids.ClickRow(Users(), "LoginName", "bob")
                   Program.Form().Clear.PerformClick()
                   Assert.Equal("", Ui.Find(Of Control)(Program.Panel(), "LoginName_Txt").Text)
                   ' After root's row, Clear lets the next identity's flags be set again.
                   Grids.ClickRow(Users(), "LoginName", "root")
                   Program.Form().Clear.PerformClick()
                   Assert.True(Ui.Find(Of CheckBox)(Program.Panel(), "Administrator_Ck").Enabled And Ui.Find(Of CheckBox)(Program.Panel(), "Enabled_Ck").Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub IdentityOTPDetailsShowsAndVerifiesTheOneTimePassword()
        Program.AddIdentity("alice", "")
        Program.AddIdentity("bob", "")
        Dim page As Control = Program.Open("UserOTPDetails")
        ' Only alice matches "ali", so the details page shows her row.
        Program.Locate(Sub(f) Ui.Type(f, "LoginName_Txt", "ali"))
        Ui.Run(Sub() Grids.ClickRow(Users(), "LoginName", "alice"))
        Dim secret As String = CStr(Program.Scalar("SELECT Random FROM Users WHERE LoginName = 'alice'"))
        Assert.Equal(secret, Ui.Run(Function() Ui.Find(Of Control)(page, "SecretData_Txt").Text))
        ' Only the form of the value is checked: exactly six digits.
        Assert.Matches("^\d{6}$", Ui.Run(Function() Ui.Find(Of Control)(page, "OTP_Txt").Text))

        Assert.Contains("OTP was verified successfuly.", Program.Verify("alice", Function(otp) otp))
        ' Reusing the OTP that was just accepted is refused as already used.
        Assert.Contains("One time password already used", Program.Verify("alice", Function(otp) otp))
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        ' The lambda always returns a code other than the real one: 000000 becomes 111111, and any
        ' other code becomes 000000.
        Assert.Contains("Wrong one time password", Program.Verify("bob", Function(otp) If(otp = "000000", "111111", "000000")))
        Program.Query("UPDATE Users SET Enabled = 0 WHERE LoginName = 'bob'")
        Assert.Contains("User disabled", Program.Verify("bob", Function(otp) otp))
        ' Enabled is restored, so only the expiry one day in the past causes this refusal.
        Program.Query("UPDATE Users SET Enabled = 1, ExpirationDate = ? WHERE LoginName = 'bob'", Now.AddDays(-1))
        Assert.Contains("Account expired", Program.Verify("bob", Function(otp) otp))
        Assert.Equal(1L, CLng(Program.Scalar("SELECT COUNT(*) FROM QLogons WHERE LoginName = 'alice'")))
        ' alice's one accepted verify gives one QLogons row, and the four refused verifies above
        ' give the four EventLog rows counted here.
        Assert.Equal(4L, CLng(Program.Scalar("SELECT COUNT(*) FROM EventLog WHERE EventID IN (3, 4, 8, 9)")))
    End Sub

    <Fact>
    Public Sub ChangeAdminPasswordTakesEffectAtTheNextLogin()
        Dim page As Control = Program.Open("ChangeAdminPW")
        Ui.Run(Sub()
                   Ui.Type(page, "NewPW_Txt", "n3w-pass")
                   Ui.Type(page, "RetypeAdminPW_Txt", "other")
                   Ui.Click(page, "SavePW_PB")
                   ' A retyped password that does not match is refused before anything is saved.
                   Assert.Contains("check that it matches", Ui.LastMessage())
                   Ui.Type(page, "RetypeAdminPW_Txt", "n3w-pass")
                   Ui.Click(page, "SavePW_PB")
                   Assert.Contains("password was succeessfuly changed", Ui.LastMessage())
               End Sub)
        ' Logging in with the new password and getting no Invalid Password message shows that the
        ' change was stored.
        Program.Login("n3w-pass")
        Assert.DoesNotContain(Ui.Messages, Function(m) m.Contains("Invalid Password"))
        ' After a successful login the program opens on the myAddUsers page.
        Assert.Equal("myAddUsers", Ui.Run(Function() Program.Panel().Name))
    End Sub
End Class
