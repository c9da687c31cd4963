''' <summary>
''' Exports the rows of the shared CurrReportSQL query to a file the user names. Locate opens the
''' filter dialog, and the query text is shown again afterwards.
''' </summary>
Public Class myExportFile

    Private Sub myExportFile_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ExportTable_Txt.Text = CurrExportTable
        ShowSelection()
    End Sub

    Private Sub ShowSelection()
        Selection_Txt.Text = CurrReportSQL
    End Sub

    Public Sub Locate()
        Dim DataForm As New DataFilterForm
        DataForm.ShowDialog()
        ' This runs after the dialog closes, so the box shows any new CurrReportSQL.
        ShowSelection()
    End Sub

    Private Sub Browse_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse_PB.Click
        SaveFileDialog1.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName_Txt.Text = SaveFileDialog1.FileName
        End If
    End Sub

    Private Sub Export_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export_PB.Click
        ' A blank or spaces-only name is refused, and the trimmed name is the one written to.
        If Trim(FileName_Txt.Text) = "" Then
            MsgBox("Please enter the name of the file to export to.", MsgBoxStyle.Exclamation, "Export")
            Exit Sub
        End If
        ExportToFile(CurrReportSQL, Trim(FileName_Txt.Text))
    End Sub
End Class
