''' <summary>
''' Lets the user pick a system ODBC DSN and a database type, test the DSN, and save the choice for
''' the CAT server setup. On load and on Refresh, the list is refilled from GetDsnList and the saved
''' DefDSN is reselected. Confirm writes the choice to the shared globals, MySettings and SCV, then
''' moves the main tree to the next node; Back moves it to the previous node. Test opens the chosen
''' DSN and queries four tables in turn, reporting the result in a message box and the log.
''' </summary>
Public Class mySelectDSN

    Private Sub DSNList_Lst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DSNList_Lst.Click
        Debug.Print(DSNList_Lst.SelectedText)
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub ConfirmDSN_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfirmDSN_PB.Click
        If DBType_PD.SelectedIndex < 0 Then
            MsgBox("Please set the DB Tye.", vbOKOnly + vbExclamation, "DB Type missing")
            Exit Sub
        ElseIf DSNList_Lst.SelectedIndex < 0 Then
            MsgBox("Please select a DSN.", vbOKOnly + vbExclamation, "DSN missing")
            Exit Sub
        Else
            DefDSN = DSNList_Lst.SelectedItem.ToString
            ' DBType keeps the raw list index rather than the enum value, because Load restores it
            ' straight into DBType_PD.SelectedIndex.
            DBType = DBType_PD.SelectedIndex
            ' The indexes follow the order of the DBType_PD items set in the designer (Access, SQL
            ' Server, MySQL), so reordering those items changes which type is saved.
            Select Case DBType_PD.SelectedIndex
                Case 0
                    SCV.DBType = CATSERVERDLL2Lib.DBTypeEnum.DB_ACCESS
                Case 1
                    SCV.DBType = CATSERVERDLL2Lib.DBTypeEnum.DB_SQLSERVER
                Case 2
                    SCV.DBType = CATSERVERDLL2Lib.DBTypeEnum.DB_MYSQL
            End Select
            Debug.Print("DefDSN =" & DefDSN)
            MySettings.DefDSN = DefDSN
            MySettings.DBType = DBType

            ' Selecting the next sibling of CurrNode is what advances the setup sequence, so
            ' CurrNode must be this form's node in AppTree.
            MainForm.AppTree.SelectedNode = CurrNode.NextNode
        End If

    End Sub

    Private Sub mySelectDSN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Please select the DSN (Data Set Name)" & vbCrLf & "that connects the Database to the CAT System." & vbCrLf & "The DSN has to be prevously defined. If you have not" & vbCrLf & "defined one yet - please define it now and then Refresh the" & vbCrLf & "list." & vbCrLf & vbCrLf & "To continue, please Test and Save your Selection"
        ' With no type selected, Confirm refuses to save until the user picks one, unless a saved
        ' DSN exists; then the saved index is restored below, e.g. a saved DBType of 1 reselects
        ' the second item.
        DBType_PD.SelectedIndex = -1
        RefreshDSNList()
        If DefDSN <> "" Then
            AssignDSN()
            DBType_PD.SelectedIndex = Globals.DBType
        End If
    End Sub

    ''' <summary>
    ''' Linear scan for an item whose text equals the saved DSN. If none matches, the selection is
    ''' left unchanged, which after a refresh means nothing is selected, so Test and Confirm will
    ''' ask for a DSN.
    ''' </summary>
    Private Sub AssignDSN()
        For I As Integer = 0 To DSNList_Lst.Items.Count - 1
            If DSNList_Lst.Items(I).ToString = Globals.DefDSN Then
                DSNList_Lst.SelectedIndex = I
                Exit For
            End If
        Next
    End Sub

    Private Sub OpenDefDSN_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDefDSN_PB.Click
        ' Opens the ODBC administrator so the user can define a DSN and then press Refresh.
        ' Dispose frees only the Process object, not the program it started.
        Dim CallDSNF As New Process ' System.Diagnostics

        'Set the filename To make the call To
        CallDSNF.StartInfo.FileName = "C:\WINDOWS\system32\odbcad32.exe"

        'Start the program
        CallDSNF.Start()
        CallDSNF.Dispose()

    End Sub

    Public Sub RefreshDSNList()
        Dim DsnLst As New ComboBox
        Dim I As Integer

        DSNList_Lst.Items.Clear()

        ' Only the item texts of the returned ComboBox are copied into the visible list.
        DsnLst = GetDsnList(DsnTypes.System)
        For I = 0 To DsnLst.Items.Count - 1
            DSNList_Lst.Items.Add(DsnLst.Items(I).ToString)
        Next
        ' The first entry is preselected only when no DSN has been saved; otherwise the saved one
        ' is looked up instead.
        If DsnLst.Items.Count > 0 And DefDSN = "" Then DSNList_Lst.SelectedIndex = 0
        If DefDSN <> "" Then AssignDSN()


    End Sub

    Private Sub RefreshLst_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshLst_PB.Click
        RefreshDSNList()
    End Sub

    Private Sub TestDSN_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestDSN_PB.Click
        If DSNList_Lst.SelectedIndex < 0 Then
            MsgBox("Please select a DSN.", vbOKOnly + vbExclamation, "DSN missing")
            Exit Sub
        End If
        Dim TestConn As New System.Data.Odbc.OdbcConnection("Dsn=" & DSNList_Lst.SelectedItem.ToString)
        Dim TestCmd As New System.Data.Odbc.OdbcCommand

        ' Each query opens the connection, runs a reader and closes it again. A failed open or a
        ' missing table throws into the Catch, so success means Users, Server, EventLog and Logons
        ' are all readable through this DSN.
        Try
            With TestCmd
                .Connection = TestConn

                TestConn.Open()
                .CommandText = "SELECT * FROM Users"
                .ExecuteReader()
                .Connection.Close()
                TestConn.Close()

                .Connection = TestConn

                TestConn.Open()
                .CommandText = "SELECT * FROM Server"
                .ExecuteReader()
                .Connection.Close()
                TestConn.Close()

                .Connection = TestConn

                TestConn.Open()
                .CommandText = "SELECT * FROM EventLog"
                .ExecuteReader()
                .Connection.Close()
                TestConn.Close()

                .Connection = TestConn

                TestConn.Open()
                .CommandText = "SELECT * FROM Logons"
                .ExecuteReader()
                .Connection.Close()
                TestConn.Close()

                MsgBox("DSN was successfuly tested.", vbInformation, "Successful Test")
                AddToLog("DSN was successfuly tested.", "DEBUG")
            End With
        Catch myerr As Exception
            ' Closes the connection in case the failure happened after an Open, so it is not left
            ' open.
            TestConn.Close()
            MsgBox("The selected DSN failed the test with error: " & myerr.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Testing Error")
            AddToLog("The selected DSN failed the test with error: " & myerr.Message, "DEBUG")
        End Try

    End Sub

    Private Sub Back_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back_PB.Click
        ' Scrolls or expands the tree so the previous node is shown before it is selected.
        CurrNode.PrevNode.EnsureVisible()
        MainForm.AppTree.SelectedNode = Globals.CurrNode.PrevNode
    End Sub
End Class
