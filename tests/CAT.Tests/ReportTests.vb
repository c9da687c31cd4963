Imports CATServerMSV1
Imports Microsoft.Reporting.WinForms

''' <summary>The three reports, their filter and Show SQL (jobs 15 and 17).</summary>
Public Class ReportTests
    Public Sub New()
        Program.InstallWithActivity()
    End Sub

    ''' <summary>Opens a report with the filter dialog filled by fill; returns the viewer's header and rows.</summary>
    Private Function Report(ByVal node As String, ByVal fill As Action(Of DataFilterForm)) As Tuple(Of String, Integer)
        Ui.OnDialog(Of DataFilterForm)(Sub(f)
                                           fill(f)
                                           If f.Visible Then Ui.Click(f, "Execute_PB")
                                       End Sub)
        Program.Open(node)
        Return Ui.Run(Function()
                          Dim shown As ViewReportForm = Application.OpenForms.OfType(Of ViewReportForm)().Last()
                          Dim viewer As ReportViewer = Ui.Find(Of ReportViewer)(shown, "rptViewer")
                          Dim result As New Tuple(Of String, Integer)(Ui.Find(Of Label)(viewer, "Header").Text, Ui.Find(Of DataGridView)(viewer, "Rows").Rows.Count)
                          shown.Close()
                          Return result
                      End Function)
    End Function

    <Fact>
    Public Sub EachReportShowsItsRowsUnfilteredAndFiltered()
        Assert.Equal(3, Report("rptUsersList", Sub(f) Return).Item2)
        Dim filtered = Report("rptUsersList", Sub(f) Ui.Type(f, "LoginName_Txt", "ali"))
        Assert.Equal(1, filtered.Item2)
        Assert.Contains("Selection: LoginName LIKE '%ali%'", filtered.Item1)
        Assert.DoesNotContain("not a DataSet", filtered.Item1)
        Assert.Equal(2, Report("rptLogonsDistByHoursHist", Sub(f) Return).Item2)
        Assert.Equal(1, Report("rptLogonsDistByHoursHist", Sub(f) Ui.Type(f, "LoginName_Txt", "bob")).Item2)
        Assert.Equal(1, Report("rptEventsByDate", Sub(f) Return).Item2)
        Assert.Equal(0, Report("rptEventsByDate", Sub(f) Ui.Type(f, "LoginName_Txt", "alice")).Item2)
        Assert.Equal("myReportIsShowing", Ui.Run(Function() Program.Panel().Name))
    End Sub

    <Fact>
    Public Sub ShowSQLTestsAndExecutesEditedSQLAndRefusesBadSQL()
        Dim executed = Report("rptUsersList", Sub(f)
                                                  Ui.OnDialog(Of ShowSQLForm)(Sub(s)
                                                                                  Ui.Find(Of CheckBox)(s, "UnLock_Chk").Checked = True
                                                                                  Ui.Type(s, "CurrReportSQL_Txt", "SELECT * FROM Users WHERE LoginName = 'bob'")
                                                                                  Assert.False(Ui.Find(Of Button)(s, "Execute_PB").Enabled)
                                                                                  Ui.Click(s, "TestSQL_PB")
                                                                                  Ui.Click(s, "Execute_PB")
                                                                              End Sub)
                                                  Ui.Click(f, "SHowSQL_PB")
                                              End Sub)
        Assert.Equal(1, executed.Item2)
        Dim refused As Boolean = True
        Report("rptUsersList", Sub(f)
                                   Ui.OnDialog(Of ShowSQLForm)(Sub(s)
                                                                   Ui.Find(Of CheckBox)(s, "UnLock_Chk").Checked = True
                                                                   Ui.Type(s, "CurrReportSQL_Txt", "SELEC nothing FROM nowhere")
                                                                   Ui.Click(s, "TestSQL_PB")
                                                                   refused = Not Ui.Find(Of Button)(s, "Execute_PB").Enabled
                                                                   Ui.Click(s, "Back_PB")
                                                               End Sub)
                                   Ui.Click(f, "SHowSQL_PB")
                               End Sub)
        Assert.True(refused)
        Assert.Contains(Ui.Messages, Function(m) m.StartsWith("Data Selection Error"))
    End Sub
End Class
