' Stand-in for what installutil does on Windows with a service's installer: it runs every
' RunInstaller(True) class of the given exe and registers each ServiceInstaller's service in
' Mono's registry, where ServiceController finds it: ServiceControl.exe PATH\Service.exe
Imports Microsoft.Win32

Public Module ServiceInstallerProgram
    Public Function Main(ByVal args() As String) As Integer
        If args.Length <> 1 Then
            Console.Error.WriteLine("usage: ServiceControl.exe SERVICE.exe")
            Return 2
        End If
        Dim image As String = IO.Path.GetFullPath(args(0))
        Dim count As Integer = 0
        For Each t As Type In Reflection.Assembly.LoadFrom(image).GetTypes()
            Dim marks() As Object = t.GetCustomAttributes(GetType(ComponentModel.RunInstallerAttribute), False)
            If marks.Length = 0 OrElse Not CType(marks(0), ComponentModel.RunInstallerAttribute).RunInstaller Then Continue For
            ' Unlike installutil, this never calls the installer's Install, so its BeforeInstall
            ' and AfterInstall events and custom steps never run; only registry values are
            ' written.
            Dim installer As Configuration.Install.Installer = Activator.CreateInstance(t)
            For Each part As Configuration.Install.Installer In installer.Installers
                Dim service As ServiceInstaller = TryCast(part, ServiceInstaller)
                If service Is Nothing Then Continue For
                Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(ServiceController.ServicesKey & "\" & service.ServiceName)
                key.SetValue("ServiceName", service.ServiceName)
                key.SetValue("ImagePath", image)
                key.SetValue("DisplayName", service.DisplayName & "")
                key.SetValue("Description", service.Description & "")
                key.SetValue("Start", CInt(service.StartType))
                Console.WriteLine("Installed service " & service.ServiceName & " (" & service.StartType.ToString() & "): " & image)
                count += 1
            Next
        Next
        Return If(count > 0, 0, 1)
    End Function
End Module
