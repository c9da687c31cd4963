''' <summary>
''' Shows a form for entering company details, previewing a logo and saving them to MySettings. On
''' load, the saved name, administrator, logo path and key are copied into the text boxes, and the
''' logo is shown if a path was stored. Saving checks each field in turn and then writes all four
''' values back. Once the details are written, the selection in MainForm.AppTree moves to the node
''' after Globals.CurrNode, so the user goes on to the next step.
''' </summary>
Public Class myCompanyDetails

    Private Sub FindLogo_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindLogo_PB.Click
        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.Filter = "Jpg files (*.Jpg)|*.Jpg|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so the dialog opens with the Jpg filter selected and "All files"
        ' as the second choice.
        OpenFileDialog1.FilterIndex = 1
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CompanyLogoPath_Txt.Text = OpenFileDialog1.FileName()
            Try
                ' A file that cannot be shown is refused and its path taken out of the text box.
                CompanyLogo_Pic.ImageLocation = CompanyLogoPath_Txt.Text
                ' Load reads the file right away, so an unreadable image throws here and is
                ' handled by the Catch below.
                CompanyLogo_Pic.Load()
                CompanyLogo_Pic.SizeMode = PictureBoxSizeMode.Zoom
                CompanyLogo_Pic.Refresh()
            Catch ex As Exception
                CompanyLogoPath_Txt.Text = ""
                MsgBox("The selected file is not a readable image. " & ex.Message, MsgBoxStyle.Exclamation, "Company Logo")
            End Try
        End If
    End Sub

    Private Sub Next_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Scrolls the tree so the following node can be seen, then selects it.
        CurrNode.NextNode.EnsureVisible()
        MainForm.AppTree.SelectedNode = Globals.CurrNode.NextNode
    End Sub

    Private Sub myCompanyDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Please enter the requeired Company Information bellow" & vbCrLf & _
        " and Save. " & vbCrLf & _
        "Once the information is saved you'll be able to proceed with the" & vbCrLf & _
        "initiation."

        ' Any failure here is ignored: fields filled before the error keep their values. For
        ' example, if the logo file is missing, all four text boxes are filled and only the
        ' picture stays empty.
        Try
            CompanyName_Txt.Text = MySettings.CompanyName
            AdminName_Txt.Text = MySettings.CompanyAdmin
            CompanyLogoPath_Txt.Text = MySettings.CompanyLogoPath
            CATKey_Txt.Text = MySettings.CompanyCATKey
            If CompanyLogoPath_Txt.Text.Length > 0 Then
                CompanyLogo_Pic.ImageLocation = CompanyLogoPath_Txt.Text
                CompanyLogo_Pic.Load()
                CompanyLogo_Pic.SizeMode = PictureBoxSizeMode.Zoom
                CompanyLogo_Pic.Refresh()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SaveDetails_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDetails_PB.Click
        ' Checks run in order, and the first failed one exits before any setting is written.
        If CompanyName_Txt.Text.Length = 0 Then
            MsgBox("Please enter a valid Company Name.", MsgBoxStyle.Exclamation, "Data Entry")
            Exit Sub
        End If
        If AdminName_Txt.Text.Length = 0 Then
            MsgBox("Please enter a valid Administrator Name.", MsgBoxStyle.Exclamation, "Data Entry")
            Exit Sub
        End If

        If CATKey_Txt.Text.Length = 0 Then
            MsgBox("Please enter your company CAT System Key." & vbCrLf & _
            "To get a company CAT SystemKey, please contact Example Software Co." & _
            "Contact details can be found at: www.vendor.example", MsgBoxStyle.Exclamation, "Data Entry")
            Exit Sub
        End If
        ' A key that ValidateKey rejects is refused with the same message as an empty key.
        If ValidateKey(CATKey_Txt.Text) = False Then
            MsgBox("Please enter your company CAT System Key.", MsgBoxStyle.Exclamation, "Data Entry")
            Exit Sub
        End If
        Try
            MySettings.CompanyName = CompanyName_Txt.Text & ""
            MySettings.CompanyAdmin = AdminName_Txt.Text & ""
            MySettings.CompanyLogoPath = CompanyLogoPath_Txt.Text & ""
            MySettings.CompanyCATKey = CATKey_Txt.Text & ""
        Catch ex As Exception
            ' Some settings may already be written when this is reached, because an assignment can
            ' fail partway through.
            MsgBox("Could not save some or all the details. Reason: " & Err.Description, MsgBoxStyle.Critical, "Save Error")
            Exit Sub
        End Try
        ' This point is reached only when all four assignments succeed, so a failed save leaves
        ' the tree selection unchanged.
        MainForm.AppTree.SelectedNode = Globals.CurrNode.NextNode
    End Sub

End Class
