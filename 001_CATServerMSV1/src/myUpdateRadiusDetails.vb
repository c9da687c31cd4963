''' <summary>
''' Shows and edits the stored Radius install folder, which the start/stop form combines with "bin"
''' to find radiusd.exe. Load shows the current setting, and the browse button only fills the text
''' box. Nothing is stored until Save, which accepts the text only when it is non-empty and names an
''' existing directory, then stores it trimmed.
''' </summary>
Public Class myUpdateRadiusDetails
    Private Sub myUpdateRadiusDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Label1.Text = "If you changed the default Radius Path during installation, " & vbCrLf & "then please select and save the Path to the installed Radius Folder."
        RadiusPath_Txt.Text = MySettings.RadiusPATH
    End Sub

    Private Sub SaveRadiusPath_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveRadiusPath_PB.Click
        If RadiusPath_Txt.Text.Length > 0 And IO.Directory.Exists(RadiusPath_Txt.Text) Then
            MySettings.RadiusPATH = Trim(RadiusPath_Txt.Text)
            MsgBox("Radius Path was saved.", MsgBoxStyle.Information, "Successful Save")
        Else
            MsgBox("The Path entered does not exit or is invalid.", MsgBoxStyle.Exclamation, "Invalid Path")
        End If
    End Sub

    Private Sub LocatePath_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocatePath_PB.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            RadiusPath_Txt.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
End Class
