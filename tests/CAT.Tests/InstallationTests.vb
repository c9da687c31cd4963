Imports CATServerMSV1

Public Class InstallationTests
    <Fact>
    Public Sub FirstRunWalksTheInstallationToIdentityManagerAndTheNextStartAsksForTheLogin()
        Program.Install()
        Assert.Contains(Ui.Messages, Function(m) m.Contains("DSN was successfuly tested."))
        Assert.Equal("myAddUsers", Ui.Run(Function() Program.Panel().Name))
        Assert.Equal(1L, CLng(Program.Scalar("SELECT COUNT(*) FROM Users WHERE LoginName = 'root' AND Administrator = 1")))
        Assert.Equal(1L, CLng(Program.Scalar("SELECT COUNT(*) FROM Server")))

        Program.Login()
        Assert.Equal("myAddUsers", Ui.Run(Function() Program.Panel().Name))
        Assert.Null(Program.Node("InstProcess"))
        Assert.NotNull(Program.Node("RadiusMan"))
    End Sub
End Class
