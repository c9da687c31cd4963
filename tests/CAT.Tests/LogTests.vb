Imports CATServerMSV1

''' <summary>Event Log, Authentication Log, the filter dialog with Show SQL, and the edition's refusal of exports and reports (jobs 13 to 17).</summary>
Public Class LogTests
    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts from a fresh
        ' installation with alice, bob and their logons.
        Program.InstallWithActivity()
    End Sub

    ''' <summary>Whether a label draws any dark pixel, as a user sees its text.</summary>
    Private Shared Function ShowsText(ByVal label As Label) As Boolean
        ' The bitmap has the label's own size, and DrawToBitmap renders the label as it appears on
        ' screen.
        Using shot As New Drawing.Bitmap(label.Width, label.Height)
            label.DrawToBitmap(shot, New Drawing.Rectangle(0, 0, label.Width, label.Height))
            ' Each index i maps to column i Mod width and row i \ width. For example, with width
            ' 50, i = 120 gives pixel (20, 2). Any stops at the first pixel whose brightness is
            ' under 0.4.
            Return Enumerable.Range(0, shot.Width * shot.Height).Any(Function(i) shot.GetPixel(i Mod shot.Width, i \ shot.Width).GetBrightness() < 0.4)
        End Using
    End Function

    <Fact>
    Public Sub EventLogListsLocatesByNumberRangeAndResets()
        ' If the shown OTP is 000000 the function types 111111, otherwise 000000, so the typed OTP
        ' always differs from the shown one.
        Program.Verify("alice", Function(otp) If(otp = "000000", "111111", "000000"))
        Program.Open("eventsLog")
        ' OrderBy makes the comparison independent of the grid's row order.
        Assert.Equal({"alice", "bob"}, Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "LoginName")).OrderBy(Function(n) n).ToArray())
        Assert.Contains(Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "Description")), Function(d) d.Contains("RC_OTP_USED"))
        Dim blank As New List(Of String)
        ' While the filter dialog is open, the names of labels that draw no dark pixel are
        ' collected. An empty list means every label shows its text. Event ids 1 to 3 then keep
        ' only alice.
        Program.Locate(Sub(f)
                           blank.AddRange(f.Controls.OfType(Of Label)().Where(Function(l) Not ShowsText(l)).Select(Function(l) l.Name))
                           Ui.Type(f, "EventID_Txt", "1")
                           Ui.Type(f, "EventID_Txt1", "3")
                       End Sub)
        Assert.Empty(blank)
        Assert.Equal({"alice"}, Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "LoginName")).ToArray())
        ' A single number, then a range given backwards.
        For Each range As String() In {New String() {"4", ""}, New String() {"", "4"}, New String() {"5", "3"}}
            ' The reset comes before each Locate so that filters from the previous case do not
            ' narrow this one.
            Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
            Program.Locate(Sub(f)
                               Ui.Type(f, "EventID_Txt", range(0))
                               Ui.Type(f, "EventID_Txt1", range(1))
                           End Sub)
            Assert.Equal(If(range(0) = "5", {"alice", "bob"}, {"bob"}), Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "LoginName")).OrderBy(Function(n) n).ToArray())
        Next
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        ' After the reset the full list is back, two rows here.
        Assert.Equal(2, Ui.Run(Function() Program.Grid("LogView1").Rows.Count))
    End Sub

    <Fact>
    Public Sub AuthenticationLogLocatesByTextAndDateRange()
        Program.Open("logonsLog")
        Assert.Equal({"alice", "bob"}, Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "LoginName")).OrderBy(Function(n) n).ToArray())
        ' The partial name ali finds alice alone.
        Program.Locate(Sub(f) Ui.Type(f, "LoginName_Txt", "ali"))
        Assert.Equal({"alice"}, Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "LoginName")).ToArray())
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        ' From today to tomorrow, then a range that ends a month ago.
        For Each range As Date() In {New Date() {Today, Today.AddDays(1)}, New Date() {Today.AddYears(-1), Today.AddMonths(-1)}}
            Program.Locate(Sub(f)
                               Dim fromDate As DateTimePicker = Ui.Find(Of DateTimePicker)(f, "Date_Dt")
                               Dim toDate As DateTimePicker = Ui.Find(Of DateTimePicker)(f, "Date_Dt1")
                               fromDate.Value = range(0) : fromDate.Checked = True
                               toDate.Value = range(1) : toDate.Checked = True
                           End Sub)
            ' range(1) > Today tells the cases apart: 2 rows for the range ending tomorrow, 0 for
            ' the one ending a month ago.
            Assert.Equal(If(range(1) > Today, 2, 0), Ui.Run(Function() Program.Grid("LogView1").Rows.Count))
            Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        Next
        ' A lone To date, late today, is taken as the From date: today's logons.
        Program.Locate(Sub(f)
                           Dim toDate As DateTimePicker = Ui.Find(Of DateTimePicker)(f, "Date_Dt1")
                           ' AddDays(1).AddSeconds(-1) gives the last second of today, 23:59:59.
                           toDate.Value = Today.AddDays(1).AddSeconds(-1) : toDate.Checked = True
                       End Sub)
        Assert.Equal(2, Ui.Run(Function() Program.Grid("LogView1").Rows.Count))
    End Sub

    <Fact>
    Public Sub FilterDialogSelectsByTrueFalseDropDownAndList()
        ' The direct updates give the two users different values, so each drop-down filter matches
        ' exactly one of them.
        Program.Query("UPDATE Users SET CellularType = 'Nokia' WHERE LoginName = 'bob'")
        Program.Query("UPDATE Users SET Enabled = 0 WHERE LoginName = 'alice'")
        Program.Open("AddUser")
        Program.Locate(Sub(f) Ui.Find(Of ComboBox)(f, "Enabled_PD").Text = "False")
        Assert.Equal({"alice"}, Ui.Run(Function() Grids.Column(Program.Grid("UsersView1"), "LoginName")).ToArray())
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        Program.Locate(Sub(f) Ui.Find(Of ComboBox)(f, "CellularType_PD").Text = "Nokia")
        Assert.Equal({"bob"}, Ui.Run(Function() Grids.Column(Program.Grid("UsersView1"), "LoginName")).ToArray())
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        ' With both units selected in the list, alice (Sales) and bob (Support) both match, giving
        ' two rows.
        Program.Locate(Sub(f)
                           Dim units As ListBox = Ui.Find(Of ListBox)(f, "OrgUnit_Lst")
                           units.SetSelected(units.Items.IndexOf("Sales"), True)
                           units.SetSelected(units.Items.IndexOf("Support"), True)
                       End Sub)
        Assert.Equal(2, Ui.Run(Function() Program.Grid("UsersView1").Rows.Count))
    End Sub

    <Fact>
    Public Sub ShowSQLTestsAndExecutesEditedSQLAndRefusesBadSQL()
        Program.Open("AddUser")
        Dim refused As Boolean = False
        ' The first statement is malformed and the second valid. The same nested dialog handling
        ' runs for each one.
        For Each sql As String In {"SELEC nothing FROM nowhere", "SELECT * FROM Users WHERE LoginName = 'bob'"}
            Ui.OnDialog(Of DataFilterForm)(Sub(f)
                                               Ui.OnDialog(Of ShowSQLForm)(Sub(s)
                                                                               Ui.Find(Of CheckBox)(s, "UnLock_Chk").Checked = True
                                                                               Ui.Type(s, "CurrReportSQL_Txt", sql)
                                                                               Ui.Click(s, "TestSQL_PB")
                                                                               ' An enabled Execute_PB after TestSQL_PB is taken as
                                                                               ' a passed test. When it stays disabled, the refusal
                                                                               ' is recorded and Back_PB leaves the SQL form.
                                                                               If Ui.Find(Of Button)(s, "Execute_PB").Enabled Then
                                                                                   Ui.Click(s, "Execute_PB")
                                                                               Else
                                                                                   refused = True
                                                                                   Ui.Click(s, "Back_PB")
                                                                               End If
                                                                           End Sub)
                                               Ui.Click(f, "ShowSQL_PB")
                                               ' If executing already closed the filter dialog, it
                                               ' is no longer visible. Otherwise Cancel dismisses
                                               ' it so that Locate returns.
                                               If f.Visible Then Ui.Click(f, "Cancel_PB")
                                           End Sub)
            ' The handlers are registered before this click, because the click opens the dialog
            ' modally.
            Ui.Run(Sub() Program.Form().Locate.PerformClick())
        Next
        Assert.True(refused)
        Assert.Contains(Ui.Messages, Function(m) m.StartsWith("Data Selection Error"))
        ' The valid SQL that ran last leaves only bob in the users grid.
        Assert.Equal({"bob"}, Ui.Run(Function() Grids.Column(Program.Grid("UsersView1"), "LoginName")).ToArray())
    End Sub

    <Fact>
    Public Sub TheSMBEditionRefusesReportsAndExports()
        ' These are three exports and three reports. Messages is cleared on each pass so that
        ' LastMessage belongs to the current node. Open returns Nothing because the refused node
        ' loads no panel.
        For Each node As String In {"ExpUsers", "ExpLogons", "ExpEvents", "rptUsersList", "rptLogonsDistByHoursHist", "rptEventsByDate"}
            Ui.Messages.Clear()
            Assert.Null(Program.Open(node))
            Assert.Contains("The SMB version does not include this option.", Ui.LastMessage())
        Next
    End Sub
End Class
