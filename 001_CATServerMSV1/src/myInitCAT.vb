''' <summary>
''' One step of the initiation sequence. It saves the Radius and fixed-password choices, calls
''' SCV.Initialize for the chosen DSN and key, and moves the tree to the next node only when the
''' call returns 0.
''' </summary>
Public Class myInitCAT

    Private Sub myInitCAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Please choose the options of this installation" & vbCrLf & _
        "and press Initiate to prepare the CAT Database" & vbCrLf & _
        "of the selected DSN."
        UsingRadius_Ck.Checked = MySettings.UsingRadius
        UsingFixedPW_Ck.Checked = MySettings.UsingFixedPW
    End Sub

    Private Sub Init_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Init_PB.Click
        Dim TheReturnCode As Integer

        ' The choices go both to MySettings and to the globals Radius and UsingFixedPW.
        MySettings.UsingRadius = UsingRadius_Ck.Checked
        MySettings.UsingFixedPW = UsingFixedPW_Ck.Checked
        Radius = UsingRadius_Ck.Checked
        UsingFixedPW = UsingFixedPW_Ck.Checked
        ' The DSN and key chosen in the previous steps; MainForm_Load hands them on only on a later start.
        SCV.DSN = DefDSN
        SCV.RegKey = MySettings.CompanyCATKey
        Try
            ' A thrown error and a non-zero return code are handled apart: the first is also
            ' logged as DEBUG, and the second is described through GetErrorString. Either one
            ' leaves the user on this step.
            TheReturnCode = SCV.Initialize(AdminID, AdminPW)
        Catch ex As Exception
            MsgBox("Could not initiate the CAT. Error: " & ex.Message, MsgBoxStyle.Critical, "Initiation Error")
            AddToLog("Could not initiate the CAT. Error: " & ex.Message, "DEBUG")
            Exit Sub
        End Try
        If TheReturnCode <> 0 Then
            MsgBox("The CAT was not initiated: " & GetErrorString(TheReturnCode), MsgBoxStyle.Exclamation, "Initiation Error")
            Exit Sub
        End If
        MainForm.AppTree.SelectedNode = CurrNode.NextNode
    End Sub

    Private Sub Back_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back_PB.Click
        ' EnsureVisible expands and scrolls the tree to the previous step before it is selected.
        CurrNode.PrevNode.EnsureVisible()
        MainForm.AppTree.SelectedNode = Globals.CurrNode.PrevNode
    End Sub
End Class
