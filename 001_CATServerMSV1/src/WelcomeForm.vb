''' <summary>
''' Shows first-start instructions that list the four Initiation Process steps in order, and closes
''' the form on OK_PB.
''' </summary>
Public Class WelcomeForm

    Private Sub WelcomeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Label1 gets the text on each Load; doubled vbCrLf breaks leave blank lines between the
        ' greeting, the step list and the closing prompt.
        Label1.Text = "Welcome to the CAT Management System." & vbCrLf & vbCrLf & _
        "This is the first time the system is started. To complete the installation," & vbCrLf & _
        "please go through the Initiation Process steps in the application tree:" & vbCrLf & vbCrLf & _
        "  1. Company Details" & vbCrLf & _
        "  2. Select DSN for your DB" & vbCrLf & _
        "  3. Initiate CAT" & vbCrLf & _
        "  4. Set Admin Password" & vbCrLf & vbCrLf & _
        "Press OK to start with the Company Details."
    End Sub

    Private Sub OK_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_PB.Click
        Me.Close()
    End Sub
End Class
