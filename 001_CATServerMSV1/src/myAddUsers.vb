' Manages identity records in the Users table through a grid of rows and a details group box that
' mirrors the clicked row. The public methods add, update, enable, disable, delete or re-randomize
' an identity. Most of them build an UPDATE text that differs by DBType in how booleans and dates
' are written, run it over an ODBC connection to DefDSN, then reload the grid from CurrReportSQL,
' rebuild the OrgUnit and CellularType lists and clear the form. State is shared through variables
' declared elsewhere: CurrReportSQL, CurrSelectionTable and the other CurrSelection values,
' DefDSN, DBType and UsingFixedPW. The load handler sets CurrReportSQL to the base Users query,
' and every later refresh reuses that query.
Imports System.Data.Odbc

Public Class myAddUsers

    ''' <summary>
    ''' The unfiltered Users query, built in the load handler. ResetSelection copies it back into
    ''' CurrReportSQL to undo a filter.
    ''' </summary>
    Private BasicSelection As String
#Region "reSize work"
    ''' <summary>
    ''' The grid takes the form width less 30 pixels, and the form height less the details box
    ''' height less 20. For example, an 800 by 600 form with a 200-pixel-high details box gives a
    ''' 770 by 380 grid.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        UsersView1.Size = New Size(Me.Size.Width - 30, (Me.Size.Height - UserDetailsGroupBox.Size.Height) - 20)
        MyBase.OnResize(e)
    End Sub

