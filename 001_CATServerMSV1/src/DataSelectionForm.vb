' Lets the user narrow the current report query before it runs. On load, the report SQL is
' executed only to read its column names and types. A grid then gets one row per column, with an
' operator picked from the column's type, and the user fills in the value cells. On Execute, the
' filled rows become conditions that are merged with any existing WHERE clause and placed before
' any ORDER BY, and the result replaces the shared CurrReportSQL; a readable copy goes into
' CurrReportFomatedSelection. Cancel closes the form without changing the SQL.
Imports System.Data.Odbc
Public Class DataSelectionForm


    Private Sub DataSelectionForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildFields()
        Label1.Text = "Please enter your selection: " & vbCrLf & vbCrLf _
        & "Use the Value1 field to enter a selection value." & vbCrLf _
        & "Numeric or Date fields can have a values range between Value1 and Value2" & vbCrLf _
        & "String field can only have Value1 to retreive all rows that contain that value. " & vbCrLf & vbCrLf _
        & "Press Execute Selection to select and continue. Use Cancell to ignore and continue."
    End Sub
    Public Sub BuildFields()
        Dim SelDT As System.Data.DataTable = New DataTable("Variables")
        Dim ConnStr As String = "DSN=" + DefDSN

        Dim SelConnection As OdbcConnection = New OdbcConnection(ConnStr)
        AddToLog("Build Fields. ", "DEBUG")
        Dim SelName As String
        Dim SelType As String
        Dim ct As Integer
        Try
            ' The reader supplies schema only, meaning names and field types; no data rows are
            ' read.
            Dim SelCommand As OdbcCommand = New OdbcCommand(CurrReportSQL)
            SelCommand.Connection = SelConnection
            SelConnection.Open()
            Dim SelReader As OdbcDataReader = SelCommand.ExecuteReader()
            ' The four slots match the four grid columns added below. Only the first two are
            ' filled, so Value 1 and Value 2 start empty for the user.
            Dim values(3) As Object
            SelDT.Columns.Add("Variable", Type.GetType("System.String"))
            SelDT.Columns.Add("Is", Type.GetType("System.String"))
            SelDT.Columns.Add("Value 1", Type.GetType("System.String"))
            SelDT.Columns.Add("and Value 2", Type.GetType("System.String"))
            For ct = 0 To SelReader.FieldCount - 1
                SelName = SelReader.GetName(ct)
                SelType = SelReader.GetFieldType(ct).ToString
                values(0) = SelName
                Select Case SelType
                    ' The operator text stored here is what Execute_PB_Click switches on, so these
                    ' strings must match its Case labels exactly. Int16 columns are offered as
                    ' True/False rather than as a numeric range.
                    Case "System.Int32", "System.Int64", "System.Decimal", "System.Double", "System.Single"
                        values(1) = "Between"
                    Case "System.String"
                        values(1) = "Contains"
                    Case "System.DateTime"
                        values(1) = "From/To"
                    Case "System.Boolean", "System.Int16"
                        values(1) = "True/False"
                End Select
                SelDT.Rows.Add(values)
            Next
            SelCommand.Connection.Close()
            SelReader.Close()
            SelConnection.Close()
            AddToLog("Build success.", "DEBUG")
            SelView.DataSource = SelDT
            ' Locking the name and operator columns leaves only the two value columns editable.
            SelView.Columns(0).ReadOnly = True
            SelView.Columns(1).ReadOnly = True
            ' Uses the same sizing formula as the Resize handler, so the first layout matches
            ' later resizes.
            SelView.Size = New Size(Me.Width - 40, Me.Height - GroupBox1.Top * 7 - GroupBox1.Size.Height - Execute_PB.Size.Height)

        Catch ex As Exception
            ' On failure the connection is closed and the error is shown, and the grid is left
            ' without a data source.
            SelConnection.Close()
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, "Data Selection Error")
        End Try
    End Sub

    Private Sub DataSelectionForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        SelView.Size = New Size(Me.Width - 40, Me.Height - GroupBox1.Top * 7 - GroupBox1.Size.Height - Execute_PB.Size.Height)
        ' The buttons sit just below the grid, using GroupBox1.Top as the gap.
        Execute_PB.Top = SelView.Top + SelView.Size.Height + GroupBox1.Top
        Cancel_PB.Top = Execute_PB.Top
    End Sub

    Private Sub Cancel_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_PB.Click
        Me.Close()
    End Sub

    Private Sub Execute_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Execute_PB.Click
        Dim RowText As String
        Dim RowNo As Integer
        Dim WhereList As String
        Dim BaseSQL As String
        Dim OrderByStr As String
        Dim WhereStr As String
        Dim ValType As Object
        Dim Literal1, Literal2 As String
        Dim OrderByPos, WherePos As Integer
        ' InStr looks in an upper-cased copy, so it finds the ORDER BY and WHERE keywords whatever
        ' their case, while the report SQL and its literals keep theirs.
        BaseSQL = CurrReportSQL
        OrderByStr = ""
        WhereStr = ""
        WhereList = ""
        ' Semicolons are removed anywhere in the text, including inside literals, so clauses can
        ' be appended to the end of the statement.
        BaseSQL = Replace(BaseSQL, ";", "")
        CurrReportFomatedSelection = ""
        OrderByPos = InStr(UCase(BaseSQL), "ORDER BY")
        WherePos = InStr(UCase(BaseSQL), "WHERE")
        If OrderByPos > 0 Then
            ' ORDER BY is cut off before WHERE is handled, so the WHERE text excludes it. For
            ' example, "SELECT A FROM T WHERE X=1 ORDER BY A" leaves OrderByStr "ORDER BY A" and
            ' BaseSQL "SELECT A FROM T WHERE X=1".
            OrderByStr = Mid(BaseSQL, OrderByPos)
            BaseSQL = Trim(Mid(BaseSQL, 1, OrderByPos - 1))
        End If
        If WherePos > 0 Then
            ' WherePos + 5 skips the five letters of WHERE, so "SELECT A FROM T WHERE X=1" gives
            ' WhereStr "(X=1)" and BaseSQL "SELECT A FROM T".
            WhereStr = "(" & Trim(Mid(BaseSQL, WherePos + 5)) & ")"
            BaseSQL = Trim(Mid(BaseSQL, 1, WherePos - 1))
        End If

        RowText = ""
        For RowNo = 0 To SelView.Rows.Count - 1
            ' A row is used only when Value 1 holds non-blank text. A row with only Value 2 filled
            ' is ignored.
            If Len(Trim(SelView.Rows(RowNo).Cells(2).Value & "")) > 0 Then
                If RowText = "" Then
                    ' Each used row becomes "(column operator value)" and rows are joined with
                    ' AND. For example, two rows give "(Qty BETWEEN 1 AND 5) AND (Name LIKE
                    ' '%ab%')".
                    RowText = "(" & SelView.Rows(RowNo).Cells(0).Value
                    CurrReportFomatedSelection = SelView.Rows(RowNo).Cells(0).Value
                Else
                    RowText = RowText & " AND (" & SelView.Rows(RowNo).Cells(0).Value
                    CurrReportFomatedSelection = CurrReportFomatedSelection & vbCrLf & SelView.Rows(RowNo).Cells(0).Value
                End If
                ValType = SelView.Rows(RowNo).Cells(1).Value
                Select Case ValType
                    Case "Between"
                        ' Numbers go into the SQL in normalized form, while the readable selection
                        ' keeps the text the user typed. Value 2 turns the equality test into
                        ' BETWEEN.
                        Literal1 = NumericLiteral(SelView.Rows(RowNo).Cells(2).Value)
                        If Literal1 Is Nothing Then
                            ShowInvalidValue(SelView.Rows(RowNo).Cells(0).Value)
                            ' Leaving here keeps the form open and CurrReportSQL unchanged,
                            ' although CurrReportFomatedSelection may already hold part of the
                            ' text.
                            Exit Sub
                        End If
                        If Len(Trim(SelView.Rows(RowNo).Cells(3).Value & "")) > 0 Then
                            Literal2 = NumericLiteral(SelView.Rows(RowNo).Cells(3).Value)
                            If Literal2 Is Nothing Then
                                ShowInvalidValue(SelView.Rows(RowNo).Cells(0).Value)
                                Exit Sub
                            End If
                            RowText = RowText & " BETWEEN " & Literal1 & " AND " & Literal2
                            CurrReportFomatedSelection = CurrReportFomatedSelection & " BETWEEN " & SelView.Rows(RowNo).Cells(2).Value & " AND " & SelView.Rows(RowNo).Cells(3).Value
                        Else
                            RowText = RowText & " = " & Literal1
                            CurrReportFomatedSelection = CurrReportFomatedSelection & " = " & SelView.Rows(RowNo).Cells(2).Value
                        End If
                    Case "Contains"
                        ' Single quotes are doubled so the value stays inside the SQL string
                        ' literal. For example, O'Neil becomes '%O''Neil%'.
                        RowText = RowText & " LIKE '%" & Replace(SelView.Rows(RowNo).Cells(2).Value & "", "'", "''") & "%'"
                        CurrReportFomatedSelection = CurrReportFomatedSelection & " LIKE '%" & SelView.Rows(RowNo).Cells(2).Value & "%'"
                    Case "From/To"
                        If Len(Trim(SelView.Rows(RowNo).Cells(3).Value & "")) > 0 Then
                        Else
                        End If
                    Case "True/False"
                        ' Accepts true or false words, or a number, through BooleanLiteral.
                        Literal1 = BooleanLiteral(SelView.Rows(RowNo).Cells(2).Value)
                        If Literal1 Is Nothing Then
                            ShowInvalidValue(SelView.Rows(RowNo).Cells(0).Value)
                            Exit Sub
                        End If
                        RowText = RowText & " = " & Literal1
                        CurrReportFomatedSelection = CurrReportFomatedSelection & " = " & SelView.Rows(RowNo).Cells(2).Value
                End Select
                RowText = RowText & ")"
                WhereList = WhereList & RowText
            End If
        Next
        ' If no row had a Value 1, CurrReportSQL keeps its original text, including any
        ' semicolons.
        If Len(Trim(RowText)) > 0 Then
            If Not WhereStr = "" Then
                ' The original condition is joined to the new ones. For example, "(X=1)" and "(Qty
                ' = 3)" give " WHERE ((X=1) AND (Qty = 3))".
                BaseSQL = BaseSQL & " WHERE (" & WhereStr & " AND " & RowText & ")"
            Else
                BaseSQL = BaseSQL & " WHERE ( " & RowText & " )"
            End If
            If Not OrderByStr = "" Then
                BaseSQL = (BaseSQL & " " & OrderByStr)
            End If
            CurrReportSQL = BaseSQL
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Parses with the current culture and writes with the invariant one, so the SQL always uses a
    ''' dot as the decimal separator. For example, "1.234,5" in a comma-decimal culture becomes
    ''' "1234.5". Empty or unparseable input returns Nothing, which callers treat as invalid.
    ''' </summary>
    Private Function NumericLiteral(ByVal Value As Object) As String
        Dim Number As Decimal
        If Decimal.TryParse(Trim(Value & ""), Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, Number) Then
            Return Number.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Boolean.TryParse ignores case, so "true" gives "True". Any other text falls back to
    ''' NumericLiteral, so "1" gives "1" and "yes" gives Nothing.
    ''' </summary>
    Private Function BooleanLiteral(ByVal Value As Object) As String
        Dim Flag As Boolean
        If Boolean.TryParse(Trim(Value & ""), Flag) Then
            Return Flag.ToString()
        End If
        Return NumericLiteral(Value)
    End Function

    ''' <summary>
    ''' Used by every validation failure in Execute_PB_Click before it exits.
    ''' </summary>
    Private Sub ShowInvalidValue(ByVal FieldName As Object)
        MsgBox("Invalid selection value for " & FieldName & ".", MsgBoxStyle.Exclamation, "Data Selection Error")
    End Sub
End Class
