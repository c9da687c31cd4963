' Collects an admin ID and password and stores the trimmed values in shared AdminID and AdminPW.
' It then calls StartAdminSession and sets LoginSucceeded from the result, closing only on success
' or cancel, so callers read that flag after the form closes.
Option Strict Off
Option Explicit On

Public Class frmLogin
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'Make sure something has been entered

        If Len(Trim(User_Txt.Text)) = 0 Then
            MsgBox("Please enter a valid Admin ID name.", MsgBoxStyle.Exclamation, "Invalid ID")
        Else
            Dim sessionStarted As Boolean = False
            ' If any later statement raises an error it is skipped, so a failing StartAdminSession
            ' leaves sessionStarted False and shows the password message.
            On Error Resume Next
            AdminID = Trim(User_Txt.Text)
            AdminPW = Trim(PW_Txt.Text)

            sessionStarted = (StartAdminSession() = True)

            If sessionStarted Then

                LoginSucceeded = True

                Me.Close()
            Else
                MsgBox("Invalid Password, try again!", MsgBoxStyle.Exclamation, "Login")
                PW_Txt.Focus()
            End If

        End If
        Return
       
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        LoginSucceeded = False

        Me.Close()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        User_Txt.Focus()
    End Sub

    Private Sub PW_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PW_Txt.KeyPress

        ' Pressing Enter in the password box runs the same path as clicking OK.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Enter Then
            cmdOK_Click(sender, e)
        End If
    End Sub
End Class
