' Reads and rewrites the RADIUS server's text configuration files under a directory that is worked
' out from the application settings, with the application folder as the fallback. Directory
' properties build on each other: ConfigDirectory falls back to RadiusDirectory, which falls back
' to ApplicationDirectory. The three private file properties join ConfigDirectory with a fixed
' file name each time they are read. Clients parses client blocks into a collection, while Port
' and VerifyOTPPath find their value by plain text search and write the whole file back in place.
Imports System.IO

Public Class Properties
    ''' <summary>
    ''' Builds one Client per block that opens with a line starting "client" and ends at a line
    ''' holding only "}". Keys are matched on their first five characters and take the text after
    ''' the last space; for example "secret = abc" sets Secret to "abc".
    ''' </summary>
    Public Shared Function Clients() As ClientCollection
        Dim c As ClientCollection = Nothing, clientEntry As Client = Nothing
        Dim sr As StreamReader = Nothing
        Try
            c = New ClientCollection(ClientConf)
            Dim line As String
            sr = ClientConf.OpenText
            line = sr.ReadLine
            Do Until sr.Peek = -1
                If line.ToLower.StartsWith("client") Then
                    clientEntry = New Client
                    clientEntry.Address = line.Substring(7, line.LastIndexOf(" ") - 7)
                    line = sr.ReadLine.Trim
                    ' The closing brace must stand alone on its line after trimming and after any
                    ' inline comment is cut off.
                    Do Until line.Split("#"c)(0).Trim = "}"
                        ' Cuts off an inline comment before the key test, so "login = bob # admin"
                        ' reads as "bob".
                        If line.IndexOf("#") >= 0 Then
                            line = line.Substring(0, line.IndexOf("#")).Trim
                        End If
                        ' Lines shorter than five characters, such as blank lines, are skipped so
                        ' that Substring(0, 5) cannot throw.
                        If line.Length >= 5 Then
                            Select Case line.Substring(0, 5)
                                Case "secre"
                                    clientEntry.Secret = line.Substring(line.LastIndexOf(" ") + 1)
                                Case "short"
                                    clientEntry.Shortname = line.Substring(line.LastIndexOf(" ") + 1)
                                Case "nasty"
                                    clientEntry.NasType = line.Substring(line.LastIndexOf(" ") + 1)
                                Case "login"
                                    clientEntry.Login = line.Substring(line.LastIndexOf(" ") + 1)
                                Case "passw"
                                    clientEntry.Password = line.Substring(line.LastIndexOf(" ") + 1)
                            End Select
                        End If
                        line = sr.ReadLine.Trim
                    Loop
                    c.Add(clientEntry)
                    clientEntry = Nothing
                End If
                line = sr.ReadLine
            Loop
            sr.Close()
            Return c
        Finally
            c = Nothing
            If Not sr Is Nothing Then sr.Close()
            sr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Has a trailing backslash so callers can append a relative path straight onto FullName, and
    ''' falls back to the current directory if the startup path is empty or cannot be read.
    ''' </summary>
    Public Shared ReadOnly Property ApplicationDirectory() As DirectoryInfo
        Get
            Try
                Dim path As String = Application.StartupPath
                If path = "" Then Return New DirectoryInfo(Environment.CurrentDirectory)
                If Not path.EndsWith("\") Then path &= "\"
                Return New DirectoryInfo(path)
            Catch ' ignore errors
                Return New DirectoryInfo(Environment.CurrentDirectory)
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Uses RadiusPATH as given when it exists, and otherwise treats it as a folder under the
    ''' application directory.
    ''' </summary>
    Public Shared ReadOnly Property RadiusDirectory() As DirectoryInfo
        Get
            Dim path As String = Globals.MySettings.RadiusPATH
            If Not path.EndsWith("\") Then path &= "\"
            If Not Directory.Exists(path) Then
                path.TrimStart(Convert.ToChar("\"))
                path = ApplicationDirectory.FullName + path
            End If
            Return New DirectoryInfo(path)
        End Get
    End Property
    ''' <summary>
    ''' Expects the configuration files in etc\raddb under the RADIUS folder, and uses the same path
    ''' under RadiusDirectory when the direct path does not exist.
    ''' </summary>
    Public Shared ReadOnly Property ConfigDirectory() As DirectoryInfo
        Get
            Dim path As String = Globals.MySettings.RadiusPATH + "\etc\raddb\"
            If Not path.EndsWith("\") Then path &= "\"
            If Not Directory.Exists(path) Then
                path.TrimStart(Convert.ToChar("\"))
                path = RadiusDirectory.FullName + "etc\raddb\"
            End If
            Return New DirectoryInfo(path)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultPort() As Integer
        Get
            Return Convert.ToInt32(Globals.MySettings.RadiusDefaultPort)
        End Get
    End Property
    ''' <summary>
    ''' A stored port of 0 means the default port: the setter writes 0 when given DefaultPort, and
    ''' the getter maps 0 back to DefaultPort. With a default of 1812, setting 1812 writes 0 and
    ''' reading it back returns 1812.
    ''' </summary>
    Public Shared Property Port() As Integer
        Get
            Dim sr As StreamReader = Nothing
            Try
                sr = RadiusConf.OpenText
                Dim text As String = sr.ReadToEnd
                Dim pos As Integer = text.IndexOf("port = ", 0) + 7
                ' Moves on to the second "port = " in the file; the getter reports that
                ' occurrence.
                pos = text.IndexOf("port = ", pos) + 7
                ' The value and its line feed must fall within 10 characters after "port = ", or
                ' Substring throws. Trim drops the carriage return of a Windows line end.
                text = text.Substring(pos, 10)
                text = text.Substring(0, text.IndexOf(Chr(10))).Trim
                If text = "0" Then
                    Return DefaultPort
                Else
                    Return Convert.ToInt32(text)
                End If
            Finally
                If Not sr Is Nothing Then sr.Close()
                sr = Nothing
            End Try
        End Get
        Set(ByVal Value As Integer)
            If Value = DefaultPort Then Value = 0
            Dim sr As StreamReader
            Try
                sr = RadiusConf.OpenText
                Dim text As String = sr.ReadToEnd
                ' The reader is closed before CreateText, because CreateText truncates the same
                ' file for writing.
                sr.Close()
                Dim pos, endpos As Integer
                pos = text.IndexOf("port = ", 0) + 7
                endpos = text.IndexOf(Chr(10), pos)
                ' Replaces the text from after "port = " up to the line feed, so the old value is
                ' dropped and the line end is kept.
                text = text.Substring(0, pos) & Convert.ToString(Value) & text.Substring(endpos)
                pos = text.IndexOf("port = ", pos) + 7
                endpos = text.IndexOf(Chr(10), pos)
                text = text.Substring(0, pos) & Convert.ToString(Value) & text.Substring(endpos)
                Dim sw As StreamWriter = RadiusConf.CreateText
                sw.Write(text)
                sw.Close()
            Finally
                sr = Nothing
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The path is stored between the first pair of double quotes after "Exec-Program-Wait", with
    ''' each backslash doubled. A file holding "C:\\bin\\otp.exe" reads as C:\bin\otp.exe, and
    ''' setting that path writes the doubled form again.
    ''' </summary>
    Public Shared Property VerifyOTPPath() As String
        Get
            Dim sr As StreamReader = Nothing
            Try
                sr = VerifyConf.OpenText
                Dim text As String = sr.ReadToEnd
                Dim pos, len As Integer
                pos = text.IndexOf("Exec-Program-Wait")
                pos = text.IndexOf("""", pos) + 1
                len = text.IndexOf("""", pos) - pos
                text = text.Substring(pos, len)
                text = text.Replace("\\", "\")
                Return text
            Finally
                If Not sr Is Nothing Then sr.Close()
                sr = Nothing
            End Try
        End Get
        Set(ByVal Value As String)
            Dim sr As StreamReader
            Try
                sr = VerifyConf.OpenText
                Dim text As String = sr.ReadToEnd
                sr.Close()
                Dim pos, endpos As Integer
                pos = text.IndexOf("Exec-Program-Wait")
                pos = text.IndexOf("""", pos) + 1
                endpos = text.IndexOf("""", pos)
                Value = Value.Replace("\", "\\")
                text = text.Substring(0, pos) & Value & text.Substring(endpos)
                Dim sw As StreamWriter = VerifyConf.CreateText
                sw.Write(text)
                sw.Close()
            Finally
                sr = Nothing
            End Try
        End Set
    End Property
    Private Shared ReadOnly Property RadiusConf() As IO.FileInfo
        Get
            Return New IO.FileInfo(ConfigDirectory.FullName & "radiusd.conf")
        End Get
    End Property
    Private Shared ReadOnly Property ClientConf() As IO.FileInfo
        Get
            Return New IO.FileInfo(ConfigDirectory.FullName & "clients.conf")
        End Get
    End Property
    Private Shared ReadOnly Property VerifyConf() As IO.FileInfo
        Get
            Return New IO.FileInfo(ConfigDirectory.FullName & "users")
        End Get
    End Property
End Class
