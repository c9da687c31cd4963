''' <summary>
''' Final installation step that replaces the default root administrator password. SavePW_PB_Click
''' checks the two entries, opens an admin session and calls SCV.SetPassword. Only when that returns
''' 0 does it store the password in MySettings and AdminPW and set SystemIsInitialized. It then
''' removes the InstProcess node from MainForm's tree, selects the AddUser node and saves DefDSN and
''' DBType under the CATWinMangSys "Load" settings section. Next_PB_Click runs the same completion
''' steps without setting a password.
''' </summary>
Public Class myAdminPassword

    Private Sub Next_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemIsInitialized = True
        MainForm.AppTree.Nodes.Item("AppTree").Nodes.Item("SysConfiguration").Nodes.Item("InstProcess").Remove()
        MainForm.AppTree.SelectedNode = MainForm.AppTree.Nodes.Item("AppTree").Nodes.Item("UsersMan").Nodes.Item("AddUser")
        SaveSetting(appname:="CATWinMangSys", section:="Load", key:="DefDSN", setting:=DefDSN)
        SaveSetting(appname:="CATWinMangSys", section:="Load", key:="DBType", setting:=DBType)
    End Sub

    Private Sub Back_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back_PB.Click
        MsgBox("After Initiating the CAT, in order to go back, you need to Reset the installation setting.", _
               MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Go back")
    End Sub

    Private Sub myAdminPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label2.Text = "The default Administrator id is: root." + ControlChars.NewLine + _
                "To finish the CAT installation, you have to set a new Administrator password. "

    End Sub

    Private Sub SavePW_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePW_PB.Click
        Dim TheReturnCode As Integer
        Dim NoErrors As Boolean

        ' Both boxes are trimmed before they are compared, so "abc " and "abc" count as a match,
        ' while an all-blank entry is rejected. Or evaluates both sides.
        If Len(Trim$(NewPW_Txt.Text)) = 0 Or Trim$(NewPW_Txt.Text) <> Trim(RetypeAdminPW_Txt.Text) Then
            MsgBox("Please enter a valid new Password and check that it matches the retype.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                   "Data Entry")
            Exit Sub
        End If
        NoErrors = StartAdminSession()

        ' If the admin session fails, the handler ends before any password change is tried.
        If NoErrors = False Then Exit Sub
        TheReturnCode = SCV.SetPassword(globaladms, AdminID, Trim$(NewPW_Txt.Text))
        ' Any nonzero code leaves the settings, the flags and the tree unchanged.
        If TheReturnCode <> 0 Then
            MsgBox("Admin: " & AdminID & " password was not changed. There seem to be an old installation still " & _
            "active. You can Reset the Installation at the Application Tree.", _
            MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Password Error")
            Exit Sub
        End If

        MySettings.Password = "YES"
        AdminPW = Trim(NewPW_Txt.Text)
        SystemIsInitialized = True
        MainForm.AppTree.Nodes.Item("AppTree").Nodes.Item("SysConfiguration").Nodes.Item("InstProcess").Remove()
        MainForm.AppTree.SelectedNode = MainForm.AppTree.Nodes.Item("AppTree").Nodes.Item("UsersMan").Nodes.Item("AddUser")
        MySettings.InstallationDate = Now
        SaveSetting(appname:="CATWinMangSys", section:="Load", key:="DefDSN", setting:=DefDSN)
        SaveSetting(appname:="CATWinMangSys", section:="Load", key:="DBType", setting:=DBType)

    End Sub

End Class
