' Stand-in for the Windows service control manager as System.ServiceProcess.ServiceController
' sees it (Mono's own throws NotImplementedException on Linux). A service is installed when
' Mono's registry holds HKLM\SYSTEM\CurrentControlSet\Services\<name> with its ImagePath; it is
' run by Mono's service host, mono-service, and is Running while its lock file names a live process.
Imports Microsoft.Win32

Public Enum ServiceControllerStatus
    Stopped = 1
    StartPending = 2
    StopPending = 3
    Running = 4
    ContinuePending = 5
    PausePending = 6
    Paused = 7
End Enum

Public Class ServiceController
    Public Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services"
    Private ReadOnly my_ServiceName As String
    Private ReadOnly my_ImagePath As String
    Private my_Status As ServiceControllerStatus

    Private Sub New(ByVal Name As String, ByVal ImagePath As String)
        my_ServiceName = Name
        my_ImagePath = ImagePath
        Refresh()
    End Sub

    ''' <summary>Every service registered with an ImagePath.</summary>
    Public Shared Function GetServices() As ServiceController()
        Dim list As New List(Of ServiceController)
        Dim services As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey)
        If services Is Nothing Then Return list.ToArray()
        For Each name As String In services.GetSubKeyNames()
            ' Mono's registry keeps key names in lower case, so the name is kept as a value too.
            Dim service As RegistryKey = services.OpenSubKey(name)
            Dim image As Object = service.GetValue("ImagePath")
            If image IsNot Nothing Then list.Add(New ServiceController(CStr(service.GetValue("ServiceName", name)), CStr(image).Trim(""""c)))
        Next
        Return list.ToArray()
    End Function

    Public ReadOnly Property ServiceName() As String
        Get
            Return my_ServiceName
        End Get
    End Property

    ''' <summary>The state read at creation or at the last Refresh.</summary>
    Public ReadOnly Property Status() As ServiceControllerStatus
        Get
            Return my_Status
        End Get
    End Property

    Private ReadOnly Property LockFile() As String
        Get
            Return IO.Path.Combine(IO.Path.GetTempPath(), my_ServiceName & ".lock")
        End Get
    End Property

    ''' <summary>The host's process id from the lock file, or 0 when no live process holds it.</summary>
    Private Function HostPid() As Integer
        If Not IO.File.Exists(LockFile) Then Return 0
        Dim pid As Integer
        If Not Integer.TryParse(IO.File.ReadAllText(LockFile).Trim(), pid) Then Return 0
        Return If(IO.Directory.Exists("/proc/" & pid), pid, 0)
    End Function

    Public Sub Refresh()
        my_Status = If(HostPid() <> 0, ServiceControllerStatus.Running, ServiceControllerStatus.Stopped)
    End Sub

    ''' <summary>Starts the service's exe under mono-service and waits until it holds its lock file.</summary>
    Public Sub Start()
        If HostPid() <> 0 Then Throw New InvalidOperationException("Service " & my_ServiceName & " is already running.")
        If IO.File.Exists(LockFile) Then IO.File.Delete(LockFile)
        Dim host As New Process
        host.StartInfo.FileName = "mono-service"
        host.StartInfo.Arguments = "-l:""" & LockFile & """ """ & my_ImagePath & """"
        host.StartInfo.WorkingDirectory = IO.Path.GetDirectoryName(my_ImagePath)
        host.StartInfo.UseShellExecute = False
        host.Start()
        WaitFor(True)
    End Sub

    ''' <summary>Ends the host with SIGTERM, so the service's OnStop runs, and waits until it is gone.</summary>
    Public Sub [Stop]()
        Dim pid As Integer = HostPid()
        If pid = 0 Then Throw New InvalidOperationException("Service " & my_ServiceName & " is not running.")
        Process.Start("kill", "-TERM " & pid).WaitForExit()
        WaitFor(False)
    End Sub

    Private Sub WaitFor(ByVal running As Boolean)
        Dim deadline As Date = Now.AddSeconds(20)
        Do While (HostPid() <> 0) <> running And Now < deadline
            Threading.Thread.Sleep(100)
        Loop
    End Sub
End Class
