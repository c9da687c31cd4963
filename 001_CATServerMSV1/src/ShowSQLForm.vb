' Lets the user view the current report's SQL, unlock it for editing, and test it against the
' default ODBC data source. Execute is enabled only after a successful test, and unlocking
' disables it again, so any edited statement has to pass a test before it is used. Execute stores
' the SQL in Globals and sets the flag that closes the filter form.
Imports System.Data.Odbc

Public Class ShowSQLForm

    Private Sub ShowSQLForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CurrReportSQL_Txt.Text = Globals.CurrReportSQL
        Execute_PB.Enabled = False
    End Sub

    Private Sub Back_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back_PB.Click
        Me.Close()
    End Sub

    Private Sub UnLock_Chk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnLock_Chk.CheckedChanged
        ' User unlocked the SQL text for possible change/edit
        CurrReportSQL_Txt.ReadOnly = Not UnLock_Chk.Checked
        If UnLock_Chk.Checked = True Then
            Execute_PB.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens a reader only to see whether the data source accepts the statement; no rows are read.
    ''' </summary>
    Private Sub TestSQL_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestSQL_PB.Click
        If CurrReportSQL_Txt.Text.Length = 0 Then
            MsgBox("Please enter a valid SQL Select.", MsgBoxStyle.Exclamation, "Missing SQL")
            Exit Sub
        End If

        Dim CurrReportSQL As String = CurrReportSQL_Txt.Text

        Dim dbcString As String = "DSN=" + Globals.DefDSN
        Dim dbcConnection As New OdbcConnection(dbcString)
        Dim dbCommand As New OdbcCommand(CurrReportSQL)
        Dim DbReader As OdbcDataReader
        Try

            dbCommand.Connection = dbcConnection
            dbcConnection.Open()
            DbReader = dbCommand.ExecuteReader
            dbCommand.Connection.Close()
            DbReader.Close()
            dbcConnection.Close()
            Execute_PB.Enabled = True
            ' Locks the text again after a good test, so the tested SQL is the one Execute passes
            ' back.
            UnLock_Chk.Checked = False

        Catch ex As Exception
            dbcConnection.Close()
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Data Selection Error")
        End Try

    End Sub

    Private Sub Execute_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Execute_PB.Click
        ' Pass the modified SQL back to the report and exit
        Globals.CurrReportSQL = CurrReportSQL_Txt.Text
        Globals.CurrFilterClose = True   ' Tells Filter form to close
        Me.Close()
    End Sub

End Class
