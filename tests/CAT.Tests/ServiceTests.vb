Imports CATServerMSV1

''' <summary>Installing CATService, Start/Stop Radius, CATService under mono-service, the tray monitor and Start CAT Monitor (jobs 10, 20, 25, 26, 27).</summary>
Public Class ServiceTests
    Implements IDisposable
    ''' <summary>
    ''' Regex matched against running processes: radiusd started from bin with radiusd.exe and the
    ''' config directory ../etc/raddb, relative to bin.
    ''' </summary>
    Private Const RadiusServer As String = "bin/radiusd .*radiusd.exe -d ../etc/raddb"
    Private ReadOnly radius As String = RadiusTests.CopyOfRadius()
    ''' <summary>
    ''' The test output folder, which holds ServiceControl.exe and WindowsService1.exe.
    ''' </summary>
    Private ReadOnly folder As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub New()
        Program.Install()
        Program.Login()
        ' The path is set directly on the settings object, on the UI thread, instead of through
        ' the page that RadiusTests covers.
        Ui.Run(Sub() Globals.MySettings.RadiusPATH = radius)
        ' ServiceControl.exe is run under mono with the service assembly as its argument. Output
        ' is redirected so the install message can be checked.
        Dim install As Process = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(folder, "ServiceControl.exe") & """ """ & IO.Path.Combine(folder, "WindowsService1.exe") & """") _
                                               With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Reading all output before WaitForExit stops the child from blocking on a full pipe.
        Assert.Contains("Installed service CATService (Automatic)", install.StandardOutput.ReadToEnd())
        install.WaitForExit()
        ' Mono writes its registry to disk a few seconds after a change; the service reads it.
        Threading.Thread.Sleep(4000)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops every running service, not just CATService, then kills any program or monitor
        ' processes the tests started.
        For Each service As ServiceProcess.ServiceController In ServiceProcess.ServiceController.GetServices()
            If service.Status = ServiceProcess.ServiceControllerStatus.Running Then service.Stop()
        Next
        Commands.Kill("CATServerMSV1.exe")
        Commands.Kill("CATMonitor.exe")
        IO.Directory.Delete(radius, True)
    End Sub

    <Fact>
    Public Sub StartStopRadiusRunsTheServiceAndRadiusdNormalThenDebug()
        ' 0 and 1 are indices into StartMode_PD; each pass starts radiusd and stops it once.
        For Each mode As Integer In {0, 1}
            Dim page As Control = Program.Open("StartStopRadius")
            Ui.Run(Sub()
                       Assert.Equal("Start Radius", Ui.Find(Of Button)(page, "StartStop_PB").Text)
                       Ui.Find(Of ComboBox)(page, "StartMode_PD").SelectedIndex = mode
                       Ui.Click(page, "StartStop_PB")
                       Assert.Equal("Stop Radius", Ui.Find(Of Button)(page, "StartStop_PB").Text)
                   End Sub)
            Dim server As List(Of String) = Commands.WaitFor(RadiusServer)
            Assert.Single(server)
            ' Only index 1 is expected to make the radiusd command line end in -AX.
            Assert.Equal(mode = 1, server(0).EndsWith("-AX"))
            ' A newly opened page must show Stop Radius, so the button's state is read from the
            ' running server.
            Assert.Equal("Stop Radius", Ui.Find(Of Button)(Program.Open("StartStopRadius"), "StartStop_PB").Text)
            Ui.Run(Sub() Ui.Click(Program.Panel(), "StartStop_PB"))
            ' With a second argument of 0, no matching radiusd process is expected after the stop.
            Assert.Empty(Commands.WaitFor(RadiusServer, 0))
            ' After a stop, RadiusLastSS_Txt is expected to hold some text.
            Assert.NotEqual("", Ui.Run(Function() Ui.Find(Of Control)(Program.Panel(), "RadiusLastSS_Txt").Text))
        Next
    End Sub

    <Fact>
    Public Sub TheMonitorFollowsTheServiceAndOpensTheProgramOnce()
        Dim monitor As CATMonitor.CATMonitorForm = Ui.Run(Function()
                                                            ' The default instance from My.Forms is used. It is
                                                            ' created and shown on the UI thread, and every
                                                            ' later access goes through Ui.Run.
                                                            Dim form As CATMonitor.CATMonitorForm = CATMonitor.My.MyProject.Forms.CATMonitorForm
                                                            form.Show()
                                                            Return form
                                                        End Function)
        ' Looks up context-menu items by name; it is only called inside Ui.Run.
        Dim item = Function(name As String) monitor.ContextMenuStrip1.Items(name)
        Ui.Run(Sub()
                   Assert.Equal("CAT is using Radius", item("CATIs").Text)
                   Assert.True(item("StartCATProcess").Enabled)
                   Assert.False(item("StopCATProcess").Enabled)
                   item("StartCATProcess").PerformClick()
                   ' UpdateStatus is called right after each click so the Enabled states are
                   ' current before they are checked.
                   monitor.UpdateStatus()
                   Assert.False(item("StartCATProcess").Enabled)
                   Assert.True(item("StopCATProcess").Enabled)
               End Sub)
        Assert.Single(Commands.WaitFor(RadiusServer))
        Ui.Run(Sub()
                   item("StopCATProcess").PerformClick()
                   monitor.UpdateStatus()
                   Assert.True(item("StartCATProcess").Enabled)
               End Sub)
        Assert.Empty(Commands.WaitFor(RadiusServer, 0))

        Ui.Run(Sub() item("OpenApplication").PerformClick())
        Assert.Single(Commands.WaitFor("CATServerMSV1.exe"))
        Ui.Run(Sub() item("OpenApplication").PerformClick())
        ' The pause gives a second instance time to start before the count of one is checked
        ' again.
        Threading.Thread.Sleep(5000)
        Assert.Single(Commands.WaitFor("CATServerMSV1.exe"))
        Ui.Run(Sub() item("ExitApp").PerformClick())
        ' ExitApp is expected to dispose the monitor form.
        Assert.True(Ui.Run(Function() monitor.IsDisposed))
    End Sub

    <Fact>
    Public Sub StartCATMonitorStartsTheTrayMonitor()
        Program.Open("StartMonitor")
        Assert.Single(Commands.WaitFor("CATMonitor.exe"))
    End Sub
End Class
