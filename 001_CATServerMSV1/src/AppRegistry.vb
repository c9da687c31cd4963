' Keeps the program's settings in memory and as string values under
' HKLM\Software\SyvaVex\Settings. New loads every value through GetKey and turns the text back
' into numbers, Booleans or a date. Each setter updates its field and then writes the new text
' through SaveKey. Both helpers catch every failure and leave the message in my_Error, so a caller
' must check ErrorMessage right after the write it cares about, before any getter clears it.
' Setting CompanyCATKey also derives SystemType from the key's first four characters and stores
' it.
Imports Microsoft.Win32
Imports System.Environment
''' <summary>
''' Every setter writes its value through to HKLM\Software\SyvaVex\Settings straight away. Failures
''' never throw; they are logged and left in ErrorMessage, which each getter clears.
''' </summary>
Public Class AppRegistry
    ''' <summary>
    ''' Message of the last failed registry read, write or delete; empty after a success or after
    ''' any property getter.
    ''' </summary>
    Dim my_Error As String
    Dim my_DefDSN As String
    Dim my_Password As String
    Dim my_CompanyName As String
    Dim my_CompanyAdmin As String
    Dim my_CompanyLogoPath As String
    ''' <summary>
    ''' Held trimmed and upper-cased when set through CompanyCATKey; New loads it as stored, and
    ''' SetSystemType reads it.
    ''' </summary>
    Dim my_CompanyCATKey As String

    ''' <summary>
    ''' These initial values are replaced in New by the stored values; RadiusPATH, RadiusMode and
    ''' FirstTime keep theirs while nothing is stored.
    ''' </summary>
    Dim my_DBType As Integer = 0
    Dim my_UsingRadius As Boolean = False
    Dim my_UsingFixedPW As Boolean = False
    Dim my_RadiusPATH As String = "C:\SyvaVex\CATManagementSystem\RADIUS"
    Dim my_RadiusDefaultPort As String = "1812"
    Dim my_RadiusLastSS As String
    Dim my_FirstTime As Boolean = True
    ''' <summary>
    ''' Stays at the Date default when the stored text is missing or is not a date.
    ''' </summary>
    Dim my_InstallationDate As Date
    Dim my_RadiusAutoStart As Boolean = False
    Dim my_AppAutoStart As Boolean = False

    Dim my_RadiusMode As String = "Normal"
    ''' <summary>
    ''' New overwrites this with the stored SystemType, which is empty when none is stored; only the
    ''' CompanyCATKey setter recomputes it.
    ''' </summary>
    Dim my_SystemType As String = "SMB"
    Public ReadOnly Property SystemType() As String
        Get
            my_Error = ""
            Return my_SystemType
        End Get

    End Property
    Public Property RadiusDefaultPort() As String
        Get
            my_Error = ""
            Return my_RadiusDefaultPort
        End Get
        Set(ByVal value As String)
            my_RadiusDefaultPort = value
            SaveKey("RadiusDefaultPort", value)
        End Set
    End Property
    Public Property DefDSN() As String
        Get
            my_Error = ""
            Return my_DefDSN
        End Get
        Set(ByVal value As String)
            my_DefDSN = value
            SaveKey("DefDSN", value)
        End Set
    End Property
    ''' <summary>
    ''' Getters clear my_Error, so read this straight after a setter or DeleteAll; reading any other
    ''' property first loses the message.
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return my_Error
        End Get
    End Property
    Public Property Password() As String
        Get
            my_Error = ""
            Return my_Password

        End Get
        Set(ByVal value As String)
            my_Password = value
            SaveKey("Password", value)
        End Set
    End Property
    Public Property RadiusMode() As String
        Get
            my_Error = ""
            Return my_RadiusMode

        End Get
        Set(ByVal value As String)
            my_RadiusMode = value
            SaveKey("RadiusMode", value)
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            my_Error = ""
            Return my_CompanyName
        End Get
        Set(ByVal value As String)
            my_CompanyName = value
            SaveKey("CompanyName", value)
        End Set
    End Property
    Public Property CompanyAdmin() As String
        Get
            my_Error = ""
            Return my_CompanyAdmin
        End Get
        Set(ByVal value As String)
            my_CompanyAdmin = value
            SaveKey("CompanyAdmin", value)
        End Set
    End Property
    Public Property CompanyLogoPath() As String
        Get
            my_Error = ""

            Return my_CompanyLogoPath

        End Get
        Set(ByVal value As String)
            my_CompanyLogoPath = value
            SaveKey("CompanyLogoPath", value)
        End Set
    End Property
    Public Property CompanyCATKey() As String
        Get
            my_Error = ""
            Return my_CompanyCATKey
        End Get
        Set(ByVal value As String)
            ' The field must be set before SetSystemType, which reads it; for example " abcd " is
            ' held and saved as "ABCD". The key's own SaveKey runs last, so ErrorMessage then
            ' reflects that write, not the SystemType one.
            my_CompanyCATKey = UCase(Trim(value))
            SetSystemType()
            SaveKey("CompanyCATKey", UCase(Trim(value)))
        End Set
    End Property
    Public Property DBType() As Integer
        Get
            my_Error = ""

            Return my_DBType
        End Get
        Set(ByVal value As Integer)
            my_DBType = value
            ' Stored as decimal text; New turns it back with Val, so unreadable text loads as 0.
            SaveKey("DBType", value.ToString)
        End Set
    End Property
    Public Property UsingRadius() As Boolean
        Get
            my_Error = ""

            Return my_UsingRadius
        End Get
        Set(ByVal value As Boolean)
            my_UsingRadius = value
            SaveKey("UsingRadius", value.ToString)

        End Set
    End Property
    ''' <summary>
    ''' The Boolean field converts the string on set and gives back "True" or "False" on get, and
    ''' text VB cannot convert throws before anything is saved. The registry gets the text as
    ''' passed, and New reads it back as True only if that text was "true" in any letter case.
    ''' </summary>
    Public Property UsingFixedPW() As String
        Get
            my_Error = ""

            Return my_UsingFixedPW
        End Get
        Set(ByVal value As String)
            my_UsingFixedPW = value
            SaveKey("UsingFixedPW", value)
        End Set
    End Property
    Public Property RadiusPATH() As String
        Get
            my_Error = ""


            Return my_RadiusPATH

        End Get
        Set(ByVal value As String)
            my_RadiusPATH = value
            SaveKey("RadiusPATH", value)
        End Set
    End Property
    Public Property RadiusLastSS() As String
        Get
            my_Error = ""
            Return my_RadiusLastSS
        End Get
        Set(ByVal value As String)
            my_RadiusLastSS = value
            SaveKey("RadiusLastSS", value)
        End Set
    End Property
    Public Property FirstTime() As Boolean
        Get
            my_Error = ""

            Return my_FirstTime
        End Get
        Set(ByVal value As Boolean)
            my_FirstTime = value
            SaveKey("FirstTime", value.ToString)
        End Set
    End Property
    Public Property InstallationDate() As Date
        Get
            my_Error = ""

            Return my_InstallationDate
        End Get
        Set(ByVal value As Date)
            my_InstallationDate = value
            ' Saved as the current culture's date-and-time text; New reads it back with DateValue,
            ' which drops the time of day.
            SaveKey("InstallationDate", value.ToString)
        End Set
    End Property
    Public Property RadiusAutoStart() As Boolean
        Get
            my_Error = ""

            Return my_RadiusAutoStart
        End Get
        Set(ByVal value As Boolean)
            my_RadiusAutoStart = value
            SaveKey("RadiusAutoStart", value.ToString)
        End Set
    End Property
    Public Property AppAutoStart() As Boolean
        Get
            my_Error = ""
            Return my_AppAutoStart
        End Get
        Set(ByVal value As Boolean)
            my_AppAutoStart = value
            SaveKey("AppAutoStart", value.ToString)
        End Set
    End Property
    ''' <summary>
    ''' Opens, or creates, the settings key on each call and stores Value as a string value named
    ''' SKey. Any exception, for example from lacking write access to HKLM, is logged at DEBUG and
    ''' kept in my_Error instead of being thrown.
    ''' </summary>
    Private Sub SaveKey(ByVal SKey As String, ByVal Value As String)
        my_Error = ""
        Try
            Dim regKey As RegistryKey
            regKey = Registry.LocalMachine.CreateSubKey("Software\SyvaVex\Settings", RegistryKeyPermissionCheck.Default)
            regKey.SetValue(SKey, Value)
            regKey.Close()
        Catch ex As System.Exception
            Debug.Print("Save to Registery key: " + SKey + " Problem : " + ex.Message)
            Globals.AddToLog("Save to Registery key: " + SKey + " Problem : " + ex.Message, "DEBUG")
            my_Error = ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' Case-insensitive: "true" gives True; "FALSE", an empty string or any other text gives False.
    ''' </summary>
    Private Function CovBoolean(ByVal val As String) As Boolean
        Dim Ret As Boolean = False
        Select Case UCase(val)
            Case "TRUE"
                Ret = True
            Case "FALSE"
                Ret = False
        End Select
        Return Ret
    End Function
    ''' <summary>
    ''' A missing value, or a failed read, gives DefVal. Reading also creates the settings key if it
    ''' is absent.
    ''' </summary>
    Private Function GetKey(ByVal SKey As String, Optional ByVal DefVal As String = "") As String
        my_Error = ""

        Dim Value As String = DefVal
        Try
            Dim regKey As RegistryKey
            regKey = Registry.LocalMachine.CreateSubKey("Software\SyvaVex\Settings", RegistryKeyPermissionCheck.Default)
            ' GetValue returns DefVal when the name is absent; the stored object is converted to
            ' String on return.
            Value = regKey.GetValue(SKey, DefVal)
            regKey.Close()
        Catch ex As System.Exception
            Debug.Print("Get Registery key: " + SKey + " Problem : " + ex.Message)
            Globals.AddToLog("Get Registery key: " + SKey + " Problem : " + ex.Message, "DEBUG")
            my_Error = ex.Message

        End Try

        Return Value

    End Function
    ''' <summary>
    ''' Each GetKey clears my_Error, so after construction my_Error holds only a failure from the
    ''' final SystemType read.
    ''' </summary>
    Public Sub New()
        my_Error = ""


        my_DefDSN = GetKey("DefDSN")
        my_Password = GetKey("Password")
        my_CompanyName = GetKey("CompanyName")
        my_CompanyAdmin = GetKey("CompanyAdmin")
        my_CompanyLogoPath = GetKey("CompanyLogoPath")
        my_CompanyCATKey = GetKey("CompanyCATKey")

        my_DBType = Val(GetKey("DBType", "0"))
        my_UsingRadius = CovBoolean(GetKey("UsingRadius"))

        my_UsingFixedPW = CovBoolean(GetKey("UsingFixedPW"))
        my_RadiusPATH = GetKey("RadiusPATH", my_RadiusPATH)
        my_RadiusLastSS = GetKey("RadiusLastSS")
        ' The field's current value, True, is passed as the default text, so a run with nothing
        ' stored reads as a first run.
        my_FirstTime = CovBoolean(GetKey("FirstTime", my_FirstTime.ToString))

        Dim dBDate As String = GetKey("InstallationDate")
        If IsDate(dBDate) = True Then
            my_InstallationDate = DateValue(dBDate)
        End If
        my_RadiusAutoStart = CovBoolean(GetKey("RadiusAutoStart"))
        my_AppAutoStart = CovBoolean(GetKey("AppAutoStart"))

        my_RadiusMode = GetKey("RadiusMode", my_RadiusMode)

        ' Read as stored rather than recomputed from the key; with nothing stored it becomes an
        ' empty string.
        my_SystemType = GetKey("SystemType")

    End Sub
    ''' <summary>
    ''' Removes the whole settings key and everything below it but leaves the in-memory fields as
    ''' they were; the next setter recreates the key holding only its own value. An absent key
    ''' raises an error that ends in ErrorMessage.
    ''' </summary>
    Public Sub DeleteAll()
        my_Error = ""
        Try
            Registry.LocalMachine.DeleteSubKeyTree("Software\SyvaVex\Settings")
        Catch ex As System.Exception
            Debug.Print("DeleteAll Problem : " + ex.Message)
            Globals.AddToLog("DeleteAll Problem : " + ex.Message, "DEBUG")
            my_Error = ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' Derives SystemType from my_CompanyCATKey and stores it; called from the CompanyCATKey setter
    ''' after the field is updated.
    ''' </summary>
    Private Sub SetSystemType()
        Dim Count As Integer
        Dim KeyNum As Long = 0
        my_SystemType = "SMB"
        ' The exact key DEMO always gives SMB, which is saved too, so that a later start keeps it.
        If my_CompanyCATKey = "DEMO" Then
            SaveKey("SystemType", my_SystemType)
            Exit Sub
        End If

        ' Sums the alphabet positions of the first four characters: A adds 1 and Z adds 26, a
        ' non-letter adds 0, and a position past the end of a short key adds 1 because InStr finds
        ' an empty string at position 1. For example "ABCD" gives 10, which stays SMB, and "AAAD"
        ' gives 7, which becomes Enterprise.
        For Count = 1 To 3
            KeyNum = KeyNum + InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZ", UCase(Mid(my_CompanyCATKey, Count, 1)))
        Next
        Count = InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZ", UCase(Mid(my_CompanyCATKey, 4, 1)))
        KeyNum = KeyNum + Count
        my_SystemType = "SMB"

        ' The sum is at most 104, so the later test for 15 changes only a sum of 0, from four
        ' non-letters, which passes both tests and ends as SMB.
        If KeyNum Mod 7 = 0 Then
            my_SystemType = "Enterprise"
        End If
        If KeyNum Mod 15 = 0 Then
            my_SystemType = "SMB"
        End If

        SaveKey("SystemType", my_SystemType)


    End Sub

End Class
