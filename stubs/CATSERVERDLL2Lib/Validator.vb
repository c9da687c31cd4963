' Stand-in for the CAT validator COM library (CATSERVERDLL2Lib), which can't be had here: it keeps
' the identities, their passwords (salted SHA-256, never plain text) and their time-based one-time
' passwords (RFC 6238: HMAC-SHA1 of the identity's SecretData, 30-second windows, 6 digits) in the
' CAT database of its DSN, through ODBC. Return codes are those of ReturnCodes.
Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports System.Text

Public Enum ReturnCodes
    RC_SUCCESS = 0
    RC_USER_NOT_FOUND = 1
    RC_WRONG_PASSWORD = 2
    RC_WRONG_OTP = 3
    RC_OTP_USED = 4
    RC_DB_ERROR = 5
    RC_USER_EXISTS = 6
    RC_ALREADY_INITIALIZED = 7
    RC_USER_DISABLED = 8
    RC_ACCOUNT_EXPIRED = 9
    RC_NOT_ADMINISTRATOR = 10
    RC_SESSION_NOT_VALID = 11
End Enum

Public Enum DBTypeEnum
    DB_ACCESS = 0
    DB_SQLSERVER = 1
    DB_MYSQL = 2
    eSQLDB = DB_SQLSERVER
    eMySQLDB = DB_MYSQL
    eOracleDB = 3
End Enum

''' <summary>An identity as GetUser hands it out.</summary>
Public Class User
    Public SecretData As String
    Public OTP As String
End Class

''' <summary>An administration session that OpenAdminSession opened.</summary>
Public Class AdminSession
    Public AdminID As String
End Class