#End Region
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Copies the current grid row into the details controls. A control takes part only if its Tag
    ''' holds a grid column name, and how the value is written depends on the control's type.
    ''' </summary>
    Private Sub UsersView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UsersView1.CellClick

        Debug.Print("CellClick: " & e.ColumnIndex & " " & e.RowIndex)
        Dim ColIndex As Integer

        ' A click on a column header has no row behind it, so nothing is loaded.
        If e.ColumnIndex >= 0 And e.RowIndex < 0 Then
            Exit Sub
        End If


        For Each obj In UserDetailsGroupBox.Controls
            If obj.tag <> "" Then 'Pointing to Querry Defined columns
                ' Columns are looked up by name, so each non-empty Tag must match a column in the
                ' query that filled the grid.
                ColIndex = UsersView1.Columns.Item(obj.tag).Index
                ' The match is on the exact runtime type name, so controls derived from these four
                ' types are not filled.
                Select Case obj.GetType.Name
                    Case "TextBox"
                        ' Concatenating an empty string turns a DBNull cell into an empty string,
                        ' so a null column shows as a blank box.
                        obj.text = UsersView1.CurrentRow.Cells(ColIndex).Value & ""
                    Case "DateTimePicker"
                        ' The date itself is given, since Mono's picker reads Text only in its own format.
                        If IsDate(UsersView1.CurrentRow.Cells(ColIndex).Value) Then obj.Value = UsersView1.CurrentRow.Cells(ColIndex).Value
                    Case "ComboBox"
                        obj.text = UsersView1.CurrentRow.Cells(ColIndex).Value & ""
                    Case "CheckBox"
                        ' A non-numeric cell, such as a null flag, clears the checkbox.
                        If IsNumeric(UsersView1.CurrentRow.Cells(ColIndex).Value) Then
                            ' The numeric value converts to Boolean: zero clears the box, and any
                            ' nonzero value such as 1 or -1 checks it.
                            obj.Checked = UsersView1.CurrentRow.Cells(ColIndex).Value
                        Else
                            obj.Checked = False
                        End If
                End Select
            End If

        Next
        ' Reads the login name that was just loaded. For root, the name, administrator flag and
        ' enabled flag are locked, and any other login unlocks them again.
        If LoginName_Txt.Text = "root" Then
            LoginName_Txt.ReadOnly = True
            Administrator_Ck.Enabled = False
            Enabled_Ck.Enabled = False
        Else
            LoginName_Txt.ReadOnly = False
            Administrator_Ck.Enabled = True
            Enabled_Ck.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Fills the shared selection variables (the table, its field list, and which fields are
    ''' offered as combos or lists) and shows the filter dialog modally. The grid is then reloaded
    ''' from CurrReportSQL as it stands once the dialog has closed.
    ''' </summary>
    Public Sub LocateUser()
        Dim DataForm As New DataFilterForm

        'Define Data Selection:
        CurrSelectionTable = "Users"
        CurrSelectionFields = "LoginName,FullName,CreationDate,ExpirationDate,Enabled,Email,Comment,Administrator,SMSEnabled,SMSNumber,CellularNo,CellularType,OrgUnit,"
        CurrSelectionCombos = "CellularType,"
        CurrSelectionLists = "OrgUnit,"

        'Load Filter Form
        DataForm.ShowDialog()
        ' The table name is set again after the modal dialog returns, so the refresh sees Users
        ' whatever the dialog left in the shared variable.
        CurrSelectionTable = "Users"
        RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
    End Sub
    Public Sub Clear()
        ' Only text boxes and combo boxes are emptied. Check boxes keep their state, and only the
        ' expiration picker is reset, to one year from now, which matches the load default.
        For Each obj In UserDetailsGroupBox.Controls

            Select Case obj.GetType.Name
                Case "TextBox"
                    obj.text = ""
                Case "ComboBox"
                    ' Deselecting the item and then blanking Text clears both a chosen list entry
                    ' and typed text.
                    obj.SelectedIndex = -1
                    obj.text = ""
            End Select
        Next
        LoginName_Txt.Enabled = True
        LoginName_Txt.ReadOnly = False
        Administrator_Ck.Enabled = True
        Enabled_Ck.Enabled = True
        ExpirationDate_Dt.Value = DateAdd(Microsoft.VisualBasic.DateInterval.Year, 1, Now)
    End Sub
    ''' <summary>
    ''' Creation is in two steps. The server component creates the identity with the fixed password
    ''' typed (DefaultPW without fixed passwords), then the other columns are written by LoginName.
    ''' If the second step fails, the identity exists without those columns.
    ''' </summary>
    Public Sub AddUser()
        ' Checks run in order: login name, then the fixed password, then the email. The first one
        ' that fails shows a message and returns before anything is written.
        If LoginName_Txt.TextLength = 0 Then
            MsgBox("Please enter required data. Login Name is missing.", _
            MsgBoxStyle.Exclamation, "Missing Login Name")
            Exit Sub
        End If
        If UsingFixedPW Then
            ' The two boxes are compared untrimmed, but the trimmed text is what is sent. For
            ' example, " abc" typed in both boxes passes, and "abc" becomes the password.
            If Password_Txt.Text <> PW_Txt.Text Or _
                  (Len(Trim(Password_Txt.Text & ""))) = 0 Then
                MsgBox("Please enter a valid Fixed Password for user.", _
                MsgBoxStyle.Exclamation, "Password is Required")
                Exit Sub
            End If
        End If

        'Chk Email: 
        If Email_Txt.Text.Length > 0 And Not EmailAddressCheck(Email_Txt.Text) Then
            MsgBox("Please enter a valid Email address.", _
            MsgBoxStyle.Exclamation, "Email Invalid")
            Exit Sub
        End If


        Dim RetVal As Integer

        Try
            ' Pending window messages are processed first, so the form repaints before the server
            ' call.
            Application.DoEvents()
            RetVal = SCV.CreateUser(globaladms, LoginName_Txt.Text, FullName_Txt.Text, Email_Txt.Text, IIf(UsingFixedPW, Trim(Password_Txt.Text), DefaultPW), Administrator_Ck.Checked, Comment_Txt.Text)
            ' A nonzero return code is turned into text by GetErrorString. That path, and an
            ' exception, both return before the Users row is touched and before any refresh.
            If RetVal <> 0 Then
                MsgBox("Had an error defining the user: " & GetErrorString(RetVal), MsgBoxStyle.Exclamation, "User Error")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Had an error defining the user: " & ex.Message, MsgBoxStyle.Exclamation, "User Error")
            Exit Sub
        End Try


        Dim connectionString As String
        Dim connection As OdbcConnection
        Dim command As OdbcCommand

        connectionString = "DSN=" & DefDSN
        Dim strSQL As String = ""
        ' DBType selects the literal syntax. Types 0 and 2 write the check box as an unquoted True
        ' or False, and type 1 quotes it. Types 0 and 1 format dates with "G", the current
        ' culture's general date and time. Type 2 uses the sortable "s" pattern with its T
        ' replaced by a space, giving yyyy-MM-dd HH:mm:ss. Any other DBType leaves strSQL empty.
        Select Case DBType
            Case 0
                ' CreationDate is set to now and ExpirationDate to one year later. The expiration
                ' picker on the form is not read here.
                strSQL = "UPDATE Users SET " & _
                    " Users.FullName = ?, " & _
                    " Users.SMSEnabled = " & SMSEnabled_Ck.Checked & ", " & _
                    " Users.CellularNo = ?, " & _
                    " Users.CellularType = ?, " & _
                    " Users.OrgUnit = ?, " & _
                    " Users.CreationDate = '" & Format(Now, "G") & "'," & _
                    " Users.ExpirationDate = '" & Format(DateAdd("yyyy", 1, Now), "G") & "' " & _
                    "WHERE LoginName = ?"
            Case 1
                strSQL = "UPDATE Users SET " & _
                    " Users.FullName = ?, " & _
                    " Users.SMSEnabled = '" & SMSEnabled_Ck.Checked & "', " & _
                    " Users.CellularNo = ?, " & _
                    " Users.CellularType = ?, " & _
                    " Users.OrgUnit = ?, " & _
                    " Users.CreationDate = '" & Format(Now, "G") & "'," & _
                    " Users.ExpirationDate = '" & Format(DateAdd("yyyy", 1, Now), "G") & "' " & _
                    "WHERE LoginName = ?"
            Case 2
                strSQL = "UPDATE Users SET " & _
                    " Users.FullName = ?, " & _
                    " Users.SMSEnabled = " & SMSEnabled_Ck.Checked & ", " & _
                    " Users.CellularNo = ?, " & _
                    " Users.CellularType = ?, " & _
                    " Users.OrgUnit = ?, " & _
                    " Users.CreationDate = '" & Replace(Format(Now, "s"), "T", " ") & "'," & _
                    " Users.ExpirationDate = '" & Replace(Format(DateAdd("yyyy", 1, Now), "s"), "T", " ") & "' " & _
                    "WHERE LoginName = ?"
        End Select

        connection = New OdbcConnection(connectionString)
        command = New OdbcCommand(strSQL)
        ' ODBC binds ? markers by position, not by parameter name. These Add calls must therefore
        ' follow the marker order: FullName, CellularNo, CellularType, OrgUnit, then LoginName.
        command.Parameters.Add("@FullName", Trim(FullName_Txt.Text))
        command.Parameters.Add("@CellularNo", Trim(CellularNo_Txt.Text))
        command.Parameters.Add("@CellularType", Trim(CellularType_PD.Text))
        command.Parameters.Add("@OrgUnit", Trim(OrgUnit_PD.Text))
        ' LoginName is passed untrimmed, the same text given to CreateUser, so the WHERE clause
        ' finds the row the server component just created.
        command.Parameters.Add("@LoginName", LoginName_Txt.Text)

        Try
            command.Connection = connection
            connection.Open()
            command.ExecuteNonQuery()

            command.Connection.Close()
            connection.Close()
            AddToLog("User add: " & UserID_Txt.Text & " successful.", "DEBUG")

        Catch e As Exception
            connection.Close()
            MsgBox(e.ToString, MsgBoxStyle.Exclamation, "Data Selection Error")
            AddToLog("User add: " & UserID_Txt.Text & " Error: " & e.Message, "DEBUG")

        Finally
            ' Runs after both success and failure, and gives the new identity a Random value
            ' without prompts or a refresh. It reads LoginName_Txt, so it must come before Clear
            ' empties the form.
            Call Randomize(True) 'Add a random

            'Refresh Users
            CurrSelectionTable = "Users"
            ' Reloads the grid and the drop-down lists before clearing, so the new row and any new
            ' OrgUnit or CellularType value appear at once.
            RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
            refreshLists()
            Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Switching an identity off also sets its expiration to the current moment, so it is disabled
    ''' and expired together. A login name and a selected UserID are both required.
    ''' </summary>
    Public Sub DisableUser()

        If LoginName_Txt.TextLength = 0 Then
            MsgBox("Please select a user. Login Name is missing.", _
            MsgBoxStyle.Exclamation, "Missing Login Name")
            Exit Sub
        End If

        If UserID_Txt.Text.Length = 0 Then
            MsgBox("Please select a user to update.", _
            MsgBoxStyle.Exclamation, "User is required")
            Exit Sub
        End If

        Dim connectionString As String
        Dim connection As OdbcConnection
        Dim command As OdbcCommand
        Dim strSQL As String

        connectionString = "DSN=" & DefDSN
        strSQL = ""
        Select Case DBType
            Case 0
                ' UserID_Txt is inserted into the SQL as a bare number. Text that is not numeric
                ' makes the statement fail, and the error is reported by the Catch below.
                strSQL = "UPDATE Users SET " & _
                    " Users.Enabled = False , " & _
                    " Users.ExpirationDate = '" & Format(Now, "G") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
            Case 1
                strSQL = "UPDATE Users SET " & _
                    " Users.Enabled = 'False' , " & _
                    " Users.ExpirationDate = '" & Format(Now, "G") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
            Case 2
                strSQL = "UPDATE Users SET " & _
                    " Users.Enabled = False , " & _
                    " Users.ExpirationDate = '" & Replace(Format(Now, "s"), "T", " ") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
        End Select

        connection = New OdbcConnection(connectionString)
        command = New OdbcCommand(strSQL)

        ' Whether the statement succeeds or fails, the Finally block refreshes the grid and lists
        ' and clears the form, so the selection is lost either way.
        Try
            command.Connection = connection
            connection.Open()
            command.ExecuteNonQuery()

            command.Connection.Close()
            connection.Close()
            AddToLog("User Disable: " & UserID_Txt.Text & " successful.", "DEBUG")
        Catch e As Exception
            connection.Close()
            MsgBox(e.ToString, MsgBoxStyle.Exclamation, "Data Selection Error")
            AddToLog("User Disable: " & UserID_Txt.Text & " Error: " & e.Message, "DEBUG")
        Finally
            'Refresh Users
            CurrSelectionTable = "Users"
            RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
            refreshLists()
            Clear()
        End Try

    End Sub
    ''' <summary>
    ''' The reverse of DisableUser. It sets Enabled and moves the expiration to one year from now,
    ''' using the same DBType literal rules.
    ''' </summary>
    Public Sub EnableUser()

        If LoginName_Txt.TextLength = 0 Then
            MsgBox("Please select a user. Login Name is missing.", _
            MsgBoxStyle.Exclamation, "Missing Login Name")
            Exit Sub
        End If

        If UserID_Txt.Text.Length = 0 Then
            MsgBox("Please select a user to update.", _
            MsgBoxStyle.Exclamation, "User is required")
            Exit Sub
        End If

        Dim connectionString As String
        Dim connection As OdbcConnection
        Dim command As OdbcCommand
        Dim strSQL As String

        connectionString = "DSN=" & DefDSN
        strSQL = ""
        Select Case DBType
            Case 0
                strSQL = "UPDATE Users SET " & _
                    " Users.Enabled = True, " & _
                    " Users.ExpirationDate = '" & Format(DateAdd("yyyy", 1, Now), "G") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
            Case 1
                strSQL = "UPDATE Users SET " & _
                    " Users.Enabled = 'True', " & _
                    " Users.ExpirationDate = '" & Format(DateAdd("yyyy", 1, Now), "G") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
            Case 2
                strSQL = "UPDATE Users SET " & _
                    " Users.Enabled = True, " & _
                    " Users.ExpirationDate = '" & Replace(Format(DateAdd("yyyy", 1, Now), "s"), "T", " ") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
        End Select

        connection = New OdbcConnection(connectionString)
        command = New OdbcCommand(strSQL)

        Try
            command.Connection = connection
            connection.Open()
            command.ExecuteNonQuery()


            command.Connection.Close()
            connection.Close()
            AddToLog("User Enable: " & UserID_Txt.Text & " successful.", "DEBUG")
        Catch e As Exception
            connection.Close()
            MsgBox(e.ToString, MsgBoxStyle.Exclamation, "Data Selection Error")
            AddToLog("User Ensable: " & UserID_Txt.Text & " Error: " & e.Message, "DEBUG")
        Finally
            'Refresh Users
            CurrSelectionTable = "Users"
            RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
            refreshLists()
            Clear()
        End Try

    End Sub
    ''' <summary>
    ''' With NoMess set, as AddUser does, the selection checks, the confirmation, the refresh and
    ''' the success message are all skipped. Only the database write and its error handling remain.
    ''' </summary>
    Public Sub Randomize(Optional ByVal NoMess As Boolean = False)

        If Not NoMess Then
            If LoginName_Txt.TextLength = 0 Then
                MsgBox("Please select a user. Login Name is missing.", _
                MsgBoxStyle.Exclamation, "Missing Login Name")
                Exit Sub
            End If

            If UserID_Txt.Text.Length = 0 Then
                MsgBox("Please select a user to update.", _
                MsgBoxStyle.Exclamation, "User is required")
                Exit Sub
            End If
            ' The value combines OkCancel, Exclamation and Critical. Only an explicit OK
            ' continues, and Cancel or closing the box leaves the Random value unchanged.
            If MsgBox("Notice, you are about to create a new Random string for Identity: " & _
                LoginName_Txt.Text & ". A new Random string will change the Identity SecretData. " & _
                "Please press OK to continue.", _
                MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or _
                 MsgBoxStyle.Critical, "Generating new Random string") <> MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        Dim connectionString As String
        Dim connection As OdbcConnection
        Dim command As OdbcCommand
        Dim strSQL As String
        Dim newRandom As String = ""
        Dim Done As Boolean = False

        connectionString = "DSN=" & DefDSN
        strSQL = ""
        ' All three DBType branches produce the same value and text. An unknown DBType leaves both
        ' the string and the SQL empty.
        Select Case DBType
            Case 0
                newRandom = RandomPassword.Generate(10, 15)
                strSQL = "UPDATE Users SET " & _
                    " Users.Random = ? " & _
                    "WHERE LoginName = ?"
            Case 1
                newRandom = RandomPassword.Generate(10, 15)
                strSQL = "UPDATE Users SET " & _
                    " Users.Random = ? " & _
                    "WHERE LoginName = ?"
            Case 2
                newRandom = RandomPassword.Generate(10, 15)
                strSQL = "UPDATE Users SET " & _
                    " Users.Random = ? " & _
                    "WHERE LoginName = ?"
        End Select

        connection = New OdbcConnection(connectionString)
        command = New OdbcCommand(strSQL)
        command.Parameters.Add("@Random", newRandom)
        ' The row is matched on the trimmed login name, and the parameters are added in marker
        ' order: Random, then LoginName.
        command.Parameters.Add("@LoginName", Trim(LoginName_Txt.Text))

        Try
            command.Connection = connection
            connection.Open()
            command.ExecuteNonQuery()

            command.Connection.Close()
            connection.Close()

            AddToLog("User Random: " & UserID_Txt.Text & " successful.", "DEBUG")
            ' Set only after the statement has executed, so the success message below never
            ' appears after a failure.
            Done = True
        Catch e As Exception
            connection.Close()
            MsgBox(e.ToString, MsgBoxStyle.Exclamation, "Data Selection Error")
            AddToLog("User Random: " & UserID_Txt.Text & " Error: " & e.Message, "DEBUG")
        Finally
            If Not NoMess Then
                ' The name is captured before Clear empties the text box, so the message can still
                ' name the identity.
                Dim identityName As String = LoginName_Txt.Text
                'Refresh Users
                CurrSelectionTable = "Users"
                RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
                refreshLists()
                Clear()
                If Done Then MsgBox("Random string was generated successfuly. Please remember to provide Identity " & _
                    identityName & " the new SecretData.", _
                MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Successful update")
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds the base query, then fills the grid and the lists. When fixed passwords are off, it
    ''' hides both password boxes and their labels. The expiration picker defaults to one year from
    ''' now.
    ''' </summary>
    Private Sub myAddUsers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BasicSelection = "SELECT UserID, LoginName, FullName, CreationDate, Enabled, ExpirationDate, Email, Comment, Administrator," & _
                        "Creator,SMSEnabled, SMSNumber, CellularNo, CellularType, OrgUnit, Random" & _
                        " FROM Users"

        CurrReportSQL = BasicSelection
        CurrSelectionTable = "Users"
        RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
        refreshLists()
        If Not UsingFixedPW Then
            Password_Txt.Visible = False
            PW_Txt.Visible = False
            Label12.Visible = False
            Label13.Visible = False
        End If
        ExpirationDate_Dt.Value = DateAdd(Microsoft.VisualBasic.DateInterval.Year, 1, Now)
    End Sub

    ''' <summary>
    ''' Undoes any filter from LocateUser by restoring the base query and reloading the grid.
    ''' </summary>
    Public Sub ResetSelection()
        CurrReportSQL = BasicSelection
        CurrSelectionTable = "Users"
        RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
    End Sub

    ''' <summary>
    ''' Rebuilds both drop-down lists from the values already stored in Users. Each list starts with
    ''' a single-space entry so a blank can be chosen. The saves trim it, so " " is stored as an
    ''' empty string.
    ''' </summary>
    Public Sub refreshLists()

        OrgUnit_PD.Items.Clear()
        CellularType_PD.Items.Clear()

        Dim connectionString As String
        Dim connection As OdbcConnection
        Dim command As OdbcCommand
        Dim reader As OdbcDataReader
        connectionString = "DSN=" & DefDSN
        connection = New OdbcConnection(connectionString)
        AddToLog("Initiating Lists. ", "DEBUG")

        Try
            ' GROUP BY yields each value once. HAVING <> '' drops empty strings, and it drops
            ' NULLs too because a comparison with NULL is not true. ORDER BY sorts the list.
            command = New OdbcCommand("SELECT Users.OrgUnit FROM Users GROUP BY Users.OrgUnit HAVING Users.OrgUnit <>'' ORDER BY Users.OrgUnit;")
            command.Connection = connection
            connection.Open()
            reader = command.ExecuteReader()
            OrgUnit_PD.Items.Add(" ")
            While reader.Read()
                OrgUnit_PD.Items.Add(reader.GetString(0) & "")
            End While
            command.Connection.Close()
            reader.Close()
            AddToLog("Initiating OrgUnit List success.", "DEBUG")
        Catch e As Exception
            connection.Close()
            MsgBox(e.ToString, MsgBoxStyle.Exclamation, "Initiating Lists Error")
            AddToLog("Initiating OrgUnit List Error: " & e.Message, "DEBUG")
        End Try

        ' The second query reuses the same connection, which the first block closed, so an error
        ' in one list does not stop the other from loading.
        Try
            command = New OdbcCommand("SELECT Users.OrgUnit FROM Users GROUP BY Users.OrgUnit HAVING Users.OrgUnit <>'' ORDER BY Users.OrgUnit;")
            command.Connection = connection
            connection.Open()

            ' The command is created with the OrgUnit text, but that text is replaced before
            ' execution, so only the CellularType query runs here.
            command.CommandText = "SELECT Users.CellularType FROM Users GROUP BY Users.CellularType HAVING Users.CellularType <> '' ORDER BY Users.CellularType;"
            reader = command.ExecuteReader()
            CellularType_PD.Items.Add(" ")
            While reader.Read()
                CellularType_PD.Items.Add(reader.GetString(0))
            End While

            reader.Close()
            command.Connection.Close()
            connection.Close()
            AddToLog("Initiating CellularType List success", "DEBUG")
        Catch e As Exception
            MsgBox(e.ToString, MsgBoxStyle.Exclamation, "Initiating Lists Error")
            AddToLog("Initiating CellularType List Error: " & e.Message, "DEBUG")
        End Try

    End Sub


    ''' <summary>
    ''' Writes every editable detail field to the row with the selected UserId. On each update, the
    ''' expiration is moved to one year from now rather than taken from the picker.
    ''' </summary>
    Public Sub UpdateUser()
        If LoginName_Txt.TextLength = 0 Then
            MsgBox("Please enter required data. Login Name is missing.", _
            MsgBoxStyle.Exclamation, "Missing Login Name")
            Exit Sub
        End If

        If UserID_Txt.Text.Length = 0 Then
            MsgBox("Please select an Identity to update.", _
            MsgBoxStyle.Exclamation, "User is required")
            Exit Sub
        End If

        'Chk Email: 
        If Email_Txt.Text.Length > 0 And Not EmailAddressCheck(Email_Txt.Text) Then
            MsgBox("Please enter a valid Email address.", _
            MsgBoxStyle.Exclamation, "Email Invalid")
            Exit Sub
        End If

        Dim connectionString As String
        Dim connection As OdbcConnection
        Dim command As OdbcCommand

        connectionString = "DSN=" & DefDSN
        Dim strSQL As String = ""
        Select Case DBType
            Case 0
                ' Booleans follow the same DBType rules as in AddUser. Enabled is included here,
                ' so an update can also switch an identity on or off.
                strSQL = "UPDATE Users SET " & _
                    " Users.FullName = ?, " & _
                    " Users.SMSEnabled = " & SMSEnabled_Ck.Checked & ", " & _
                    " Users.Enabled = " & Enabled_Ck.Checked & ", " & _
                    " Users.CellularNo = ?, " & _
                    " Users.CellularType = ?, " & _
                    " Users.OrgUnit = ?, " & _
                    " Users.Comment = ?, " & _
                    " Users.Email = ?, " & _
                    " Users.ExpirationDate = '" & Format(DateAdd("yyyy", 1, Now), "G") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
            Case 1
                strSQL = "UPDATE Users SET " & _
                    " Users.FullName = ?, " & _
                    " Users.SMSEnabled = '" & SMSEnabled_Ck.Checked & "', " & _
                    " Users.Enabled = '" & Enabled_Ck.Checked & "', " & _
                    " Users.CellularNo = ?, " & _
                    " Users.CellularType = ?, " & _
                    " Users.OrgUnit = ?, " & _
                    " Users.Comment = ?, " & _
                    " Users.Email = ?, " & _
                    " Users.ExpirationDate = '" & Format(DateAdd("yyyy", 1, Now), "G") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
            Case 2
                strSQL = "UPDATE Users SET " & _
                    " Users.FullName = ?, " & _
                    " Users.SMSEnabled = " & SMSEnabled_Ck.Checked & ", " & _
                    " Users.Enabled = " & Enabled_Ck.Checked & ", " & _
                    " Users.CellularNo = ?, " & _
                    " Users.CellularType = ?, " & _
                    " Users.OrgUnit = ?, " & _
                    " Users.Comment = ?, " & _
                    " Users.Email = ?, " & _
                    " Users.ExpirationDate = '" & Replace(Format(DateAdd("yyyy", 1, Now), "s"), "T", " ") & "' " & _
                    "WHERE UserId = " & UserID_Txt.Text
        End Select

        connection = New OdbcConnection(connectionString)
        command = New OdbcCommand(strSQL)
        ' The parameter order matches the ? markers: FullName, CellularNo, CellularType, OrgUnit,
        ' Comment, Email. The UserId is already in the text.
        command.Parameters.Add("@FullName", Trim(FullName_Txt.Text))
        command.Parameters.Add("@CellularNo", Trim(CellularNo_Txt.Text))
        command.Parameters.Add("@CellularType", Trim(CellularType_PD.Text))
        command.Parameters.Add("@OrgUnit", Trim(OrgUnit_PD.Text))
        command.Parameters.Add("@Comment", Trim(Comment_Txt.Text))
        command.Parameters.Add("@Email", Trim(Email_Txt.Text))

        Try
            command.Connection = connection
            connection.Open()
            command.ExecuteNonQuery()

            command.Connection.Close()
            connection.Close()
            AddToLog("User Update: " & UserID_Txt.Text & " successful.", "DEBUG")

            ' The password step is reached only after the row update has succeeded. It needs fixed
            ' passwords on and two matching, non-blank boxes. If the boxes are blank or differ,
            ' the password is left alone and no message is shown.
            Try
                If UsingFixedPW Then
                    If Len(Trim(Password_Txt.Text)) > 0 And _
                     Password_Txt.Text = PW_Txt.Text Then
                        Dim RetVal As Long
                        ' The trimmed password is sent. A failure here is reported on its own and
                        ' does not undo the row update above.
                        RetVal = SCV.SetPassword(globaladms, LoginName_Txt.Text, Trim(Password_Txt.Text))
                        If RetVal <> 0 Then
                            ' RetVal is held as a Long, so it is converted to Integer for
                            ' GetErrorString.
                            MsgBox("User: " & LoginName_Txt.Text & _
                             " password was not changed." & GetErrorString(CInt(RetVal)), MsgBoxStyle.Critical, _
                             "Password Error")
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Update PW Error")
                AddToLog("Error while trying to check/update the Password: " & ex.Message, "DEBUG")
            End Try

        Catch e As Exception
            connection.Close()
            MsgBox(e.ToString, MsgBoxStyle.Exclamation, "Data Selection Error")
            AddToLog("User Update: " & UserID_Txt.Text & " Error: " & e.Message, "DEBUG")
        Finally
            'Refresh Users
            CurrSelectionTable = "Users"
            RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
            refreshLists()
            Clear()
        End Try

    End Sub

    Public Sub DeleteUser()

        ' The root identity is refused by its trimmed login name, before any other check or
        ' prompt.
        If Trim(LoginName_Txt.Text) = "root" Then
            MsgBox("Root id can not be removed.", _
            MsgBoxStyle.Exclamation, "Remove Identity")
            Exit Sub
        End If

        If UserID_Txt.Text.Length = 0 Then
            MsgBox("Please select an Identity to remove.", _
            MsgBoxStyle.Exclamation, "Remove Identity")
            Exit Sub
        End If

        If MsgBox("You are about to remove Identity: " & _
                  LoginName_Txt.Text & " from the list. " & _
                  "Please press OK to continue.", _
        MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or _
        MsgBoxStyle.Critical, "Remove Identity") <> MsgBoxResult.Ok Then Exit Sub

        Dim connectionString As String
        Dim strSQL As String
        Dim command As OdbcCommand
        connectionString = "DSN=" & DefDSN
        strSQL = "DELETE From Users WHERE UserID = " & UserID_Txt.Text

        command = New OdbcCommand(strSQL)
        ' The delete and the event log insert each open their own connection. A failed delete
        ' returns at once, with no log entry and no refresh.
        Try

            Dim connection As New OdbcConnection(connectionString)
            command.Connection = connection
            connection.Open()
            command.ExecuteNonQuery()
            command.Connection.Close()
            connection.Close()
        Catch e As Exception
            ' The connection is declared inside the Try block, so the Catch reaches it through the
            ' command. It is Nothing if the failure came before the assignment.
            If command.Connection IsNot Nothing Then command.Connection.Close()
            AddToLog("Could not Delete userid: " & UserID_Txt.Text & " err: " & e.Message, "DEBUG")
            MsgBox("Could not Delete userid: " & UserID_Txt.Text & " err: " & e.Message, MsgBoxStyle.Exclamation, "Remove Identity problem")
            Exit Sub
        End Try


        'Write to Events Log:
        strSQL = "INSERT INTO eventlog (EventID,UserID,Description) Values " & _
                 "(8, " & UserID_Txt.Text & ",'Identity removed by administrator')"
        command.CommandText = strSQL

        Try
            Dim connection As New OdbcConnection(connectionString)
            command.Connection = connection
            connection.Open()
            command.ExecuteNonQuery()
            command.Connection.Close()
            connection.Close()
        Catch e As Exception
            ' A failed log insert is only reported. The row stays deleted, and the refresh below
            ' still runs.
            AddToLog("Could not update EventsLog with Delete userid: " & UserID_Txt.Text & " err: " & e.Message, "DEBUG")
            MsgBox("Could not update EventsLog with Delete userid: " & UserID_Txt.Text & " err: " & e.Message, MsgBoxStyle.Exclamation, "Remove Identity problem")
        End Try


        'Refresh Users
        CurrSelectionTable = "Users"
        RefreshDataGridView(Me.UsersView1, DefDSN, CurrReportSQL)
        refreshLists()
        Clear()

    End Sub

    ''' <summary>
    ''' Add Icons colum 
    ''' </summary>
    Public Sub RefreshIcons()

        ' Insert a new image column in first position
        Dim column As New DataGridViewImageColumn()
        column.Name = "Icon"
        column.Width = 30
        column.ImageLayout = DataGridViewImageCellLayout.Normal
        column.ValuesAreIcons = True
        UsersView1.Columns.Insert(0, column)

        ' Set the appropriate icons
        For Each dv As DataGridViewRow In UsersView1.Rows
            If dv.Cells("Enabled").Value = 0 Then
                dv.Cells("Icon").Value = My.Resources.UserDisabled
            Else
                dv.Cells("Icon").Value = My.Resources.User
            End If
        Next
        Debug.Print(UsersView1.Rows(0).Cells("Icon").ValueType.ToString)
    End Sub

    ''' <summary>
    ''' Every width change is passed to SaveColWidth under the key USERS and the column name, as it
    ''' happens.
    ''' </summary>
    Private Sub UsersView1_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles UsersView1.ColumnWidthChanged

        Debug.Print("ColumnWidthChanged: " & e.Column.Name & " " & e.Column.Width)
        SaveColWidth("USERS", e.Column.Name, e.Column.Width)
    End Sub
End Class
