''' <summary>
''' Writes a summary of the MySettings values into Settings_Txt when the form loads, one setting per
''' line.
''' </summary>
Public Class myCurrentSetUp

    Private Sub myCurrentSetUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DBType becomes a name: 0 is Access, 1 is SQL Server and 2 is MySQL; any other value,
        ' such as 3, keeps Unknown.
        Dim DBTypeName As String = "Unknown"
        Select Case MySettings.DBType
            Case 0 : DBTypeName = "Access"
            Case 1 : DBTypeName = "SQL Server"
            Case 2 : DBTypeName = "MySQL"
        End Select
        ' The radius and fixed-password flags are joined with &, so they appear as True or False.
        Settings_Txt.Text = "Company Name: " & MySettings.CompanyName & vbCrLf & _
        "Administrator: " & MySettings.CompanyAdmin & vbCrLf & _
        "CAT Key: " & MySettings.CompanyCATKey & vbCrLf & _
        "Edition: " & MySettings.SystemType & vbCrLf & _
        "DSN: " & MySettings.DefDSN & vbCrLf & _
        "DB Type: " & DBTypeName & vbCrLf & _
        "Installation Date: " & MySettings.InstallationDate & vbCrLf & _
        "Radius is used: " & MySettings.UsingRadius & vbCrLf & _
        "Radius Path: " & MySettings.RadiusPATH & vbCrLf & _
        "Fixed Passwords: " & MySettings.UsingFixedPW
    End Sub
End Class
