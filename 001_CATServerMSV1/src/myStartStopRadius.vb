' Lets the user start or stop the Windows service named CATService and, optionally, replace the
' running radiusd server with one launched here in a visible console window. The constructor finds
' the service before Load runs. Load and the button handler both read the service's Status to set
' the button caption, and they show the start-mode picker only while the service is stopped. When
' a start is chosen with start-mode index 1, every radiusd process is killed and radiusd.exe is
' relaunched from the configured Radius path.
Imports System.ServiceProcess
Public Class myStartStopRadius

    ''' <summary>
    ''' Set only by the constructor when the service is found, and Nothing otherwise.
    ''' </summary>
    Dim msvc As ServiceController
    ''' <summary>
    ''' Holds the matched controller keyed by its service name, so it can be fetched back by that
    ''' key.
    ''' </summary>
    Dim mcolSvcs As Collection = New Collection
    Dim CATServiceName As String = "CATService"
    Dim ServiceExists As Boolean = False

    Private Sub myStartStopRadius_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Label2.Text = "To start/Stop the Radius Server please press the Button."
        StartMode_PD.SelectedIndex = 0
        ' Without the service, msvc is Nothing, so the button is disabled to keep the click
        ' handler from reading its status.
        If Not ServiceExists Then
            StartStop_PB.Enabled = False
            Exit Sub
        End If
        Try
            ' The caption names the action opposite to the current status.
            If msvc.Status = ServiceControllerStatus.Running Then
                StartStop_PB.Text = "Stop Radius"
                StartMode_PD.Visible = False
                Label3.Visible = False
            Else
                StartStop_PB.Text = "Start Radius"
                StartMode_PD.Visible = True
                Label3.Visible = True
            End If
            RadiusLastSS_Txt.Text = MySettings.RadiusLastSS
        Catch ex As Exception
            AddToLog("Problem at StartStopRadius Load. Err: " & ex.Message, "DEBUG")
            MsgBox("Problem at Load. Err: " & ex.Message, MsgBoxStyle.Critical, "START STOP RADIUS")
        End Try
    End Sub
    Private Sub StartStop_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartStop_PB.Click
        ' Recorded before the Try, so a failed start or stop still updates the timestamp.
        MySettings.RadiusLastSS = Now
        RadiusLastSS_Txt.Text = Now

        Try
            If msvc.Status = ServiceControllerStatus.Running Then
                msvc.Stop()
                Application.DoEvents()
                ' Status is a cached value, so Refresh re-reads it from the service manager. The
                ' captions below are set whether or not the transition has finished.
                msvc.Refresh()
                Application.DoEvents()
                StartStop_PB.Text = "Start Radius"
                StartMode_PD.Visible = True
                Label3.Visible = True
            Else
                ' Reset to Normal on every start, whichever mode is picked.
                MySettings.RadiusMode = "Normal"
                msvc.Start()
                Application.DoEvents()
                msvc.Refresh()
                Application.DoEvents()
                StartStop_PB.Text = "Stop Radius"
                StartMode_PD.Visible = False
                Label3.Visible = False
                ' An exception from StopRadius or LoadRadius reaches the Catch below after the
                ' service has already been started.
                If StartMode_PD.SelectedIndex = 1 Then
                    StopRadius()
                    LoadRadius()
                End If
            End If
        Catch ex As Exception
            AddToLog("Problem trying StartStop Radius. Err: " & ex.Message, "DEBUG")
            MsgBox("Problem trying StartStop Radius. Err: " & ex.Message, MsgBoxStyle.Critical, "START STOP RADIUS")
        End Try
    End Sub

    Private Sub StopRadius()
        Dim p As System.Diagnostics.Process
        Try
            ' Kills every process named radiusd, not just one. A failure partway through leaves
            ' the earlier ones already killed.
            For Each p In System.Diagnostics.Process.GetProcessesByName("radiusd")
                p.Kill()
            Next
        Catch ex As Exception
            Debug.Print("Stop problem: " & ex.Message)
            ' Rethrown to the click handler, so no second server is launched beside this one.
            Throw
        Finally
            p = Nothing
        End Try
    End Sub
    Private Sub LoadRadius()
        ' Clears any radiusd still alive before launching, and StopRadius rethrows if a kill
        ' fails.
        If RadiusProcess() IsNot Nothing Then StopRadius()
        Dim myRA As System.Diagnostics.Process
        Try
            myRA = New System.Diagnostics.Process
            With myRA
                ' The relative config argument resolves against this folder. For example,
                ' RadiusPATH "C:\Radius" gives C:\Radius\bin\radiusd.exe reading
                ' C:\Radius\etc\raddb.
                .StartInfo.WorkingDirectory = IO.Path.Combine(MySettings.RadiusPATH, "bin")
                .StartInfo.FileName = IO.Path.Combine(MySettings.RadiusPATH, "bin", "radiusd.exe")
                .StartInfo.Arguments = "-d ../etc/raddb -AX"
                .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                .StartInfo.CreateNoWindow = False
                .Start()
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' Disposing releases only this Process object's handle, and the launched server keeps
            ' running.
            If myRA IsNot Nothing Then myRA.Dispose()
            myRA = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first radiusd process found, or Nothing when none is running. It is used here
    ''' only as an existence check.
    ''' </summary>
    Private Function RadiusProcess() As System.Diagnostics.Process
        Dim p() As System.Diagnostics.Process
        Try
            p = System.Diagnostics.Process.GetProcessesByName("radiusd")
            If p.Length = 0 Then Return Nothing
            Return p(0)
        Finally
            p = Nothing
        End Try
    End Function

    Public Sub New()
        InitializeComponent()
        ' Runs in the constructor so that msvc and ServiceExists are set before Load reads them.
        For Each mysvc As ServiceController In ServiceProcess.ServiceController.GetServices
            If mysvc.ServiceName = CATServiceName Then
                mcolSvcs.Add(mysvc, mysvc.ServiceName)
                ServiceExists = True
            End If
        Next mysvc
        If ServiceExists Then
            msvc = mcolSvcs.Item(CATServiceName)
        Else
            MsgBox("Could not find the CATService", MsgBoxStyle.Exclamation, "Radius Start/Stop")
        End If
    End Sub
End Class
