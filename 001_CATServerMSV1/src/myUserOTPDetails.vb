' A Windows Forms user control that lists rows from the Users table in a grid and fills a details
' group box from the clicked row. Each detail control's Tag names the grid column that feeds it.
' The login name from that box is then used to fetch the user's OTP and secret data through SCV.
' The verify button sends a typed OTP to SCV.CheckLogon. Selection state (CurrReportSQL,
' CurrSelectionTable and the field lists) lives in shared globals, and Load must run before
' ResetSelection because it stores BasicSelection.
Imports System.Windows.Forms.DataGridView
Imports CATServerMSV1.Globals

Public Class myUserOTPDetails
    Private BasicSelection As String

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        ' The grid fills the width minus a 40 pixel margin and the height left under the details
        ' box minus 60. For example, an 800x600 control with a 200 pixel high box gives a 760x340
        ' grid.
        UsersView1.Size = New Size(Me.Size.Width - 40, Me.Size.Height - UserDetailsGroupBox.Size.Height - 60)
        MyBase.OnResize(e)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub UsersView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UsersView1.CellClick
        System.Diagnostics.Debug.Print("CellClick: " & e.ColumnIndex & " " & e.RowIndex)
        ' A click on a column header cell (column 0 or more, row -1) leaves the details unchanged.
        If e.ColumnIndex >= 0 And e.RowIndex < 0 Then
            Exit Sub
        End If
        Debug.Print(UsersView1.CurrentRow.Cells(0).Value & "")

        For Each cntrl As Object In UserDetailsGroupBox.Controls
            ' Controls with an empty Tag are skipped, and a non-empty Tag must name a grid column.
            If cntrl.tag <> "" Then
                Dim ColIndex As Integer
                ColIndex = UsersView1.Columns(cntrl.tag).Index
                Select Case cntrl.GetType.Name
                    Case "TextBox", "DateTimePicker"
                        ' Appending an empty string turns a null cell value into empty text.
                        cntrl.text = UsersView1.CurrentRow.Cells(ColIndex).Value & ""
                    Case "CheckBox"
                        ' A non-numeric cell leaves the checkbox state as it was.
                        If IsNumeric(UsersView1.CurrentRow.Cells(ColIndex).Value) Then
                            cntrl.Checked = UsersView1.CurrentRow.Cells(ColIndex).Value
                        End If

                End Select
            End If

        Next
        CurrTime_Txt.Text = Now()
        Debug.Print("Loadin user details: " & LoginName_Txt.Text)
        Dim LoginName As String
        ' This text box was just filled by the loop above, so the loop must run before the lookup.
        LoginName = LoginName_Txt.Text
        ' If the lookup throws, the OTP and secret data boxes are emptied.
        Try
            Dim CurrUser As Object
            Dim RetVal As Integer
            ' The user record comes back through CurrUser, and the return code is not checked
            ' here.
            RetVal = SCV.GetUser(LoginName, CurrUser)
            OTP_Txt.Text = CurrUser.OTP
            SecretData_Txt.Text = CurrUser.SecretData
        Catch ex As Exception
            OTP_Txt.Text = ""
            SecretData_Txt.Text = ""
        End Try

    End Sub

    Public Sub LocateUser()
        Dim DataForm As New DataFilterForm
        CurrSelectionTable = "Users"
        ' These globals describe the table, fields, combo fields and list fields for the filter
        ' dialog to offer.
        CurrSelectionFields = "LoginName,FullName,CreationDate,ExpirationDate,Enabled,CellularType,OrgUnit,"
        CurrSelectionCombos = "CellularType,"
        CurrSelectionLists = "OrgUnit,"
        DataForm.ShowDialog()
        CurrSelectionTable = "Users"
        ' The grid is re-queried with whatever CurrReportSQL holds once the dialog has closed.
        RefreshDataGridView(UsersView1, DefDSN, CurrReportSQL)
    End Sub


    Public Sub Clear()
        ' Only TextBox controls are emptied, so checkboxes and date pickers keep their values.
        For Each cntrl As Object In UserDetailsGroupBox.Controls

            Select Case cntrl.GetType.Name
                Case "TextBox"
                    cntrl.text = ""
            End Select

        Next

    End Sub

    Private Sub myUserOTPDetails_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        BasicSelection = "SELECT UserID, LoginName, FullName, CreationDate, Enabled, ExpirationDate, Administrator, OrgUnit FROM Users"
        CurrReportSQL = BasicSelection
        CurrSelectionTable = "Users"
        RefreshDataGridView(UsersView1, DefDSN, CurrReportSQL)
        ' The password box and its label appear only in fixed-password mode, which matches the
        ' password choice in Verify_PB_Click.
        If Not UsingFixedPW Then
            UserPW_Txt.Visible = False
            Label8.Visible = False
        End If
    End Sub


    Public Sub ResetSelection()
        CurrReportSQL = BasicSelection
        CurrSelectionTable = "Users"
        RefreshDataGridView(UsersView1, DefDSN, CurrReportSQL)
    End Sub

    Private Sub Verify_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verify_PB.Click
        Dim LoginName As String = LoginName_Txt.Text
        Dim OTP As String = VerifyOTP_Txt.Text
        Dim retVal As Integer
        Try
            Dim CurrUser As Object
            retVal = SCV.GetUser(LoginName, CurrUser)

            ' Pending window messages are processed before the logon check runs.
            System.Windows.Forms.Application.DoEvents()
            If Not UsingFixedPW Then
                retVal = SCV.CheckLogon(LoginName, DefaultPW, OTP, "Admin Testing OTP", "LocalHost")
            Else
                retVal = SCV.CheckLogon(LoginName, UserPW_Txt.Text, OTP, "Admin Testing OTP", "LocalHost")
            End If

            ' Any non-zero code counts as a failure and is shown as text through GetErrorString.
            If retVal <> 0 Then
                MsgBox("Varify failed. Reason: " & GetErrorString(retVal), MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            MsgBox("OTP was verified successfuly.", MsgBoxStyle.Information)
        Catch ex As Exception
            Debug.Print(ex.Message)
            MsgBox("Varify failed. Reason: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub RefreshIcons()
        Dim column As New DataGridViewImageColumn()
        Dim DefIcon As DataGridViewImageCell
        DefIcon = New DataGridViewImageCell(True)

        column.Name = "Icon"
        column.Width = 30
        column.ImageLayout = DataGridViewImageCellLayout.Normal
        column.ValuesAreIcons = True
        column.CellTemplate = DefIcon

        ' The image column is inserted at index 0 on each call.
        UsersView1.Columns.Insert(0, column)

        For Each row As DataGridViewRow In UsersView1.Rows
            row.Cells("Icon").Value = Nothing
            ' An Enabled value of 0 gets the disabled icon, and any other value gets the normal
            ' user icon.
            If row.Cells("Enabled").Value = 0 Then
                row.Cells("Icon").Value = My.Resources.UserDisabled
            Else
                row.Cells("Icon").Value = My.Resources.User
            End If
        Next
        If UsersView1.Rows.Count > 0 Then Debug.Print(UsersView1.Rows(0).Cells("Icon").ValueType.ToString)
    End Sub

    Private Sub UsersView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles UsersView1.ColumnWidthChanged
        Debug.Print("ColumnWidthChanged: " & e.Column.Name & " " & e.Column.Width)
        ' Each width change is stored under the "USERS" key by column name.
        SaveColWidth("USERS", e.Column.Name, e.Column.Width)
    End Sub


End Class
