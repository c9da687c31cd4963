' Runs as a hidden form whose tray icon and context menu track a Windows service named by
' CATServiceName, and lets the user start or stop that service. Registry values under LocalMachine
' switch monitoring on: both the load handler and the timer tick need a non-empty DefDSN and a
' UsingRadius of "true" before they call UpdateStatus. Every status update and menu action first
' calls RefreshRadius, which looks the service up again and stores it in the shared msvc field.
' The tray icon and the Start/Stop menu items then follow the service's state.
Imports System.ServiceProcess

Public Class CATMonitorForm
    ''' <summary>
    ''' Set only by RefreshRadius. It stays Nothing until a lookup finds the service, so calls on it
    ''' throw, and those exceptions are caught by the callers.
    ''' </summary>
    Dim msvc As ServiceController
    Dim CATServiceName As String = "CATService"

    Private Sub CATMonitorForm_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Releases the tray icon together with the form.
        Me.NotifyIcon1.Dispose()
    End Sub
    Private Sub CATMonitorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Hide()
        'To be a background app this is NECESSARY

        Me.NotifyIcon1.Visible = True
        Me.NotifyIcon1.ShowBalloonTip(1000)
        Me.NotifyIcon1.Icon = My.Resources.CATNew

        ' Both items stay disabled until UpdateStatus sees the service Stopped or Running, so they
        ' remain disabled whenever the registry settings leave monitoring off.
        Me.ContextMenuStrip1.Items("StartCATProcess").Enabled = False
        Me.ContextMenuStrip1.Items("StopCATProcess").Enabled = False
        Me.ContextMenuStrip1.Items("CATIs").Text = "CAT is not using Radius"

        ' And does not short-circuit, so both registry reads run even when DefDSN is empty.
        If GetKey("DefDSN") <> "" And CovBoolean(GetKey("UsingRadius")) Then
            Me.ContextMenuStrip1.Items("CATIs").Text = "CAT is using Radius"
            UpdateStatus()
        End If

    End Sub

    Private Sub OpenApplication_Click(sender As System.Object, e As System.EventArgs) Handles OpenApplication.Click
        Dim CatMSManagementSystem As New Process
        Try
            Dim processlist() As System.Diagnostics.Process
            ' The name is given without ".exe". If any matching process exists, no second copy is
            ' started.
            processlist = System.Diagnostics.Process.GetProcessesByName("CATServerMSV1")
            If processlist.Length <> 0 Then
                MsgBox("CAT Management System is already running.")
            Else
                CatMSManagementSystem.StartInfo.FileName = IO.Path.Combine(Application.StartupPath, "CATServerMSV1.exe")
                CatMSManagementSystem.Start()
            End If

        Catch ex As Exception
            ' Shown for any exception from the lookup or the start, not only a missing file.
            MsgBox("Could not find application at: " + Application.StartupPath + "\CATServerMSV1.exe")
        End Try

    End Sub

    Private Sub ExitApp_Click(sender As System.Object, e As System.EventArgs) Handles ExitApp.Click
        Me.Close()
    End Sub

    Sub UpdateStatus()
        Try
            RefreshRadius()
            ' Other states such as StartPending or Paused leave the icon and menu unchanged until
            ' a later tick. Any failure, including msvc being Nothing, is silently ignored.
            Select Case msvc.Status
                Case ServiceControllerStatus.Stopped
                    Me.NotifyIcon1.Icon = My.Resources.CATISOff
                    Me.ContextMenuStrip1.Items("StartCATProcess").Enabled = True
                    Me.ContextMenuStrip1.Items("StopCATProcess").Enabled = False
                Case ServiceControllerStatus.Running
                    Me.NotifyIcon1.Icon = My.Resources.CATISOn
                    Me.ContextMenuStrip1.Items("StartCATProcess").Enabled = False
                    Me.ContextMenuStrip1.Items("StopCATProcess").Enabled = True
            End Select
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub StartCATProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartCATProcess.Click
        Try
            RefreshRadius()
            ' Start returns without waiting for Running, and Refresh only reloads the cached
            ' status. The menu items change only on the next UpdateStatus.
            msvc.Start()

            Application.DoEvents()
            msvc.Refresh()
            Application.DoEvents()
            Me.ContextMenuStrip1.Items("StartCATProcess").ToolTipText = "CAT Started at " & Now

        Catch ex As Exception
            Debug.Print(ex.Message)
            MsgBox("Could not start CAT Service: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub StopCATProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopCATProcess.Click
        Try
            RefreshRadius()
            ' Unlike starting, a failed stop is only written to debug output.
            msvc.Stop()
            Application.DoEvents()
            msvc.Refresh()
            Application.DoEvents()
            Me.ContextMenuStrip1.Items("StopCATProcess").ToolTipText = "CAT Stopped at " & Now
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The registry is re-read on every tick, so settings changes apply without a restart, but the
    ''' "CATIs" text is set only at load.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'here need to check the status
        If GetKey("DefDSN") <> "" And CovBoolean(GetKey("UsingRadius")) Then

            UpdateStatus()

        End If

    End Sub

    Private Function GetKey(ByVal SKey As String, Optional ByVal DefVal As String = "") As String
        '   Read setting from registry.

        '   Return Value
        '       String
        '                - The stored value.
        '                - DefVal, if the key could not be read
        Dim tmpval As String = DefVal
        Try
            Dim sk As Microsoft.Win32.RegistryKey
            ' Opens the key for reading only; a missing key or any failure leaves DefVal as the result.
            sk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\SyvaVex\Settings")

            ' A missing value name gives Nothing rather than DefVal. VB comparison treats Nothing
            ' as "", so the DefDSN check still fails.
            tmpval = sk.GetValue(SKey)
            sk.Close()
        Catch ex As Exception
            Debug.Print("Get Registery key: " & SKey & " Problem : " & ex.Message)
        End Try
        Return tmpval
    End Function

    Private Function CovBoolean(ByVal val As String) As Boolean
        Dim tbool As Boolean = False
        ' The match ignores case, so "True" becomes "TRUE" and gives True. Any other text, such as
        ' "yes" or "", gives False.
        Select Case UCase(val)
            Case "TRUE" : tbool = True
            Case "FALSE" : tbool = False
        End Select

        CovBoolean = tbool
    End Function

    Private Sub RefreshRadius()
        Dim allServices As ServiceController() = ServiceController.GetServices
        Dim objService As ServiceController
        Dim servicesColl As New Microsoft.VisualBasic.Collection

        Try

            If Not servicesColl Is Nothing Then servicesColl = New Microsoft.VisualBasic.Collection

            For Each objService In allServices
                ' The comparison is exact and case-sensitive.
                If objService.ServiceName = CATServiceName Then
                    servicesColl.Add(objService, objService.ServiceName)
                End If
            Next objService
            ' If no service matched, Item throws, and msvc keeps whatever controller it held
            ' before.
            msvc = servicesColl.Item(CATServiceName)
        Catch ex As Exception

        End Try
    End Sub
End Class
