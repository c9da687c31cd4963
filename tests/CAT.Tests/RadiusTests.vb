Imports CATServerMSV1

''' <summary>Radius library Path, Configure Radius, the editors, Test Radius and the ODBC administrator (jobs 4, 18, 19, 21, 22).</summary>
Public Class RadiusTests
    Implements IDisposable
    ''' <summary>A copy of the stand-in RADIUS folder (stubs/radius), so that its files can change.</summary>
    Public Shared Function CopyOfRadius() As String
        Dim stubs As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "stubs", "radius"))
        ' A new GUID in "N" format (32 hex digits, no dashes) gives each copy its own temp folder,
        ' so one test's edits to the config files never reach another test.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "cat-radius-" & Guid.NewGuid().ToString("N"))
        ' Only the files directly inside etc/raddb are copied, not subfolders; these are the files
        ' the pages rewrite.
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "etc", "raddb"))
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(stubs, "etc", "raddb"))
            IO.File.Copy(file, IO.Path.Combine(folder, "etc", "raddb", IO.Path.GetFileName(file)))
        Next
        ' bin is linked with the Unix ln tool rather than copied, so the copy runs the same
        ' executables. WaitForExit makes sure the link exists before the path is returned.
        Process.Start("ln", "-s """ & IO.Path.Combine(stubs, "bin") & """ """ & IO.Path.Combine(folder, "bin") & """").WaitForExit()
        Return folder
    End Function

    ''' <summary>
    ''' A field initializer runs before the constructor body, so the copy already exists when New
    ''' saves its path.
    ''' </summary>
    Private ReadOnly radius As String = CopyOfRadius()

    ''' <summary>
    ''' xUnit makes a new instance for every test, so this runs before each one. It points the
    ''' program at this test's copy through the UpdateRadiusDetails page, and first checks that a
    ''' path that does not exist is refused.
    ''' </summary>
    Public Sub New()
        Program.Install()
        Program.Login()
        Dim page As Control = Program.Open("UpdateRadiusDetails")
        Ui.Run(Sub()
                   Assert.Equal("C:\SyvaVex\CATManagementSystem\RADIUS", Ui.Find(Of Control)(page, "RadiusPath_Txt").Text)
                   ' Adding "-missing" to a fresh folder name gives a path that cannot exist, so
                   ' the save must fail.
                   Ui.Type(page, "RadiusPath_Txt", radius & "-missing")
                   Ui.Click(page, "SaveRadiusPath_PB")
                   Assert.Contains("The Path entered does not exit or is invalid.", Ui.LastMessage())
                   Ui.Type(page, "RadiusPath_Txt", radius)
                   Ui.Click(page, "SaveRadiusPath_PB")
                   Assert.Contains("Radius Path was saved.", Ui.LastMessage())
               End Sub)
        ' The save is checked where it is stored: the RadiusPATH value under the machine-wide
        ' Settings key. This is read after Ui.Run has returned.
        Assert.Equal(radius, CStr(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\SyvaVex\Settings").GetValue("RadiusPATH")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete removes the edited config files together with the bin link.
        IO.Directory.Delete(radius, True)
    End Sub

    Private Function Conf(ByVal file As String) As String
        ' Reads the whole file from disk, so the assertions check what the page actually wrote.
        Return IO.File.ReadAllText(IO.Path.Combine(radius, "etc", "raddb", file))
    End Function

    <Fact>
    Public Sub ConfigureRadiusChangesAndResetsThePortAndTheVerifyOTPPath()
        Dim page As Control = Program.Open("RadiusConf")
        Ui.Run(Sub()
                   Assert.Equal("1812", Ui.Find(Of Control)(page, "txtPort").Text)
                   Ui.Type(page, "txtPort", "1645")
                   Ui.Click(page, "btnPrtUpdate")
                   ' The port line is expected twice in radiusd.conf. The pattern ends in a bare
                   ' LF, so a file with CRLF line ends would match nothing.
                   Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Conf("radiusd.conf"), "port = 1645\n").Count)
                   Assert.Equal(1645, Properties.Port)
                   ' Default shows 1812 in the box but writes port = 0 to both lines of the file.
                   Ui.Click(page, "btnPrtDefault")
                   Assert.Equal("1812", Ui.Find(Of Control)(page, "txtPort").Text)
                   Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Conf("radiusd.conf"), "port = 0\n").Count)
                   Ui.Type(page, "txtPort", "")
                   Ui.Click(page, "btnPrtUpdate")
                   ' LastMessage is formatted as "title: text", so StartsWith checks the message
                   ' box title.
                   Assert.StartsWith("Update Port", Ui.LastMessage())

                   Assert.Equal("C:\SyvaVex\CATManagementSystem\VerifyOTP.exe", Ui.Find(Of Control)(page, "txtVerifyOTP").Text)
                   Ui.Type(page, "txtVerifyOTP", "D:\otp\check.exe")
                   Ui.Click(page, "btnVerUpdate")
                   ' The users file holds the path with every backslash doubled. The second
                   ' argument is the failure message, so a mismatch prints the whole file.
                   Assert.True(Conf("users").Contains("Exec-Program-Wait = ""D:\\otp\\check.exe"""), Conf("users"))
                   Ui.Type(page, "txtVerifyOTP", "typed but not saved")
                   ' Reset drops the unsaved text and shows the value saved before.
                   Ui.Click(page, "btnVerReset")
                   Assert.Equal("D:\otp\check.exe", Ui.Find(Of Control)(page, "txtVerifyOTP").Text)
               End Sub)
        ' The stored 0 of a radiusd.conf with Windows line ends still means the default port.
        IO.File.WriteAllText(IO.Path.Combine(radius, "etc", "raddb", "radiusd.conf"), Conf("radiusd.conf").Replace(vbLf, vbCrLf))
        ' A new page is opened so the port is read again from the rewritten file.
        Assert.Equal("1812", Ui.Run(Function() Ui.Find(Of Control)(Program.Open("RadiusConf"), "txtPort").Text))
    End Sub

    ''' <summary>
    ''' ToolBar has no public way to click a button. The protected OnButtonClick is invoked by
    ''' reflection with the button whose caption matches; First throws if no caption matches.
    ''' </summary>
    Private Shared Sub Toolbar(ByVal page As Control, ByVal button As String)
        Dim bar As ToolBar = Ui.Find(Of ToolBar)(page, "tbrClients")
        Dim target As ToolBarButton = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.Text = button)
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(bar, {New ToolBarButtonClickEventArgs(target)})
    End Sub

    <Fact>
    Public Sub ConfigureRadiusAddsEditsAndDeletesClients()
        ' Kept so it can be compared at the end with the backup the page writes.
        Dim original As String = Conf("clients.conf")
        Dim page As Control = Program.Open("RadiusConf")
        Ui.Run(Sub()
                   Dim clients As ListView = Ui.Find(Of ListView)(page, "lvwClients")
                   Assert.Equal({"localhost"}, clients.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                   Toolbar(page, "Add")
                   Ui.Type(page, "txtShortname", "vpn")
                   Ui.Type(page, "txtAddress", "vpn-gateway")
                   Ui.Click(page, "btnAdd")
                   ' Without a secret, Add is refused and shows a message.
                   Assert.Contains("Please complete Secret field", Ui.LastMessage())
                   Ui.Type(page, "txtSecret", "s3cret")
                   Ui.Click(page, "btnAdd")
                   Assert.Equal(2, clients.Items.Count)
                   ' The block in clients.conf is named by the address, not by the short name.
                   Assert.Contains("client vpn-gateway {", Conf("clients.conf"))

                   clients.Items(1).Selected = True
                   ' Edit fills the fields from the selected row, including the saved secret, and
                   ' the same Add button then saves the change.
                   Toolbar(page, "Edit")
                   Assert.Equal("s3cret", Ui.Find(Of Control)(page, "txtSecret").Text)
                   Ui.Type(page, "txtSecret", "n3w")
                   Ui.Click(page, "btnAdd")
                   Assert.Contains("n3w", Conf("clients.conf"))

                   clients.Items(0).Selected = True
                   ' Deleting row 0, localhost, leaves only the client added above.
                   Toolbar(page, "Delete")
                   Assert.Equal(1, clients.Items.Count)
               End Sub)
        Assert.DoesNotContain("client localhost", Conf("clients.conf"))
        ' The backup is expected to equal the file as it was before this test changed anything,
        ' even after several saves.
        Assert.Equal(original, Conf("clients.conf.backup"))
        ' The program's own parse of clients.conf must agree with the list view.
        Assert.Equal({"vpn"}, Properties.Clients().Cast(Of Client)().Select(Function(c) c.Shortname).ToArray())
    End Sub

    <Fact>
    Public Sub TheEditorsNTRadPingAndTheODBCAdministratorOpen()
        ' Finally kills the editor and message windows even when an assertion fails, so they do
        ' not linger into later tests.
        Try
            For Each node As String In {"EditRadiusUsers", "EditRadiusClients"}
                Program.Open(node)
            Next
            ' Each pattern is expected to match exactly one process. The users and clients.conf
            ' paths are relative, while odbc.ini is absolute.
            Assert.Single(Commands.WaitFor("xedit etc/raddb/users"))
            Assert.Single(Commands.WaitFor("xedit etc/raddb/clients.conf"))
            Program.Open("TestRadius")
            ' TestRadius both shows a message box, which Ui answers, and starts an xmessage
            ' window.
            Assert.Contains("NTRadPing Test Utility", Ui.LastMessage())
            Assert.Single(Commands.WaitFor("xmessage.*NTRadPing"))
            Program.Open("DefDSN")
            Assert.Single(Commands.WaitFor("xedit /etc/odbc.ini"))
        Finally
            Commands.Kill("xedit")
            Commands.Kill("xmessage")
        End Try
    End Sub
End Class
