''' <summary>
''' Lets an administrator change the password of AdminID after installation. Unlike the install
''' step, it opens no admin session itself and reports SCV's error code through GetErrorString. On
''' success it marks MySettings.Password and updates AdminPW. Clear empties both entry boxes.
''' </summary>
Public Class myChangeAdminPW
 
    Private Sub SavePW_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePW_PB.Click
        Dim TheReturnCode As Integer

        ' This uses the same trimmed match check as the install form, and blank or mismatched
        ' input stops here.
        If Len(Trim$(NewPW_Txt.Text)) = 0 Or Trim$(NewPW_Txt.Text) <> Trim(RetypeAdminPW_Txt.Text) Then
            MsgBox("Please enter a valid new Password and check that it matches the retype.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                   "Data Entry")
            Exit Sub
        End If

        TheReturnCode = SCV.SetPassword(globaladms, AdminID, Trim$(NewPW_Txt.Text))
        If TheReturnCode <> 0 Then
            MsgBox("Admin: " & AdminID & " password was not changed." & GetErrorString(TheReturnCode))
        Else
            MsgBox("Admin: " & AdminID & " password was succeessfuly changed.")
            MySettings.Password = "YES"
            AdminPW = Trim(NewPW_Txt.Text)
        End If
    End Sub

    Public Sub Clear()
        NewPW_Txt.Text = ""
        RetypeAdminPW_Txt.Text = ""
    End Sub

    Private Sub myChangeAdminPW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Please enter the New Password ,Retype Password to verify" + ControlChars.NewLine + "and Save."
    End Sub
End Class
