' Shows an RDLC report in local mode, filled from an ODBC query. On load it can first show the
' filter dialog modally, then builds the report from the query held in Globals. ShowReport loads
' the query results into a DataTable, binds them under the dataset name the report file expects,
' and passes the formatted selection text as a report parameter.
Imports Microsoft.Reporting.WinForms
Imports System.Data.Odbc


Public Class ViewReportForm
    Private Sub ViewReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Handles first pass only as Globals.CurrReportSQL has been modified

        Dim strSQL As String = Globals.CurrReportSQL

        If Globals.CurrReportEnableSelection = True Then
            Dim SelForm As New DataFilterForm
            ' The dialog is modal, so any change it makes to Globals.CurrReportSQL is in place
            ' before ShowReport runs.
            SelForm.ShowDialog()
        End If

        ShowReport(strSQL)
        Me.TopMost = True

    End Sub
    ''' <summary>
    ''' Keeps the viewer 20 pixels narrower and shorter than the form whenever the form is resized.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Me.rptViewer.Size = New System.Drawing.Size(Size.Width - 20, Size.Height - 20)
        MyBase.OnResize(e)

    End Sub
    Public Sub ShowReport(ByVal strSQL As String)
        Dim dbcString As String
        Dim dbcConnection As OdbcConnection
        Dim dbCommand As OdbcCommand
        Dim CurrReportPath As String
        Dim strPrefix As String

        dbcString = "DSN=" + Globals.DefDSN
        dbcConnection = New OdbcConnection(dbcString)
        ' Runs Globals.CurrReportSQL rather than the strSQL argument, so the latest SQL from the
        ' dialogs is what gets run.
        dbCommand = New OdbcCommand(Globals.CurrReportSQL)

        CurrReportPath = Application.StartupPath & "\" & Globals.CurrReport
        ' Removes "\bin\Debug" so that, when the program runs from a debug build, the report file
        ' is looked for in the project folder.
        CurrReportPath = Replace(CurrReportPath, "\bin\Debug", "")


        If Not System.IO.File.Exists(CurrReportPath) Then
            MsgBox("Unable to locate report file:" & vbCrLf & CurrReportPath, MsgBoxStyle.Exclamation, "Report location error")
            Me.Close()
            Exit Sub
        End If

        Try

            dbCommand.Connection = dbcConnection
            dbcConnection.Open()

            Dim ds As New DataTable()

            ds.Load(dbCommand.ExecuteReader)

            dbCommand.Connection.Close()
            dbcConnection.Close()

            ' Joining with an empty string turns a Nothing selection into "", which the report
            ' parameter can accept.
            strPrefix = Globals.CurrReportFomatedSelection & ""

            rptViewer.ProcessingMode = ProcessingMode.Local
            With rptViewer.LocalReport
                .ReportPath = CurrReportPath
                Dim datasetStr As String

                ' Id Names convention does not match table name
                Select Case Globals.CurrSelectionTable
                    Case "QLogons"
                        datasetStr = "DataSet1_Logons"
                    Case "QEventsLog"
                        datasetStr = "DataSet1_EventLog"
                    Case Else
                        datasetStr = "DataSet1_" + Globals.CurrSelectionTable

                End Select

                ' must match ReportDataset.DataSet name in report
                Dim rptDataSource As Object = New Microsoft.Reporting.WinForms.ReportDataSource(datasetStr, ds)
                ' The report parameter is set after the data source is added, and RefreshReport
                ' then renders with both.
                .DataSources.Add(rptDataSource)
                Dim params(0) As Microsoft.Reporting.WinForms.ReportParameter
                params(0) = New Microsoft.Reporting.WinForms.ReportParameter("SelectionString", strPrefix, False)

                .SetParameters(params)  'pass Prefix based on section group

            End With

            rptViewer.RefreshReport()

        Catch ex As Exception
            dbcConnection.Close()
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Report Error")
        Finally
            ' Beeps after every attempt, whether it succeeded or failed.
            Beep()
        End Try


    End Sub
    ''' <summary>
    ''' Returns the text between WHERE and ORDER BY, matched without regard to case, with "Data
    ''' Selection: " in front, or "Data Selection: None" when there is no WHERE. For "SELECT * FROM
    ''' T WHERE a=1 ORDER BY b", WHERE is at 17 and ORDER BY at 27, so Mid(s, 22, 5) trims to "a=1".
    ''' </summary>
    Public Function ParseSQLSelection(ByVal SQLstr As String) As String
        Dim StartPos As Integer
        Dim EndPos As Integer
        Dim retStr As String

        retStr = "Data Selection: None"

        StartPos = InStr(UCase(SQLstr), "WHERE")
        EndPos = InStr(UCase(SQLstr), "ORDER BY")

        If StartPos > 0 Then

            If EndPos > StartPos Then
                retStr = "Data Selection: " + Trim(Mid(SQLstr, StartPos + 5, EndPos - StartPos - 5))
            Else
                ' With no ORDER BY after WHERE, takes the text to the end: for a length of 25 with
                ' WHERE at 17, Mid(s, 22, 4) gives " a=1".
                retStr = "Data Selection: " + Trim(Mid(SQLstr, StartPos + 5, Len(SQLstr) - StartPos - 4))
            End If

        End If

        Return retStr

    End Function
End Class
