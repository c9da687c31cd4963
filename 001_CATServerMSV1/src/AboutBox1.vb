''' <summary>
''' Fills an about dialog from the assembly's info and from the stored company name, administrator
''' and key settings when the form loads, and lets the user open the license agreement or close the
''' dialog.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty assembly title falls back to the assembly name with any extension removed, so
        ' the caption still names the program.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = "Copyright © Northwind Labs Ltd. All rights resereved."
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        CompanyName_Txt.Text = MySettings.CompanyName
        AdminName_Txt.Text = MySettings.CompanyAdmin
        CATKey_Txt.Text = MySettings.CompanyCATKey
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub OK_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_PB.Click
        Me.Close()
    End Sub

    Private Sub Show_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Show_PB.Click
        ' ShowDialog opens the license form modally, so this dialog stays blocked until that form
        ' closes.
        LicenseAgreementForm.ShowDialog()
    End Sub
End Class
