''' <summary>
''' Clears all installation data after confirmation: the button shows a critical OK/Cancel box, and
''' any answer other than OK exits untouched; on OK it calls ResetInstallation and then closes the
''' main form. Loading the form sets the warning label text.
''' </summary>
Public Class myResetInst


    Private Sub resetInst_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles resetInst_PB.Click
        'MSV2.12
        Dim MsgBoxChoice As MsgBoxResult
        MsgBoxChoice = MsgBox("You are about to Clear all the Installation Data. Press OK to continue", _
        MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical)
        If MsgBoxChoice <> MsgBoxResult.Ok Then
            Exit Sub
        End If
        Call ResetInstallation()
        My.Forms.MainForm.Close()
    End Sub

    Private Sub myResetInst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Use this option to CLEAR ALL the CAT Data " + vbCrLf + "and restart the CAT Initiation."
    End Sub
End Class
