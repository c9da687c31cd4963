' Stand-in for the RADIUS server (radiusd.exe) that CATService starts from the Radius folder's
' bin: radiusd.exe -d <config folder> [-AX]. It reads its port from <config folder>/radiusd.conf
' (the last "port" value; 0 takes 1812), listens on that UDP port and stays running until it is
' ended. It answers no request; with -X it prints each packet that it receives. Mono lists a managed
' program under its runtime's file name, so the stand-in runs itself again, in a process of its
' own, under a copy of the runtime named radiusd beside it: the service finds and ends it by that
' name, as the real server.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

Module Radiusd
    Public Const DefaultPort As Integer = 1812

    Function Main(ByVal args() As String) As Integer
        If IO.Path.GetFileName(Process.GetCurrentProcess().MainModule.FileName) <> "radiusd" Then
            RunAsRadiusd(args)
            Return 0
        End If
        Dim configDir As String = "../etc/raddb"
        Dim debugMode As Boolean = False
        For i As Integer = 0 To args.Length - 1
            If args(i) = "-d" AndAlso i + 1 < args.Length Then configDir = args(i + 1)
            If args(i).StartsWith("-") AndAlso args(i).Contains("X") Then debugMode = True
        Next
        Dim port As Integer = ReadPort(IO.Path.Combine(configDir, "radiusd.conf"))
        Dim listener As New UdpClient(New IPEndPoint(IPAddress.Any, port))
        Console.WriteLine("radiusd stand-in: ready to process requests on auth port " & port & If(debugMode, " (debug)", ""))
        Do
            Dim sender As New IPEndPoint(IPAddress.Any, 0)
            Dim packet() As Byte = listener.Receive(sender)
            If debugMode Then Console.WriteLine("Received packet from " & sender.ToString() & ", " & packet.Length & " bytes")
        Loop
    End Function

    ''' <summary>Starts this program again under the runtime's copy named radiusd.</summary>
    Sub RunAsRadiusd(ByVal args() As String)
        Dim self As String = Reflection.Assembly.GetExecutingAssembly().Location
        Dim host As String = IO.Path.Combine(IO.Path.GetDirectoryName(self), "radiusd")
        If Not IO.File.Exists(host) Then IO.File.Copy(Process.GetCurrentProcess().MainModule.FileName, host)
        Process.Start(New ProcessStartInfo(host, """" & self & """ " & String.Join(" ", args)) With {.UseShellExecute = False})
    End Sub

    Function ReadPort(ByVal configFile As String) As Integer
        Dim found As MatchCollection = Regex.Matches(IO.File.ReadAllText(configFile), "^\s*port\s*=\s*(\d+)", RegexOptions.Multiline)
        Dim port As Integer = If(found.Count = 0, 0, CInt(found(found.Count - 1).Groups(1).Value))
        Return If(port = 0, DefaultPort, port)
    End Function
End Module
