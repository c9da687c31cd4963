''' <summary>
''' Displays the current report's title, name and SQL selection by copying three values not declared
''' in this class into text boxes when the form loads.
''' </summary>
Public Class myReportIsShowing

    Private Sub myReportIsShowing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'MSV1.1
        ReportTitle_Txt.Text = CurrReportTitle
        ReportName_Txt.Text = CurrReport
        ReportSelection_Txt.Text = CurrReportSQL
    End Sub
End Class
