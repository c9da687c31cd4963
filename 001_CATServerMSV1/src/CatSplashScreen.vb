Public NotInheritable Class CatSplashScreen
    Private Sub CatSplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This setting is shared, so it turns off the cross-thread check for every control in the
        ' process.
        Control.CheckForIllegalCrossThreadCalls = False
        Copyright.Text = "Copyright © SyvaVex Ltd. All rights resereved."
        ' The edition name is shown only when a key is set.
        If MySettings.CompanyCATKey <> "" Then
            Copyright.Text = Copyright.Text & ControlChars.NewLine & MySettings.SystemType & " Version 3.1"
        Else
            Copyright.Text = Copyright.Text & ControlChars.NewLine & "Version 3.1"
        End If

    End Sub
    Public Sub CloseMe()
        Me.Close()

    End Sub

End Class
