Imports CATServerMSV1

''' <summary>Event Log, Authentication Log, the filter dialog and Export (jobs 13 to 16).</summary>
Public Class LogTests
    Public Sub New()
        Program.InstallWithActivity()
    End Sub

    Private Sub Locate(ByVal fill As Action(Of DataFilterForm))
        Ui.OnDialog(Of DataFilterForm)(Sub(f)
                                           fill(f)
                                           Ui.Click(f, "Execute_PB")
                                       End Sub)
        Ui.Run(Sub() Program.Form().Locate.PerformClick())
    End Sub

    <Fact>
    Public Sub EventLogListsLocatesByNumberRangeAndResets()
        Program.Open("eventsLog")
        Assert.Equal({"bob"}, Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "LoginName")).ToArray())
        Assert.Contains("RC_OTP_USED", Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "Description"))(0))
        Locate(Sub(f)
                   Ui.Type(f, "EventID_Txt", "1")
                   Ui.Type(f, "EventID_Txt1", "3")
               End Sub)
        Assert.Equal(0, Ui.Run(Function() Program.Grid("LogView1").Rows.Count))
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        Assert.Equal(1, Ui.Run(Function() Program.Grid("LogView1").Rows.Count))
    End Sub

    <Fact>
    Public Sub AuthenticationLogLocatesByTextAndDateRange()
        Program.Open("logonsLog")
        Assert.Equal({"alice", "bob"}, Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "LoginName")).OrderBy(Function(n) n).ToArray())
        Locate(Sub(f) Ui.Type(f, "LoginName_Txt", "ali"))
        Assert.Equal({"alice"}, Ui.Run(Function() Grids.Column(Program.Grid("LogView1"), "LoginName")).ToArray())
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        ' From today to tomorrow, then a range that ends a month ago.
        For Each range As Date() In {New Date() {Today, Today.AddDays(1)}, New Date() {Today.AddYears(-1), Today.AddMonths(-1)}}
            Locate(Sub(f)
                       Dim fromDate As DateTimePicker = Ui.Find(Of DateTimePicker)(f, "Date_Dt")
                       Dim toDate As DateTimePicker = Ui.Find(Of DateTimePicker)(f, "Date_Dt1")
                       fromDate.Value = range(0) : fromDate.Checked = True
                       toDate.Value = range(1) : toDate.Checked = True
                   End Sub)
            Assert.Equal(If(range(1) > Today, 2, 0), Ui.Run(Function() Program.Grid("LogView1").Rows.Count))
            Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        Next
    End Sub

    <Fact>
    Public Sub FilterDialogSelectsByTrueFalseDropDownAndList()
        Program.Query("UPDATE Users SET CellularType = 'Nokia' WHERE LoginName = 'bob'")
        Program.Query("UPDATE Users SET Enabled = 0 WHERE LoginName = 'alice'")
        Program.Open("AddUser")
        Locate(Sub(f) Ui.Find(Of ComboBox)(f, "Enabled_PD").Text = "False")
        Assert.Equal({"alice"}, Ui.Run(Function() Grids.Column(Program.Grid("UsersView1"), "LoginName")).ToArray())
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        Locate(Sub(f) Ui.Find(Of ComboBox)(f, "CellularType_PD").Text = "Nokia")
        Assert.Equal({"bob"}, Ui.Run(Function() Grids.Column(Program.Grid("UsersView1"), "LoginName")).ToArray())
        Ui.Run(Sub() Program.Form().ResetSelection.PerformClick())
        Locate(Sub(f)
                   Dim units As ListBox = Ui.Find(Of ListBox)(f, "OrgUnit_Lst")
                   units.SetSelected(units.Items.IndexOf("Sales"), True)
                   units.SetSelected(units.Items.IndexOf("Support"), True)
               End Sub)
        Assert.Equal(2, Ui.Run(Function() Program.Grid("UsersView1").Rows.Count))
    End Sub

    <Fact>
    Public Sub ExportWritesTheSelectionToAFileAndRefusesAnEmptyName()
        For Each node As String In {"ExpUsers", "ExpLogons", "ExpEvents"}
            Dim file As String = IO.Path.GetTempFileName()
            Dim page As Control = Program.Open(node)
            If node = "ExpUsers" Then Locate(Sub(f) Ui.Type(f, "LoginName_Txt", "bob"))
            Ui.Run(Sub()
                       Ui.Click(page, "Export_PB")
                       Assert.Contains("Please enter the name of the file", Ui.LastMessage())
                       Ui.Type(page, "FileName_Txt", file)
                       Ui.Click(page, "Export_PB")
                       Assert.Contains("completed successfuly", Ui.LastMessage())
                   End Sub)
            Dim lines() As String = IO.File.ReadAllLines(file)
            Assert.StartsWith("""", lines(0))
            Assert.Equal(If(node = "ExpEvents", 1, If(node = "ExpUsers", 1, 2)), lines.Length - 1)
            Assert.Contains("bob", lines(lines.Length - 1))
            IO.File.Delete(file)
        Next
    End Sub

    <Fact>
    Public Sub TheSMBEditionRefusesReportsAndExports()
        Ui.Run(Sub() Globals.MySettings.CompanyCATKey = "DEMO")
        For Each node As String In {"ExpUsers", "rptUsersList"}
            Ui.Messages.Clear()
            Assert.Null(Program.Open(node))
            Assert.Contains("The SMB version does not include this option.", Ui.LastMessage())
        Next
    End Sub
End Class