Public Class Validator
    Public DSN As String
    Public DBType As DBTypeEnum
    Public RegKey As String
    ''' <summary>One time window in seconds, and the windows before the current one still accepted.</summary>
    Public Const TimeStep As Integer = 30
    Public Const AcceptedPastWindows As Integer = 1
    ''' <summary>The administrator that Initialize creates expires only after this many years.</summary>
    Public Const AdminYears As Integer = 100
    Private ReadOnly sessions As New List(Of AdminSession)

    Private Function Query(ByVal SQL As String, ByVal ParamArray Values() As Object) As DataTable
        Using conn As New OdbcConnection("DSN=" & DSN), cmd As New OdbcCommand(SQL, conn)
            For Each v As Object In Values
                cmd.Parameters.AddWithValue("?", v)
            Next
            conn.Open()
            Dim result As New DataTable
            If SQL.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then
                result.Load(cmd.ExecuteReader())
            Else
                cmd.ExecuteNonQuery()
            End If
            Return result
        End Using
    End Function

    Private Function FindUser(ByVal LoginName As String) As DataRow
        Dim rows As DataTable = Query("SELECT UserID, LoginName, Enabled, ExpirationDate, Administrator, Random, PasswordHash FROM Users WHERE LoginName = ?", LoginName)
        Return If(rows.Rows.Count = 0, Nothing, rows.Rows(0))
    End Function

    ''' <summary>Non-zero once Initialize has recorded the initialisation in Server.</summary>
    Public ReadOnly Property Initialized() As Integer
        Get
            Return Query("SELECT COUNT(*) FROM Server").Rows(0)(0)
        End Get
    End Property

    Public Function Initialize(ByVal AdminID As String, ByVal Password As String) As Integer
        If Initialized <> 0 Then Return ReturnCodes.RC_ALREADY_INITIALIZED
        Query("INSERT INTO Server (InitDate, AdminID, RegKey) VALUES (?, ?, ?)", Now, AdminID, RegKey & "")
        If FindUser(AdminID) Is Nothing Then
            Query("INSERT INTO Users (LoginName, FullName, CreationDate, ExpirationDate, Enabled, Administrator, Creator, Random, PasswordHash) VALUES (?, ?, ?, ?, 1, 1, ?, ?, ?)", _
                  AdminID, "Administrator", Now, Now.AddYears(AdminYears), AdminID, NewSecret(), HashPassword(Password))
        Else
            Query("UPDATE Users SET Enabled = 1, Administrator = 1, PasswordHash = ? WHERE LoginName = ?", HashPassword(Password), AdminID)
        End If
        Return ReturnCodes.RC_SUCCESS
    End Function

    Public Function GetUser(ByVal LoginName As String, ByRef User As Object) As Integer
        Dim row As DataRow = FindUser(LoginName)
        If row Is Nothing Then Return ReturnCodes.RC_USER_NOT_FOUND
        User = New User With {.SecretData = row("Random") & "", _
                              .OTP = ComputeOTP(row("Random") & "", CurrentWindow())}
        Return ReturnCodes.RC_SUCCESS
    End Function

    Public Function OpenAdminSession(ByVal AdminID As String, ByVal Password As String, ByVal OTP As String, ByRef Session As Object) As Integer
        Dim row As DataRow = FindUser(AdminID)
        Dim rc As Integer = CheckIdentity(row, Password, OTP, Nothing)
        If rc <> ReturnCodes.RC_SUCCESS Then Return rc
        If Not IsTrue(row("Administrator")) Then Return ReturnCodes.RC_NOT_ADMINISTRATOR
        Dim opened As New AdminSession With {.AdminID = AdminID}
        sessions.Add(opened)
        Session = opened
        Return ReturnCodes.RC_SUCCESS
    End Function

    Public Function CreateUser(ByVal Session As Object, ByVal LoginName As String, ByVal FullName As String, ByVal Email As String, _
                               ByVal Password As String, ByVal Administrator As Boolean, ByVal Comment As String) As Integer
        If Not sessions.Contains(TryCast(Session, AdminSession)) Then Return ReturnCodes.RC_SESSION_NOT_VALID
        If FindUser(LoginName) IsNot Nothing Then Return ReturnCodes.RC_USER_EXISTS
        Query("INSERT INTO Users (LoginName, FullName, Email, Comment, CreationDate, Enabled, Administrator, Creator, Random, PasswordHash) VALUES (?, ?, ?, ?, ?, 1, ?, ?, ?, ?)", _
              LoginName, FullName, Email, Comment, Now, If(Administrator, 1, 0), CType(Session, AdminSession).AdminID, NewSecret(), HashPassword(Password))
        Return ReturnCodes.RC_SUCCESS
    End Function

    Public Function SetPassword(ByVal Session As Object, ByVal LoginName As String, ByVal Password As String) As Integer
        If Not sessions.Contains(TryCast(Session, AdminSession)) Then Return ReturnCodes.RC_SESSION_NOT_VALID
        If FindUser(LoginName) Is Nothing Then Return ReturnCodes.RC_USER_NOT_FOUND
        Query("UPDATE Users SET PasswordHash = ? WHERE LoginName = ?", HashPassword(Password), LoginName)
        Return ReturnCodes.RC_SUCCESS
    End Function

    ''' <summary>Checks a logon; a success is written to Logons, a failure to EventLog.</summary>
    Public Function CheckLogon(ByVal LoginName As String, ByVal Password As String, ByVal OTP As String, _
                               ByVal UserAgent As String, ByVal RemoteAddress As String) As Integer
        Dim row As DataRow = FindUser(LoginName)
        Dim bias As Integer
        Dim rc As Integer = CheckIdentity(row, Password, OTP, bias)
        If rc = ReturnCodes.RC_SUCCESS Then
            Dim recent As DataTable = Query("SELECT COUNT(*) FROM Logons WHERE UserID = ? AND OTPassword = ? AND Date >= ?", _
                                            row("UserID"), OTP, Now.AddSeconds(-TimeStep * (AcceptedPastWindows + 2)))
            If recent.Rows(0)(0) > 0 Then rc = ReturnCodes.RC_OTP_USED
        End If
        If rc = ReturnCodes.RC_SUCCESS Then
            Query("INSERT INTO Logons (Date, UserID, OTPassword, UserAgent, RemoteAddress, TimeBias) VALUES (?, ?, ?, ?, ?, ?)", _
                  Now, row("UserID"), OTP, UserAgent, RemoteAddress, bias)
        Else
            Query("INSERT INTO EventLog (EventID, Date, UserID, Description) VALUES (?, ?, ?, ?)", _
                  rc, Now, If(row Is Nothing, CObj(DBNull.Value), row("UserID")), "Logon of " & LoginName & " from " & RemoteAddress & " refused: " & ReturnCodeText(rc))
        End If
        Return rc
    End Function

    Private Shared Function ReturnCodeText(ByVal rc As Integer) As String
        Return [Enum].GetName(GetType(ReturnCodes), rc)
    End Function

    ''' <summary>The checks that a logon and an admin session share, in their order; Bias is the OTP's window offset.</summary>
    Private Function CheckIdentity(ByVal row As DataRow, ByVal Password As String, ByVal OTP As String, ByRef Bias As Integer) As Integer
        If row Is Nothing Then Return ReturnCodes.RC_USER_NOT_FOUND
        If Not IsTrue(row("Enabled")) Then Return ReturnCodes.RC_USER_DISABLED
        If Not IsDBNull(row("ExpirationDate")) AndAlso CDate(row("ExpirationDate")) < Now Then Return ReturnCodes.RC_ACCOUNT_EXPIRED
        If Not PasswordMatches(Password, row("PasswordHash") & "") Then Return ReturnCodes.RC_WRONG_PASSWORD
        Dim window As Long = CurrentWindow()
        For Bias = 0 To -AcceptedPastWindows Step -1
            If ComputeOTP(row("Random") & "", window + Bias) = OTP Then Return ReturnCodes.RC_SUCCESS
        Next
        Return ReturnCodes.RC_WRONG_OTP
    End Function

    Private Shared Function IsTrue(ByVal value As Object) As Boolean
        Return Not IsDBNull(value) AndAlso CBool(value)
    End Function

    Private Shared Function CurrentWindow() As Long
        Return CLng(Math.Floor((Date.UtcNow - New Date(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds / TimeStep))
    End Function

    ''' <summary>RFC 6238 / RFC 4226: HMAC-SHA1 of the window number, dynamically truncated to 6 digits.</summary>
    Public Shared Function ComputeOTP(ByVal SecretData As String, ByVal Window As Long) As String
        Dim counter() As Byte = BitConverter.GetBytes(Window)
        If BitConverter.IsLittleEndian Then Array.Reverse(counter)
        Dim hash() As Byte
        Using hmac As New HMACSHA1(Encoding.UTF8.GetBytes(SecretData))
            hash = hmac.ComputeHash(counter)
        End Using
        Dim offset As Integer = hash(hash.Length - 1) And &HF
        Dim code As Integer = ((hash(offset) And &H7F) << 24) Or (CInt(hash(offset + 1)) << 16) Or (CInt(hash(offset + 2)) << 8) Or hash(offset + 3)
        Return (code Mod 1000000).ToString("000000")
    End Function

    Private Shared Function NewSecret() As String
        Dim bytes(11) As Byte
        Using rng As New RNGCryptoServiceProvider
            rng.GetBytes(bytes)
        End Using
        Return Convert.ToBase64String(bytes)
    End Function

    Private Shared Function HashPassword(ByVal Password As String, Optional ByVal Salt As String = Nothing) As String
        If Salt Is Nothing Then Salt = NewSecret()
        Using sha As SHA256 = SHA256.Create()
            Return Salt & ":" & Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(Salt & ":" & Password)))
        End Using
    End Function

    Private Shared Function PasswordMatches(ByVal Password As String, ByVal Stored As String) As Boolean
        Dim colon As Integer = Stored.IndexOf(":"c)
        Return colon > 0 AndAlso HashPassword(Password, Stored.Substring(0, colon)) = Stored
    End Function
End Class
