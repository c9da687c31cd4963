''' <summary>
''' A Windows Forms settings screen that edits the server port, the OTP verification path and a list
''' of RADIUS clients. On load it fills the port and path boxes from Properties and takes the client
''' collection from Properties.Clients. The toolbar opens pnlAdd for Add or Edit, and btnAdd then
''' either creates a Client or changes the selected one, depending on its own caption. Delete
''' removes the selected client. Every change to the collection is followed by Update and a full
''' rebuild of the list view.
''' </summary>
Public Class myRadiusConf

    ''' <summary>
    ''' Set once in Load and shared by every handler that lists, adds, edits or removes clients.
    ''' </summary>
    Private mc_Client As ClientCollection

    Private Sub RefreshClientList()
        Dim c As Client

        ' Rebuilds the list from scratch, with columns in the order shortname, address, secret,
        ' NAS type, login, password. Each item's Tag holds its Client, which Edit, Delete and
        ' btnAdd read back.
        lvwClients.Items.Clear()
        For Each c In mc_Client
            With lvwClients.Items.Add(c.Shortname)
                .SubItems.AddRange(New String() {c.Address, c.Secret, c.NasType, c.Login, c.Password})
                .Tag = c
            End With
        Next

    End Sub
    Private Sub txtVerifyOTP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVerifyOTP.TextChanged
        btnVerReset.Enabled = True
        btnVerUpdate.Enabled = True
    End Sub

    Private Sub txtPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPort.TextChanged
        btnPrtDefault.Enabled = True
        btnPrtUpdate.Enabled = True


    End Sub


    Private Sub btnVerReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerReset.Click
        ' Restores the stored path and discards edits that were not yet applied with Update.
        txtVerifyOTP.Text = Properties.VerifyOTPPath

    End Sub


    Private Sub btnVerUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerUpdate.Click

        Properties.VerifyOTPPath = txtVerifyOTP.Text


    End Sub


    Private Sub btnPrtDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrtDefault.Click

        txtPort.Text = Properties.DefaultPort.ToString()
        ' Writing the default and then clicking Update stores it right away, through the same
        ' conversion and error handling.
        btnPrtUpdate.PerformClick()


    End Sub

    Private Sub btnPrtUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrtUpdate.Click
        Try
            ' Empty or non-numeric text throws FormatException, and values outside the Int32 range
            ' throw OverflowException. In both cases the message is shown and Port keeps its old
            ' value.
            Properties.Port = Convert.ToInt32(txtPort.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update Port", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

    Private Sub tbrClients_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrClients.ButtonClick
        Dim c As Client
        ' Buttons are matched by their caption, so a renamed button falls through to Case Else.
        Select Case e.Button.Text
            Case "Refresh"
                RefreshClientList()
            Case "Add"
                If cboNasType.SelectedIndex = -1 Then cboNasType.SelectedIndex = 0
                btnAdd.Text = "Add"
                pnlAdd.Visible = True
            Case "Edit"
                If lvwClients.SelectedItems.Count = 0 Then
                    Exit Sub
                End If
                c = CType(lvwClients.SelectedItems(0).Tag, Client)
                txtShortname.Text = c.Shortname
                txtAddress.Text = c.Address
                txtSecret.Text = c.Secret
                ' An empty NAS type falls back to the first list entry.
                If c.NasType <> "" Then cboNasType.Text = c.NasType Else cboNasType.SelectedIndex = 0
                txtLogin.Text = c.Login
                txtPassword.Text = c.Password
                ' btnAdd_Click checks this caption to decide whether to edit the selected client
                ' in place or create a new one.
                btnAdd.Text = "Update"
                pnlAdd.Visible = True
            Case "Delete"
                If lvwClients.SelectedItems.Count = 0 Then
                    Exit Sub
                End If
                If MessageBox.Show("Really delete this client?", "Delete Client", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    c = CType(lvwClients.SelectedItems(0).Tag, Client)
                    mc_Client.Remove(c)
                    mc_Client.Update()
                    RefreshClientList()
                End If

            Case Else
                MessageBox.Show("Unhandled toolbar button (" & e.Button.ToolTipText & ")", "Toolbar Button", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim c As Client

        Try
            ' Each failed check throws, so the Catch below shows the message and the panel stays
            ' open. Login and password are required only when the NAS type is neither index 0 nor
            ' "other".
            If txtShortname.Text = "" Then Throw New Exception("Please complete Shortname field")
            If txtAddress.Text = "" Then Throw New Exception("Please complete Address field")
            If txtSecret.Text = "" Then Throw New Exception("Please complete Secret field")
            If cboNasType.SelectedIndex <> 0 And cboNasType.Text <> "other" Then
                If txtLogin.Text = "" Then Throw New Exception("Please complete Login field")
                If txtPassword.Text = "" Then Throw New Exception("Please complete Password field")
            End If
            If btnAdd.Text = "Add" Then
                c = New Client
            Else
                ' The list is disabled while the panel is open, so this is still the item chosen
                ' when Edit was clicked.
                c = CType(lvwClients.SelectedItems(0).Tag, Client)
            End If
            c.Shortname = txtShortname.Text
            c.Address = txtAddress.Text
            c.Secret = txtSecret.Text
            ' Choosing "(none)" clears the NAS type, login and password together.
            If cboNasType.Text <> "(none)" Then
                c.NasType = cboNasType.Text
                c.Login = txtLogin.Text
                c.Password = txtPassword.Text
            Else
                c.NasType = "" : c.Login = "" : c.Password = ""
            End If
            ' Edited clients are already in the collection, so only new ones are added.
            If btnAdd.Text = "Add" Then mc_Client.Add(c)

            mc_Client.Update()
            RefreshClientList()
            pnlAdd.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, btnAdd.Text & " Client", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pnlAdd.Visible = False
        tbrClients.Enabled = True
    End Sub

    Private Sub pnlAdd_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlAdd.VisibleChanged
        ' While the panel is open, the toolbar and list are locked, which keeps the selection
        ' fixed until Add, Update or Cancel closes it.
        tbrClients.Enabled = Not pnlAdd.Visible
        lvwClients.Enabled = Not pnlAdd.Visible
    End Sub
    Private Sub myRadiusConf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        txtPort.Text = Properties.Port.ToString()
        txtVerifyOTP.Text = Properties.VerifyOTPPath

        mc_Client = Properties.Clients()
        RefreshClientList()
    End Sub
    Private Sub myRadiusConf_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Stretches the group box to near the bottom edge. For example, a form height of 600 and a
        ' top of 100 give a height of 450.
        groupBox2.Height = Me.Height - groupBox2.Top - 50

    End Sub
End Class
