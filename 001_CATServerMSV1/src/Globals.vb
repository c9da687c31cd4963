Imports Microsoft.Win32
Imports Odbc = System.Data.Odbc
Imports CATSERVERDLL2Lib

Module Globals
    'Contains all the global variables and functions

    Public AdminPW As String
    Public AdminID As String
    Public SCV As New CATSERVERDLL2Lib.Validator
    Public MySettings As New AppRegistry
    Public LoginSucceeded As Boolean
    Public DBType As Integer
    Public SystemIsInitialized As Boolean
    Public DefDSN As String = "schelper2"
    Public DefaultPW As String = "NoPassword"
    Public CurrNode As TreeNode
    Public Radius, UsingFixedPW As Boolean
    Public globaladms As Object
    Public strConn As String
    Public RadiusProcess As New System.Diagnostics.Process
    Public DebugMode As String
    Public CurrReport As String                     'The current report title (key to the report name)
    Public CurrReportSQL As String                  'SQL stament for the report
    Public CurrReportFomatedSelection As String     'Formated selection criteria for the report
    Public CurrReportTitle As String                'The report title
    Public CurrReportEnableSelection As Boolean     'If true, show filter form
    Public CurrExportTable As String                'Selected table for export function
    Public CurrSelectionTable As String             'Selected table on the form ManageUser
    Public CurrSelectionFields As String            'Fields that were selected
    Public CurrSelectionCombos As String            'Values selected from different combos
    Public CurrSelectionLists As String             'Values selected from different lists
    Public CurrFilterClose As Boolean               'True if filter form should close

    Private Const SQL_BUFFER_SIZE As Short = 1024
    Private Const SQL_FETCH_NEXT As Short = 1
    Private Const SQL_FETCH_FIRST As Short = 2
    Private Const SQL_FETCH_FIRST_USER As Short = 31
    Private Const SQL_FETCH_FIRST_SYSTEM As Short = 32
    Private Const SQL_SUCCESS As Short = 0
    Private Const SQL_SUCCESS_WITH_INFO As Short = 1
    Private Const SQL_NO_DATA As Short = 100
    Private Const SQL_HANDLE_ENV As Integer = 1
    Private Const SQL_HANDLE_DBC As Integer = 2
    Private Const SQL_HANDLE_STMT As Integer = 3
    Private Const SQL_HANDLE_DESC As Short = 4
    Private Const SQL_NULL_HANDLE As Short = 0
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) _
                                         As Short
    Private Declare Function SQLFreeHandle Lib "odbc32.dll" _
                ( _
                    ByVal handleType As Short, _
                    ByVal Handle As IntPtr _
                ) As Short
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" _
    (ByVal WindowHandle As IntPtr, _
    ByVal Direction As Short, _
   <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> _
       ByRef DSNBuffer As String, _
    ByVal DSNBufferLength As Short, _
    ByRef DSNLength As Short, _
   <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> _
    ByRef DESCBuffer As String, _
    ByVal DESCBufferLength As Short, _
    ByRef DESCLength As Short) As Short
    Private Declare Function SQLGetDiagRec Lib "odbc32.dll" ( _
                                            ByVal iHType As Short, _
                                            ByVal lHInput As IntPtr, _
                                            ByVal iRecNumber As Short, _
                                            <System.Runtime.InteropServices.MarshalAs _
                                            (System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> _
                                            ByRef szSQLState As String, _
                                            ByRef iNativeError As Integer, _
                                            <System.Runtime.InteropServices.MarshalAs _
                                            (System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> _
                                            ByRef strMessageText As String, _
                                            ByVal iBufferLength As Short, _
                                            ByRef iTextLength As Short) _
                                            As Short
    ''' <summary>
    ''' The SQL dialects of the DB types, with the values of DBType.
    ''' </summary>
    Public Enum SQLType
        SQLServer = 0
        SQLServerExp = 1
        SQLERV6 = 2
    End Enum
    Public Enum TableTypes As Short
        All = 1
        User = 2
        System = 3
        Views = 4
    End Enum
    ''' <summary>
    ''' These values equal the matching TableTypes values, so one type can be converted to the other
    ''' without a lookup.
    ''' </summary>
    Public Enum DsnTypes As Short
        All = TableTypes.All
        User = TableTypes.User
        System = TableTypes.System
    End Enum
    Public Function GetDsnList(ByVal DsnType As DsnTypes) As ComboBox 'Returns a combo box with all the DSN's available for this type(DSN,System,.....)
        Dim env As IntPtr, rc As Short
        Dim direction As Short
        Dim DSN As String
        Dim DSNLength As Short
        Dim DESC As String
        Dim DESCLength As Short, BufferLength As Short, DescLenBuf As Short
        Dim FirstFetch As Boolean = False
        Dim DSNName As ComboBox = New ComboBox()
        Dim Desc1 As String
        Dim DSN1 As String
        BufferLength = SQL_BUFFER_SIZE
        DescLenBuf = SQL_BUFFER_SIZE
        FirstFetch = True
        rc = SQLAllocEnv(env)
        Try
            ProcessODBCError(env, rc)
        Catch msgE As Exception
            ' The environment handle is freed before the exception is rethrown, so a failed
            ' allocation or fetch does not leave it open.
            SQLFreeHandle(SQL_HANDLE_ENV, env)
            env = SQL_NULL_HANDLE
            Throw msgE
        End Try
        rc = SQL_SUCCESS
        Select Case DsnType
            Case DsnTypes.User
                direction = SQL_FETCH_FIRST_USER
            Case DsnTypes.System
                direction = SQL_FETCH_FIRST_SYSTEM
            Case DsnTypes.All
                direction = SQL_FETCH_FIRST
        End Select
        ' The loop ends on the first return code that is neither success nor success with info,
        ' such as SQL_NO_DATA (100) at the end of the list.
        Do While (rc = SQL_SUCCESS Or rc = SQL_SUCCESS_WITH_INFO)
            ' The buffers are refilled with 1024 spaces before every call. The VBByRefStr strings
            ' are written in place, and the lengths passed must match their size.
            DSN = Space(BufferLength)
            DESC = Space(DescLenBuf)
            ' FirstFetch marks the first call. Only that call uses the chosen starting direction
            ' (first user, first system or first of all). Every later call uses SQL_FETCH_NEXT.
            If FirstFetch = False Then
                rc = SQLDataSources(env, SQL_FETCH_NEXT, DSN, BufferLength, DSNLength, DESC, DescLenBuf, DESCLength)
            Else
                rc = SQLDataSources(env, direction, DSN, BufferLength, DSNLength, DESC, DescLenBuf, DESCLength)
                FirstFetch = False
            End If
            Try
                ProcessODBCError(env, rc)
            Catch msgE As Exception
                SQLFreeHandle(SQL_HANDLE_ENV, env)
                env = SQL_NULL_HANDLE
                Throw msgE
            End Try
            DSN1 = DSN.Substring(0, DSNLength)
            Desc1 = DESC.Substring(0, DESCLength)
            ' A source is listed only when both its name and its description are non-blank.
            If DSN1.Trim.Length > 0 And Desc1.Trim.Length > 0 Then
                DSNName.Items.Add(DSN1)
            End If
        Loop
        GetDsnList = DsnName
        SQLFreeHandle(SQL_HANDLE_ENV, env)
        env = SQL_NULL_HANDLE
        DsnName = Nothing
    End Function
    Private Function ProcessODBCError(ByVal Env As IntPtr, _
                              ByVal RetVal As Short) As Boolean
        Dim i As Integer
        Dim NativeError As Long
        Dim ODBCMsg As String = Space(6)
        Dim strMessageText As String
        Dim RC As Short
        strMessageText = Space(128)
        RC = RetVal
        ' Diagnostics are read from the first record of the environment handle (handle type 1)
        ' into a 128-character buffer. The exception is thrown only when that read succeeds. If
        ' the read fails, the caller goes on without an exception. A success with information only
        ' prints its message to the debug output.
        If RC <> SQL_SUCCESS And RC <> SQL_SUCCESS_WITH_INFO Then
            RC = SQLGetDiagRec(SQL_HANDLE_ENV, Env, 1, ODBCMsg, NativeError, _
                               strMessageText, strMessageText.Length, i)
            If RC = SQL_SUCCESS Then
                Env = SQL_NULL_HANDLE
                Throw New Exception(strMessageText)
            End If
        ElseIf RC = SQL_SUCCESS_WITH_INFO Then
            RC = SQLGetDiagRec(SQL_HANDLE_ENV, Env, 1, ODBCMsg, NativeError, _
                               strMessageText, strMessageText.Length, i)
            If RC = SQL_SUCCESS Then
                Debug.Print(strMessageText)
            End If
        End If
    End Function
    Public Sub ResetInstallation() 'Reset installation (Just empties the tables but keeps the access code and db parameters)
        Dim adoConnection As Odbc.OdbcConnection
        Dim adoCommand As Odbc.OdbcCommand
        Dim AnswerQ As Long

        ' An empty DefDSN makes the reset a silent no-op.
        If Len(DefDSN) = 0 Then Exit Sub
        AnswerQ = MsgBox("You are about to ERASE ALL THE DATA in your installation DB. Do you wish to continue ?", _
                         MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Reset Installation")
        ' Only Cancel stops the reset. OK goes on to erase the data.
        If AnswerQ = MsgBoxResult.Cancel Then Exit Sub
        adoConnection = New Odbc.OdbcConnection("DSN=" & DefDSN)
        adoCommand = New Odbc.OdbcCommand()
        Try
            adoCommand.Connection = adoConnection
            adoConnection.Open()
            ' The four tables are emptied one after another on the same connection with no
            ' transaction. If a statement fails, the tables before it stay empty and the settings
            ' are not cleared.
            adoCommand.CommandText = "DELETE FROM Users"
            adoCommand.ExecuteNonQuery()
            adoCommand.CommandText = "DELETE FROM EventLog"
            adoCommand.ExecuteNonQuery()
            adoCommand.CommandText = "DELETE FROM Logons"
            adoCommand.ExecuteNonQuery()
            adoCommand.CommandText = "DELETE FROM Server"
            adoCommand.ExecuteNonQuery()
            adoCommand.Connection.Close()
            adoConnection.Close()
            ' Stored settings are deleted only after all four deletes succeed.
            MySettings.DeleteAll()
            Dim key As RegistryKey
            key = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' Any failure here is ignored so the reset still reports success. This includes a
            ' missing Run key. A missing value is skipped, so the other one is still deleted.
            Try
                key.DeleteValue("CATMonitor", False)
                key.DeleteValue(Application.ProductName, False)
            Catch ex As Exception
            End Try
            MsgBox("The system has been successfuly reset. It will now close itself. Please start it again", _
                    vbInformation, "Successful Reset")
            AddToLog("The system has been successfuly reset. ", "DEBUG")
        Catch ex As Exception
            adoConnection.Close()
            MsgBox("Error occured while reseting. " & ex.Message, _
                    vbExclamation, "Reset Error")
            AddToLog("Error occured while reseting. " & ex.Message, "DEBUG")
        End Try
    End Sub
    Public Function GetErrorString(ByVal rc As Integer) As String 'Get the error string from the error code
        Select Case rc
            Case 0 : GetErrorString = "No error"
            Case 1 : GetErrorString = "User name not found"
            Case 2 : GetErrorString = "Wrong password"
            Case 3 : GetErrorString = "Wrong one time password"
            Case 4 : GetErrorString = "One time password already used"
            Case 5 : GetErrorString = "Database error"
            Case 6 : GetErrorString = "User already exists"
            Case 7 : GetErrorString = "System already initialized"
            Case 8 : GetErrorString = "User disabled"
            Case 9 : GetErrorString = "Account expired"
            Case 10 : GetErrorString = "User is not an administrator"
            Case 11 : GetErrorString = "Session not valid"
            ' Code 12 has no text and falls through to "Unknown error 12".
            Case 13 : GetErrorString = "Maximum Number of Users reached"
            Case Else : GetErrorString = "Unknown error " & rc
        End Select
    End Function
    Public Function StartAdminSession() As Boolean 'Start an administration session
        Dim rc As Integer
        StartAdminSession = False
        Dim user
        Try 'Get a new OTP
            ' The admin's user record is read first because its current one-time password is
            ' needed to open the session. The session object is returned in globaladms.
            rc = SCV.GetUser(AdminID, user)
            If rc <> ReturnCodes.RC_SUCCESS Then
                MsgBox("Had a problem starting admis session: " & GetErrorString(rc), vbCritical, "Session Error")
                Exit Function
            End If
            rc = SCV.OpenAdminSession(AdminID, AdminPW, user.OTP, globaladms)
            If rc <> ReturnCodes.RC_SUCCESS Then
                MsgBox("Had a problem starting admis session: " & GetErrorString(rc), vbCritical, "Session Error")
                Exit Function
            End If
        Catch ex As Exception
            ' Exceptions are shown like the return codes above, and the function returns False.
            Debug.Print(ex.Message)
            MsgBox("Had a problem starting admis session: " & ex.Message, vbCritical, "Session Error")
            Exit Function
        End Try
        StartAdminSession = True
    End Function
    Public Function SaveTextToFile(ByVal strData As String, _
                               ByVal FullPath As String, _
                               Optional ByRef ErrInfo As String = "") As Boolean
        'Stores Text to a file
        Dim bAns As Boolean = False
        Dim objReader As IO.StreamWriter
        Try
            ' This StreamWriter constructor replaces any existing file at FullPath.
            objReader = New IO.StreamWriter(FullPath)
            objReader.Write(strData)
            objReader.Close()
            bAns = True
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try
        Return bAns
    End Function
    Sub AddToLog(ByVal msg As String, Optional ByVal DMode As String = "") 'Write to Log, log path is derived from application path
        Dim strPath As String
        ' Appending "" turns Nothing into an empty string before UCase.
        DMode = UCase(DMode & "")
        strPath = Application.StartupPath & "\VerifyOTPLog.txt"
        ' When the tool runs from the bin\Debug output folder, the log goes to the project folder
        ' instead.
        strPath = Replace(strPath, "\bin\Debug", "")
        Try
            If Not System.IO.File.Exists(strPath) Then
                System.IO.File.Create(strPath).Close()
            End If
            Dim objWriter As System.IO.StreamWriter
            objWriter = System.IO.File.AppendText(strPath)
            ' Messages with no mode are always written. Messages with any mode, such as "DEBUG",
            ' are written only when DebugMode is non-empty.
            If Len(DMode) = 0 Then
                objWriter.WriteLine(Now & " - " & msg)
            Else
                If Len(DebugMode) > 0 Then objWriter.WriteLine(Now & " - " & msg)
            End If
            objWriter.Close()
        Catch Ex As Exception
            Debug.Print("Error in Log: " & Ex.Message)
        End Try
    End Sub

    Public Function EmailAddressCheck(ByVal emailAddress As String) As Boolean
        Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim emailAddressMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(emailAddress, pattern)
        If emailAddressMatch.Success Then
            EmailAddressCheck = True
        Else
            EmailAddressCheck = False
        End If
    End Function
    Public Sub RefreshDataGridView(ByRef DBG As DataGridView, ByVal DSN As String, ByVal SQL As String) 'Excute the SQL and show result on the datagrid
        'Creates a connection to the DB
        Dim DBConnection As String = "DSN=" & DSN
        Dim adoConnection As New Odbc.OdbcConnection(DBConnection)
        Dim adoCommand As New Odbc.OdbcCommand(SQL)
        'Load any existing record
        Try
            adoCommand.Connection = adoConnection
            adoConnection.Open()
            Dim dbt As New DataTable
            ' Load reads every row into the DataTable, so the connection can be closed before the
            ' grid is used.
            dbt.Load(adoCommand.ExecuteReader)
            DBG.DataSource = dbt
            adoCommand.Connection.Close()
            adoConnection.Close()
            'Restore column width from registry
            For Each dbcol As DataGridViewColumn In DBG.Columns
                ' Saved widths are looked up under CurrSelectionTable, not the DSN or SQL. A
                ' column with no saved width keeps the width the grid gave it.
                dbcol.Width = GetColWidth(CurrSelectionTable, dbcol.Name, dbcol.Width)
            Next
            AddToLog("RefreshDataGrid - " & DBG.Name & " - " & SQL & " done.", "DEBUG")
        Catch ex As Exception
            adoConnection.Close()
            MsgBox("Error in Refresh: " & ex.Message)
            AddToLog("Error in RefreshDataGrid - " & DBG.Name & " - " & SQL & _
                     "  Error: " & ex.Message, "DEBUG")
        End Try
    End Sub
    Public Function ExportToFile(ByVal SQL As String, _
                                 ByVal FileName As String, _
                                 Optional ByVal FType As String = "", _
                                 Optional ByVal ColNames As Boolean = True, _
                                 Optional ByVal Dl As String = """") As Boolean
        'Will export the result of sql to FileName, with the column names as first line if ColNames is true
        'Column names and non numeric values are enclosed in Dl, default is "

        Dim adoConnection As Odbc.OdbcConnection
        Dim adoCommand As Odbc.OdbcCommand
        Dim adoRecordSet As Odbc.OdbcDataReader
        Dim DBConnection As String = "DSN=" & DefDSN
        Dim Line As String = ""
        Dim ColName As String
        Dim i As Integer
        Dim FldVal As String
        Dim FldType As String

        Line = ""
        adoConnection = New Odbc.OdbcConnection(DBConnection)
        AddToLog("Export to File. ", "DEBUG")
        ExportToFile = False
        If Not System.IO.File.Exists(FileName) Then System.IO.File.Create(FileName).Close()
        Try
            adoCommand = New Odbc.OdbcCommand(SQL)
            adoCommand.Connection = adoConnection
            adoConnection.Open()
            adoRecordSet = adoCommand.ExecuteReader
            Dim objReader As New IO.StreamWriter(FileName)
            Line = ""
            If ColNames Then
                For i = 0 To adoRecordSet.FieldCount - 1
                    ColName = adoRecordSet.GetName(i)
                    ' Every value, including the last, is followed by a comma, so each line ends
                    ' with one.
                    Line = Line & Dl & ColName & Dl & ","
                Next
                objReader.WriteLine(Line)
            End If
            Do While adoRecordSet.Read
                Line = ""
                For i = 0 To adoRecordSet.FieldCount - 1
                    ColName = adoRecordSet.GetName(i)
                    FldType = adoRecordSet.GetFieldType(i).ToString
                    ' Null fields are written as empty values. For quoted types they still appear
                    ' between Dl characters.
                    If adoRecordSet(i).Equals(DBNull.Value) Then
                        FldVal = ""
                    Else
                        FldVal = adoRecordSet.GetValue(i).ToString
                    End If
                    'Enclose a string value in DL
                    Select Case FldType
                        ' Only Int32, Int16 and Boolean values are written without Dl. Other
                        ' numeric types, such as Int64, Decimal or Double, fall to Case Else and
                        ' are quoted.
                        Case "System.Int32", "System.Int16"
                            Line = Line & FldVal & ","
                        Case "System.String"
                            Line = Line & Dl & Replace(FldVal, Dl, Dl & Dl) & Dl & ","
                        Case "System.DateTime"
                            Line = Line & Dl & FldVal & Dl & ","
                        Case "System.Boolean"
                            Line = Line & FldVal & ","
                        Case Else
                            Line = Line & Dl & Replace(FldVal, Dl, Dl & Dl) & Dl & ","
                    End Select

                Next
                objReader.WriteLine(Line)
            Loop
            objReader.Close()
            adoCommand.Connection.Close()
            adoRecordSet.Close()
            adoConnection.Close()
            AddToLog("Exporting completed. SQL: " & SQL, "DEBUG")
            MsgBox("Exporting to file " & FileName & " completed successfuly.", vbInformation, "Export")
            ExportToFile = True
        Catch ex As Exception
            MsgBox("Error trying to export: " & ex.Message, vbExclamation, "Error Exporting")
            AddToLog("Error while exporting. SQL: " & SQL & " Error: " & ex.Message, "DEBUG")
        End Try
    End Function
    Public Function DateValueString(ByVal DT As Date) As String 'Return a Date string
        DateValueString = ""
        ' Every known DBType uses the short date format "d" of the current culture. Any other
        ' DBType returns an empty string.
        Select Case DBType
            Case 0, 1
                DateValueString = Format(DT, "d")
            Case 2
                DateValueString = Format(DT, "d")
        End Select
    End Function

    Function ValidateKey(ByVal CATKey As String) As Boolean 'Verify key
        Dim i, j As Integer
        ValidateKey = True
        'Check if Demo key
        If UCase(CATKey) = "DEMO" Then
            ValidateKey = True
            Exit Function
        End If
        j = 0
        ' InStr is 1-based and returns 0 when no hyphen is found, so this loop requires at least
        ' three hyphens in the key.
        For i = 1 To 3 'Must have 3 -
            j = InStr(j + 1, CATKey, "-")
            If j = 0 Then
                ValidateKey = False
                Exit Function
            End If
        Next
        j = InStrRev(CATKey, "-", -1)
        ' After the last hyphen there must be exactly one numeric character. "A-B-C-7" passes.
        ' "A-B-C-77" fails on length, and "A-B-C-" fails because an empty string is not numeric.
        If CATKey.Length - j > 1 Or _
            Not IsNumeric(Mid(CATKey, j + 1)) Then
            ValidateKey = False
            Exit Function
        End If
    End Function

    Public Sub DelKey(ByVal SKey As String)
        'Delete a single configuration key
        Try
            ' A missing value or missing rights raises an error here. It is only logged when
            ' DebugMode is set.
            Dim Reg As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\SyvaVex\Settings", RegistryKeyPermissionCheck.Default)
            Reg.DeleteValue(SKey)
        Catch ex As Exception
            Debug.Print("Delete Registery key: " & SKey & " Problem : " & ex.Message)
            AddToLog("Delete Registery key: " & SKey & " Problem : " & ex.Message, "DEBUG")
        End Try
    End Sub
    Public Function ProcessIsActive(ByVal PName As String) As Boolean
        ProcessIsActive = False
        Dim prcslist As System.Diagnostics.Process()
        Try
            ' GetProcessesByName matches the process name without the ".exe" extension. Any
            ' running instance makes the result True.
            prcslist = System.Diagnostics.Process.GetProcessesByName(PName)
            If prcslist.Length = 0 Then
                ProcessIsActive = False
                Exit Function
            Else
                ProcessIsActive = True
            End If
        Finally
            prcslist = Nothing
        End Try


    End Function

    Public Sub SaveColWidth(ByVal tab As String, ByVal col As String, ByVal wd As Integer) 'Save a column width in registery
        ' Widths under 10 are not saved, so a collapsed column does not come back collapsed.
        If wd < 10 Then Exit Sub
        Try
            ' The table and column names are uppercased in both SaveColWidth and GetColWidth, so
            ' the key and value names match whatever case the caller uses.
            Dim Reg As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\SyvaVex\" & UCase(tab), RegistryKeyPermissionCheck.Default)
            Reg.SetValue(UCase(col), wd)
        Catch ex As Exception
            Debug.Print("Save to Registery tab: " & tab & " " & col & " " & wd & " Problem : " & ex.Message)
            AddToLog("Save to Registery tab: " & tab & " " & col & " " & wd & " Problem : " & ex.Message, "DEBUG")
        End Try
    End Sub

    Public Function GetColWidth(ByVal tab As String, ByVal col As String, Optional ByVal DefVal As Integer = 50) As Integer 'Get saved width from Registery
        Dim GetWidth As Integer = DefVal
        Try
            ' CreateSubKey opens the key, or creates it if it is missing. Writing under
            ' LocalMachine needs administrator rights, and any failure returns DefVal.
            Dim Reg As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\SyvaVex\" & UCase(tab), RegistryKeyPermissionCheck.Default)
            ' A missing or non-positive stored value leaves DefVal in place.
            If Reg.GetValue(UCase(col)) > 0 Then GetWidth = CInt(Reg.GetValue(UCase(col)))
            Reg.Close()
        Catch ex As Exception
            Debug.Print("Get Registery width tab: " & tab & " " & UCase(col) & " Problem : " & ex.Message)
            AddToLog("Get Registery width tab: " & tab & " " & UCase(col) & " Problem : " & ex.Message, "DEBUG")
        End Try
        Return GetWidth
    End Function
    Public Class FilesFoldersList 'Overide the treeview to add files/folders to nodes
        Inherits TreeView
        Public Quit As Boolean = False
        ''' <summary>
        ''' This is a depth-first search that returns Nothing when no node text matches exactly.
        ''' Quit is set on the first match and is never cleared here. The caller must set Quit to
        ''' False before each search, or the next search returns Nothing at once.
        ''' </summary>
        Public Shadows Function FindNode(ByVal TNC As TreeNodeCollection, ByVal _
        Text As String) As TreeNode
            Dim tn As TreeNode
            Dim subNode As TreeNode
            For Each tn In TNC
                If Quit Then Exit For
                Debug.WriteLine(tn.Text)
                If tn.Text = Text Then
                    FindNode = tn
                    Quit = True
                    Exit For
                End If
                ' The recursive call shares the same Quit flag, so a match deep in the tree also
                ' stops the loops of all outer levels.
                subNode = FindNode(tn.Nodes, Text)
                If subNode IsNot Nothing Then
                    FindNode = subNode
                    Exit For
                End If
            Next
        End Function
    End Class
    Public Class RandomPassword
        ' Define default min and max password lengths.
        Private Shared DEFAULT_MIN_PASSWORD_LENGTH As Integer = 8
        Private Shared DEFAULT_MAX_PASSWORD_LENGTH As Integer = 10

        ' Define supported password characters divided into groups.
        ' You can add (or remove) characters to (from) these groups.
        Private Shared PASSWORD_CHARS_LCASE As String = "abcdefgijkmnopqrstwxyz"
        Private Shared PASSWORD_CHARS_UCASE As String = "ABCDEFGHJKLMNPQRSTWXYZ"
        Private Shared PASSWORD_CHARS_NUMERIC As String = "23456789"
        Private Shared PASSWORD_CHARS_SPECIAL As String = "*$-+?_&=!%{}/"

        ''' <summary>
        ''' Generates a random password.
        ''' </summary>
        ''' <returns>
        ''' Randomly generated password.
        ''' </returns>
        ''' <remarks>
        ''' The length of the generated password will be determined at
        ''' random. It will be no shorter than the minimum default and
        ''' no longer than maximum default.
        ''' </remarks>
        Public Shared Function Generate() As String
            ' The defaults give a random length from 8 to 10 characters.
            Return Generate(DEFAULT_MIN_PASSWORD_LENGTH, _
                             DEFAULT_MAX_PASSWORD_LENGTH)
        End Function

        ''' <summary>
        ''' Generates a random password of the exact length.
        ''' </summary>
        ''' <param name="length">
        ''' Exact password length.
        ''' </param>
        ''' <returns>
        ''' Randomly generated password.
        ''' </returns>
        Public Shared Function Generate(ByVal length As Integer) As String
            ' Equal minimum and maximum lengths skip the random length choice and give exactly
            ' this length.
            Return Generate(length, length)
        End Function

        ''' <summary>
        ''' Generates a random password.
        ''' </summary>
        ''' <param name="minLength">
        ''' Minimum password length.
        ''' </param>
        ''' <param name="maxLength">
        ''' Maximum password length.
        ''' </param>
        ''' <returns>
        ''' Randomly generated password.
        ''' </returns>
        ''' <remarks>
        ''' The length of the generated password will be determined at
        ''' random and it will fall with the range determined by the
        ''' function parameters.
        ''' </remarks>
        Public Shared Function Generate(ByVal minLength As Integer, _
                                        ByVal maxLength As Integer) As String
            ' Make sure that input parameters are valid.
            If (minLength <= 0 Or maxLength <= 0 Or minLength > maxLength) Then
                Generate = Nothing
            End If

            ' Create a local array containing supported password characters
            ' grouped by types. You can remove character groups from this
            ' array, but doing so will weaken the password strength.
            Dim charGroups As Char()() = New Char()() { _
                PASSWORD_CHARS_LCASE.ToCharArray(), _
                PASSWORD_CHARS_UCASE.ToCharArray(), _
                PASSWORD_CHARS_NUMERIC.ToCharArray(), _
                PASSWORD_CHARS_SPECIAL.ToCharArray() _
            }

            ' Use this array to track the number of unused characters in each
            ' character group.
            Dim charsLeftInGroup As Integer() = New Integer(charGroups.Length - 1) {}

            ' Initially, all characters in each group are not used.
            For i As Integer = 0 To charsLeftInGroup.Length - 1
                charsLeftInGroup(i) = charGroups(i).Length
            Next

            ' Use this array to track (iterate through) unused character groups.
            Dim leftGroupsOrder As Integer() = New Integer(charGroups.Length - 1) {}

            ' Initially, all character groups are not used.
            For i As Integer = 0 To leftGroupsOrder.Length - 1
                leftGroupsOrder(i) = i
            Next

            ' Use a cryptographic random number generator to pick the
            ' password length and characters.
            Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            Dim random As New CryptoRandom(rng)

            ' This array will hold password characters.
            Dim password As Char() = Nothing

            ' Allocate appropriate memory for the password.
            If (minLength < maxLength) Then
                ' Next returns a value from minLength - 1 to maxLength - 1, and the array gets one
                ' more element than its upper bound. With the defaults 8 and 10, Next gives 7, 8
                ' or 9, so the password is 8, 9 or 10 characters long.
                password = New Char(random.Next(minLength - 1, maxLength)) {}
            Else
                password = New Char(minLength - 1) {}
            End If

            ' Index of the next character to be added to password.
            Dim nextCharIdx As Integer

            ' Index of the next character group to be processed.
            Dim nextGroupIdx As Integer

            ' Index which will be used to track not processed character groups.
            Dim nextLeftGroupsOrderIdx As Integer

            Dim lastCharIdx As Integer
            Dim lastLeftGroupsOrderIdx As Integer = leftGroupsOrder.Length - 1

            ' Generate password characters one at a time.
            For i As Integer = 0 To password.Length - 1
                ' If only one character group remained unprocessed, process it;
                ' otherwise, pick a random character group from the unprocessed
                ' group list. To allow a special character to appear in the
                ' first position, increment the second parameter of the Next
                ' function call by one, i.e. lastLeftGroupsOrderIdx + 1.
                If (lastLeftGroupsOrderIdx = 0) Then
                    nextLeftGroupsOrderIdx = 0
                Else
                    ' The upper bound is exclusive, so the group at lastLeftGroupsOrderIdx is
                    ' never picked while other groups remain. It is only used when it is the last
                    ' group left in the round.
                    nextLeftGroupsOrderIdx = random.Next(0, _
                                                         lastLeftGroupsOrderIdx)
                End If

                ' Get the actual index of the character group, from which we will
                ' pick the next character.
                nextGroupIdx = leftGroupsOrder(nextLeftGroupsOrderIdx)

                ' Get the index of the last unprocessed characters in this group.
                lastCharIdx = charsLeftInGroup(nextGroupIdx) - 1

                ' If only one unprocessed character is left, pick it; otherwise,
                ' get a random character from the unused character list.
                If (lastCharIdx = 0) Then
                    nextCharIdx = 0
                Else
                    ' The bound is lastCharIdx + 1, so any of the still unused characters at
                    ' 0..lastCharIdx can be picked.
                    nextCharIdx = random.Next(0, lastCharIdx + 1)
                End If

                ' Add this character to the password.
                password(i) = charGroups(nextGroupIdx)(nextCharIdx)

                ' If we processed the last character in this group, start over.
                If (lastCharIdx = 0) Then
                    ' The count is reset, but the group array keeps its shuffled order. All of its
                    ' characters are available again for the next pass.
                    charsLeftInGroup(nextGroupIdx) = _
                                              charGroups(nextGroupIdx).Length
                    ' There are more unprocessed characters left.
                Else
                    ' Swap processed character with the last unprocessed character
                    ' so that we don't pick it until we process all characters in
                    ' this group.
                    If (lastCharIdx <> nextCharIdx) Then
                        ' The group arrays come from ToCharArray, so they are new copies on each
                        ' call. Reordering them here never changes the shared PASSWORD_CHARS
                        ' strings.
                        Dim temp As Char = charGroups(nextGroupIdx)(lastCharIdx)
                        charGroups(nextGroupIdx)(lastCharIdx) = _
                                    charGroups(nextGroupIdx)(nextCharIdx)
                        charGroups(nextGroupIdx)(nextCharIdx) = temp
                    End If
                    ' Decrement the number of unprocessed characters in
                    ' this group.
                    charsLeftInGroup(nextGroupIdx) -= 1
                End If

                ' If we processed the last group, start all over.
                If (lastLeftGroupsOrderIdx = 0) Then
                    ' Each round of four characters takes every group exactly once. Any password
                    ' of 4 or more characters therefore has at least one lowercase letter,
                    ' uppercase letter, digit and special character. A password of 8 has exactly
                    ' two of each.
                    lastLeftGroupsOrderIdx = leftGroupsOrder.Length - 1
                    ' There are more unprocessed groups left.
                Else
                    ' Swap processed group with the last unprocessed group
                    ' so that we don't pick it until we process all groups.
                    If (lastLeftGroupsOrderIdx <> nextLeftGroupsOrderIdx) Then
                        Dim temp As Integer = _
                                     leftGroupsOrder(lastLeftGroupsOrderIdx)
                        leftGroupsOrder(lastLeftGroupsOrderIdx) = _
                                    leftGroupsOrder(nextLeftGroupsOrderIdx)
                        leftGroupsOrder(nextLeftGroupsOrderIdx) = temp
                    End If
                    ' Decrement the number of unprocessed groups.
                    lastLeftGroupsOrderIdx -= 1
                End If
            Next

            ' Convert password characters into a string and return the result.
            Return New String(password)
        End Function

        ' Random number source backed by a cryptographic generator.
        Private Class CryptoRandom
            Inherits Random
            Private ReadOnly generator As System.Security.Cryptography.RNGCryptoServiceProvider

            Public Sub New(ByVal rng As System.Security.Cryptography.RNGCryptoServiceProvider)
                generator = rng
            End Sub

            Protected Overrides Function Sample() As Double
                Dim bytes As Byte() = New Byte(7) {}
                generator.GetBytes(bytes)
                ' The top 53 of the 64 random bits are divided by 9007199254740992 (2^53), so the
                ' result is always in [0, 1). All bits set gives (2^53 - 1) / 2^53, just under 1,
                ' and all bits clear gives 0. Random.Next builds on this value.
                Return (BitConverter.ToUInt64(bytes, 0) >> 11) / 9007199254740992.0
            End Function
        End Class

    End Class
End Module
