' Builds filter entry controls at run time from the columns of the current report query, then
' turns the user's entries into a WHERE clause added to that query. On load it copies the shared
' report SQL and runs it without its WHERE or ORDER part to learn each column's name and type.
' Columns named in the shared selection field list go into the Fields table, and each gets a
' tagged label plus entry controls named by a fixed suffix scheme. ParseSQL walks those labels,
' finds the matching controls by name, and writes the new SQL and a readable summary back to
' shared variables. OK and Show SQL both call ParseSQL; Cancel closes without it.
Imports System.Data.Odbc


Public Class DataFilterForm
    ''' <summary>
    ''' Advances by one per field row, so each new row sits lcRowHeight pixels below the last; a
    ''' list row adds two more so the rows after it clear the taller list box.
    ''' </summary>
    Dim lcRow As Integer = 0 'Holds the row number to add new fields
    ''' <summary>
    ''' Pixel spacing between rows: with a 100-pixel group box at Top 10, row 1 lands at 25 + 100 +
    ''' 10 = 135.
    ''' </summary>
    Dim lcRowHeight As Integer = 25
    Dim lcRowY As Integer ' Holds the True y location of the new control
    ''' <summary>
    ''' Labels go at Col1X and entry controls at Col2X; both must be set before any Add* method
    ''' runs, which DataFilterForm_Load does.
    ''' </summary>
    Dim Col1X, Col2X As Integer
    ''' <summary>
    ''' The report SQL cut before its WHERE or ORDER text, run in BuildFields to read column names
    ''' and types.
    ''' </summary>
    Dim BaseSelection As String
    ''' <summary>
    ''' ParseSQL starts from this copy rather than CurrReportSQL, so clicking Show SQL and then OK
    ''' rebuilds the clause from the original once instead of adding it a second time.
    ''' </summary>
    Dim ReportSQL As String ' The report SQL as the dialog found it
    ''' <summary>
    ''' Rows 0 to 20 hold up to 21 fields; column 0 is the name, column 1 the reader type name or
    ''' "Combo"/"List", column 2 the reader ordinal as text. A 22nd matching field raises an index
    ''' error inside BuildFields' first Try.
    ''' </summary>
    Dim Fields(20, 3) As String


    Private Sub DataFilterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Col1X = 30
        Col2X = 150
        ' Captured before BuildFields runs, because BuildFields and ParseSQL may rewrite the
        ' shared SQL later.
        ReportSQL = CurrReportSQL
        BuildFields()
        Label1.Text = "Please enter your selection and use the OK or Cancell buttons to continue." & vbCrLf & "Use the Show SQL button to view/modify the generated SQL Select command."

    End Sub
    ''' <summary>
    ''' Reads column metadata from the report query, stores matching fields in Fields, then lays out
    ''' one row of controls per field and moves the buttons and form bottom below the last row.
    ''' </summary>
    Public Sub BuildFields()
        Dim conn As OdbcConnection
        Dim cmd As OdbcCommand
        Dim dr As OdbcDataReader
        Dim connstr, FldName, FldType As String
        Dim q As Integer
        Dim fldCount As Integer
        ' Kept so the later resize changes only the form's height.
        Dim LNewFormWidth As Int16 = CShort(Me.Width)


        'Open the ODBC Connection
        connstr = "DSN=" & DefDSN
        conn = New OdbcConnection(connstr)
        AddToLog("Build Fields. ", "DEBUG")

        'Build Base Selection (without the where clause)
        BaseSelection = CurrReportSQL
        'String before "Where"
        q = InStr(UCase(CurrReportSQL), "WHERE")
        If q > 0 Then BaseSelection = Trim(Mid(CurrReportSQL, 1, q - 1))
        'String before "Order"
        q = InStr(UCase(CurrReportSQL), "ORDER")
        If q > 0 Then BaseSelection = Trim(Mid(CurrReportSQL, 1, q - 1))


        Try
            ' The reader is used only for GetName and GetFieldType; no rows are read.
            cmd = New OdbcCommand(BaseSelection)
            cmd.Connection = conn
            conn.Open()
            dr = cmd.ExecuteReader()

            fldCount = 0
            For a = 0 To dr.FieldCount - 1
                FldName = dr.GetName(a)
                FldType = dr.GetFieldType(a).ToString
                ' Case-insensitive substring test of the column name against the shared field
                ' list; columns not found are left out of the form.
                If InStr(UCase(CurrSelectionFields), UCase(FldName)) > 0 Then
                    Fields(fldCount, 0) = FldName
                    Fields(fldCount, 1) = FldType
                    Fields(fldCount, 2) = "" & a
                    ' The List test comes after the Combo test, so a name found in both lists ends
                    ' up as "List".
                    If InStr(UCase(CurrSelectionCombos), UCase(FldName)) > 0 Then Fields(fldCount, 1) = "Combo"
                    If InStr(UCase(CurrSelectionLists), UCase(FldName)) > 0 Then Fields(fldCount, 1) = "List"
                    fldCount += 1
                End If
            Next
            cmd.Connection.Close()
            dr.Close()
            conn.Close()

        Catch e As Exception
            conn.Close()
            MsgBox("DataFilter: Problem retreiving the selection fields. Error: " & e.Message, MsgBoxStyle.Exclamation, "Selection Error")
            AddToLog("DataFilter: Problem retreiving the selection fields. Error: " & e.Message, "DEBUG")
            Me.Close()
        End Try

        Try

            ' Rows follow reader column order, which is also the order ParseSQL later meets the
            ' labels in Me.Controls and so the order of the conditions.
            For a = 0 To fldCount - 1
                FldName = Fields(a, 0)
                FldType = Fields(a, 1)
                lcRow += 1
                ' Row Y is the row count times the row height, below the group box; e.g. row 3
                ' with a 60-pixel box at Top 5 gives 75 + 60 + 5 = 140.
                lcRowY = (lcRow * lcRowHeight) + GroupBox1.Size.Height + GroupBox1.Top
                ' The label Tag is the row index into Fields, not the reader ordinal. ParseSQL
                ' reads it back with Val to find the field's type.
                Call AddNewLabel(FldName, "" & a)

                ' Type names not matched here, such as other numeric types, get a label but no
                ' entry control, and ParseSQL's matching Select Case adds nothing for them either.
                Select Case FldType
                    Case "System.Int32", "System.Int24"
                        AddNumericTextBox(FldName)
                    Case "System.String"
                        AddNewTextBox(FldName)
                    Case "System.DateTime"
                        AddNewDatePicker(FldName)
                    Case "System.Boolean", "System.Int16"
                        AddNewCheckBox(FldName)
                    Case "Combo"
                        AddNewCombo(FldName)
                    Case "List"
                        ' The list is placed at the Y already computed for this row; the two extra
                        ' rows (50 pixels) plus this one give 75 pixels, enough for the 63-pixel
                        ' list before the next row.
                        lcRow += 2
                        AddNewList(FldName)
                End Select
            Next
            ' Buttons go one row below the last field plus 10 pixels, and the form height is the
            ' button top plus three button heights.
            lcRow += 1
            lcRowY = (lcRow * lcRowHeight) + GroupBox1.Size.Height + GroupBox1.Top + 10
            Execute_PB.Top = lcRowY
            Cancel_PB.Top = lcRowY
            ShowSQL_PB.Top = lcRowY
            Me.Size = New Size(LNewFormWidth, Cancel_PB.Top + (Cancel_PB.Size.Height * 3))
            AddToLog("Build success.", "DEBUG")

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Data Selection Error")
        End Try

    End Sub
    ''' <summary>
    ''' Only field labels get a Tag. The "To:" labels have none, so ParseSQL skips them.
    ''' </summary>
    Sub AddNewLabel(ByVal fldName As String, ByVal fldTag As String)
        Dim lcNew As New Label

        Me.Controls.Add(lcNew)
        ' Field labels end in "_Lbl" and "To:" labels in "_Lbl1", so the two kinds of label never
        ' share a name.
        lcNew.Name = fldName & "_Lbl"
        lcNew.Top = lcRowY
        lcNew.Left = Col1X
        lcNew.Size = New Size(90, 15)
        lcNew.Tag = fldTag
        lcNew.Text = fldName
    End Sub

    ''' <summary>
    ''' Single text box for string fields; ParseSQL turns a non-blank entry into LIKE '%text%'.
    ''' </summary>
    Sub AddNewTextBox(ByVal fldName As String)
        Dim newTextBox As New TextBox
        Me.Controls.Add(newTextBox)
        ' ParseSQL finds entry controls by name (field name plus "_Txt", "_Txt1", "_Dt", "_Dt1",
        ' "_PD" or "_Lst"). Renaming them breaks the lookup.
        newTextBox.Name = fldName & "_Txt"
        newTextBox.Top = lcRowY
        newTextBox.Left = Col2X
        newTextBox.Size = New Size(200, 13)
        ' ParseSQL reads tags only from Labels, so this tag does not bring the text box into its
        ' field loop.
        newTextBox.Tag = fldName
        newTextBox.Text = ""

    End Sub

    ''' <summary>
    ''' Builds a three-item drop-down instead of a check box, named "_PD" like the combo so ParseSQL
    ''' reads it the same way; "All" adds no condition, and "True" or "False" is written unquoted
    ''' into the SQL.
    ''' </summary>
    Sub AddNewCheckBox(ByVal fldName As String)
        Dim newCombo As New ComboBox
        Me.Controls.Add(newCombo)
        newCombo.Name = fldName & "_PD"
        newCombo.Top = lcRowY
        newCombo.Left = Col2X
        newCombo.Size = New Size(50, 13)
        newCombo.Tag = fldName
        ' DropDownList stops typing, so Text is one of the three items.
        newCombo.DropDownStyle = ComboBoxStyle.DropDownList
        newCombo.Items.Add("All")
        newCombo.Items.Add("True")
        newCombo.Items.Add("False")
        ' Starts on "All", so an untouched field adds no condition.
        newCombo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' From and To text boxes for integer fields; a From value alone gives "= n", and both values
    ''' give "BETWEEN low AND high".
    ''' </summary>
    Sub AddNumericTextBox(ByVal fldName As String)
        'Add From Control
        Dim newTextBox As New TextBox
        Dim newLabel As Label
        Dim newTextBox1 As TextBox

        Me.Controls.Add(newTextBox)
        newTextBox.Name = fldName & "_Txt"
        newTextBox.Top = lcRowY
        newTextBox.Left = Col2X
        newTextBox.Size = New Size(80, 13)
        newTextBox.Tag = fldName
        newTextBox.Text = ""

        ' The "To:" label carries no Tag, so ParseSQL's label test passes over it.
        newLabel = New Label
        Me.Controls.Add(newLabel)
        newLabel.Name = fldName & "_Lbl1"
        newLabel.Top = lcRowY
        newLabel.Left = Col2X + newTextBox.Size.Width + 10
        newLabel.Size = New Size(20, 15)
        newLabel.Text = "To:"

        newTextBox1 = New TextBox
        Me.Controls.Add(newTextBox1)
        ' "_Txt1" is the upper bound that ParseSQL looks up by this exact name.
        newTextBox1.Name = fldName & "_Txt1"
        newTextBox1.Top = lcRowY
        newTextBox1.Left = newLabel.Left + newLabel.Size.Width + 10
        newTextBox1.Size = New Size(80, 13)
        newTextBox1.Tag = fldName

    End Sub

    ''' <summary>
    ''' From and To date pickers; each has its own check box, and an unticked picker is ignored by
    ''' ParseSQL, so no date filter applies until one is ticked.
    ''' </summary>
    Sub AddNewDatePicker(ByVal fldName As String)
        Dim newDate As New DateTimePicker
        Dim newLabel As Label
        Dim newDate1 As DateTimePicker

        Me.Controls.Add(newDate)
        newDate.Name = fldName & "_Dt"
        newDate.Top = lcRowY
        newDate.Left = Col2X
        newDate.Size = New Size(100, 13)
        newDate.Tag = fldName
        newDate.Format = DateTimePickerFormat.Short
        newDate.ShowCheckBox = True
        newDate.Checked = False

        newLabel = New Label
        Me.Controls.Add(newLabel)
        newLabel.Name = fldName & "_Lbl1"
        newLabel.Top = lcRowY
        newLabel.Left = Col2X + newDate.Size.Width + 10
        newLabel.Size = New Size(20, 15)
        newLabel.Text = "To:"

        newDate1 = New DateTimePicker
        Me.Controls.Add(newDate1)
        newDate1.Name = fldName & "_Dt1"
        newDate1.Top = lcRowY
        newDate1.Left = newLabel.Left + newLabel.Size.Width + 10
        newDate1.Size = New Size(100, 13)
        newDate1.Tag = fldName
        newDate1.Format = DateTimePickerFormat.Short
        newDate1.ShowCheckBox = True
        newDate1.Checked = False
    End Sub

    ''' <summary>
    ''' Multi-select list of the distinct non-empty values of the field in CurrSelectionTable;
    ''' ParseSQL ORs the selected values together.
    ''' </summary>
    Sub AddNewList(ByVal fldName As String)
        Dim newList As New ListBox
        Dim conn As OdbcConnection
        Dim cmd As OdbcCommand
        Dim dr As OdbcDataReader
        Dim connstr, fldvalue As String

        Me.Controls.Add(newList)
        newList.Name = fldName & "_Lst"
        newList.Top = lcRowY
        newList.Left = Col2X
        newList.Size = New Size(200, 63)
        newList.Tag = fldName
        ' MultiExtended lets Shift and Ctrl pick several values, each becoming one OR term.
        newList.SelectionMode = SelectionMode.MultiExtended

        'Open the ODBC Connection
        connstr = "DSN=" & DefDSN
        conn = New OdbcConnection(connstr)

        Try
            ' GROUP BY returns each distinct value once.
            cmd = New OdbcCommand("SELECT " & fldName & " FROM " & CurrSelectionTable & " GROUP BY " & fldName)
            cmd.Connection = conn
            conn.Open()
            dr = cmd.ExecuteReader()

            While dr.Read()
                fldvalue = dr.GetValue(0).ToString
                ' A database null gives an empty string from ToString, so nulls and empty values
                ' are left out of the list.
                If fldvalue.Length > 0 Then newList.Items.Add(fldvalue)
            End While
            cmd.Connection.Close()
            dr.Close()
            conn.Close()

        Catch e As Exception
            ' On failure the list stays empty and the form carries on, so the field can add no
            ' condition.
            conn.Close()
            Debug.Print("Could not creat the List: " & fldName & ". Error: " & e.Message)
            AddToLog("Could not creat the List: " & fldName & ". Error: " & e.Message, "DEBUG")
        End Try
        ' Nothing selected at start, so an untouched list adds no condition.
        newList.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Drop-down starting with "All" followed by the field's distinct values; its default DropDown
    ''' style lets the user also type a value, and ParseSQL uses whatever Text holds.
    ''' </summary>
    Sub AddNewCombo(ByVal fldName As String)
        Dim newCombo As New ComboBox
        Dim conn As OdbcConnection
        Dim cmd As OdbcCommand
        Dim dr As OdbcDataReader
        Dim connstr, fldvalue As String

        Me.Controls.Add(newCombo)
        newCombo.Name = fldName & "_PD"
        newCombo.Top = lcRowY
        newCombo.Left = Col2X
        newCombo.Size = New Size(200, 13)
        newCombo.Tag = fldName
        ' "All" is added before the query, so index 0 exists even if the query fails, and the
        ' SelectedIndex = 0 at the end stays valid.
        newCombo.Items.Add("All")

        'Open the ODBC Connection
        connstr = "DSN=" & DefDSN
        conn = New OdbcConnection(connstr)

        Try
            cmd = New OdbcCommand("SELECT " & fldName & " FROM " & CurrSelectionTable & " GROUP BY " & fldName)
            cmd.Connection = conn
            conn.Open()
            dr = cmd.ExecuteReader()

            While dr.Read()
                fldvalue = dr.GetValue(0).ToString
                If fldvalue.Length > 0 Then newCombo.Items.Add(fldvalue)
            End While
            cmd.Connection.Close()
            dr.Close()
            conn.Close()

        Catch e As Exception
            conn.Close()
            Debug.Print("Could not creat the Combo: " & fldName & ". Error: " & e.Message)
            AddToLog("Could not creat the Combo: " & fldName & ". Error: " & e.Message, "DEBUG")
        End Try
        newCombo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Closes without calling ParseSQL, so CurrReportSQL keeps whatever it held when Cancel was
    ''' pressed.
    ''' </summary>
    Private Sub Cancel_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_PB.Click
        Me.Close()
    End Sub

    Private Sub Execute_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Execute_PB.Click
        ' The form closes even when ParseSQL exits early on invalid input. In that case
        ' CurrReportSQL is left unchanged.
        ParseSQL()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Splits the saved SQL into select, WHERE and ORDER BY parts, builds one bracketed condition
    ''' per field with an entry, ANDs them together, ANDs the result with any existing WHERE, and
    ''' puts back the ORDER BY.
    ''' </summary>
    Private Sub ParseSQL()
        ' The whole report SQL, as the dialog found it, is parsed, so its WHERE and ORDER BY parts
        ' are kept. The select list keeps its case, so the grid's columns keep their names after a
        ' Locate.
        Dim cSelect As String = ReportSQL
        Dim cSort As String = ""
        Dim cWhere As String = ""
        Dim lcWhere As String ' Holds the existing Where clause
        Dim TmpField, TmpValue As String
        Dim FieldNo As Integer
        Dim FieldType As String
        Dim IsAdded As Boolean

        ' Every semicolon is removed, so clauses can be added after the end of the statement.
        cSelect = Replace(cSelect, ";", "")
        ' The summary is rebuilt from scratch on each call, one line per condition.
        CurrReportFomatedSelection = ""

        'Get the SQL Parts to modifed aloc
        Dim SortPart As Integer = InStr(UCase(cSelect), "ORDER BY")
        Dim WherePart As Integer = InStr(UCase(cSelect), "WHERE")
        If SortPart > 0 Then 'get the Sort part
            cSort = Mid(cSelect, SortPart)
            cSelect = Trim(Mid(cSelect, 1, SortPart - 1))
        End If
        If WherePart > 0 Then 'get The Where Part
            lcWhere = "(" & Trim(Mid(cSelect, WherePart + 5)) & ")"
            cSelect = Trim(Mid(cSelect, 1, WherePart - 1))
        End If

        cWhere = ""
        ' Me.Controls holds controls in the order they were added, so conditions come out in field
        ' order; only Labels with a non-empty Tag are treated as field rows.
        For Each lcControl As Object In Me.Controls

            If TypeOf lcControl Is Label And lcControl.tag <> "" Then 'Get the Labels to find the fields
                IsAdded = False
                ' Val turns the tag text back into the Fields row index used to look up the
                ' field's type.
                FieldNo = CInt(Val(lcControl.tag))
                TmpField = lcControl.Text
                FieldType = Fields(FieldNo, 1)
                Select Case FieldType
                    Case "System.Int32", "System.Int24"
                        'Get the values for From and To and change the display
                        Dim lcFromValue As String = Trim(Me.Controls(TmpField & "_Txt").Text & "")
                        Dim lcToValue As String = Trim(Me.Controls(TmpField & "_Txt1").Text & "")
                        If lcFromValue & lcToValue <> "" Then
                            'Check that only Numerivc values are entered
                            If lcToValue <> "" And lcFromValue = "" Then
                                lcFromValue = lcToValue
                                lcToValue = ""
                            End If
                            ' Leaving here skips the write-back below, so any conditions already
                            ' built are dropped and CurrReportSQL is unchanged.
                            If lcFromValue <> "" And Not IsNumeric(lcFromValue) Then
                                MsgBox("Please enter a valid Numeric value for: " & TmpField, MsgBoxStyle.Exclamation, "Invalid Numeric Value")
                                Exit Sub
                            End If
                            If lcToValue <> "" And Not IsNumeric(lcToValue) Then
                                MsgBox("Please enter a valid Numeric value for: " & TmpField, MsgBoxStyle.Exclamation, "Invalid Numeric Value")
                                Exit Sub
                            End If

                            'Switch the time if it is not in order
                            If lcToValue <> "" And Val(lcToValue) < Val(lcFromValue) Then
                                Dim lcSwap As String = lcFromValue
                                lcFromValue = lcToValue
                                lcToValue = lcSwap
                            End If

                            ' The first condition opens with "(" and later ones with " AND ("; the
                            ' matching ")" is added after the Select Case when IsAdded is True.
                            If cWhere = "" Then ' Nothing has been added to the Where Statement
                                cWhere = "(" & TmpField
                                CurrReportFomatedSelection = TmpField
                            Else
                                cWhere = cWhere & " AND (" & TmpField
                                CurrReportFomatedSelection = CurrReportFomatedSelection & vbCrLf & TmpField
                            End If

                            If Trim(lcToValue) <> "" Then 'We ahve a range of Times
                                cWhere = cWhere & " BETWEEN " & lcFromValue & " AND " & lcToValue
                                CurrReportFomatedSelection = CurrReportFomatedSelection & " BETWEEN " & lcFromValue & " AND " & lcToValue
                            Else 'A single Values
                                cWhere = cWhere & " = " & lcFromValue
                                CurrReportFomatedSelection = CurrReportFomatedSelection & " = " & lcFromValue

                            End If
                            IsAdded = True
                        End If

                    Case "System.String"
                        TmpValue = Trim(Me.Controls(TmpField & "_Txt").Text & "")
                        If TmpValue <> "" Then
                            If cWhere = "" Then
                                cWhere = "(" & TmpField
                                CurrReportFomatedSelection = TmpField
                            Else
                                cWhere = cWhere & " AND (" & TmpField
                                CurrReportFomatedSelection = CurrReportFomatedSelection & vbCrLf & TmpField
                            End If
                            ' Single quotes are doubled in the SQL so the value stays inside the
                            ' string literal; the summary shows the raw text.
                            cWhere = cWhere & " LIKE '%" & Replace(TmpValue, "'", "''") & "%'"
                            CurrReportFomatedSelection = CurrReportFomatedSelection & " LIKE '%" & TmpValue & "%'"
                            IsAdded = True
                        End If
                    Case "System.DateTime"
                        Dim lcFromDate As DateTimePicker
                        Dim lcToDate As DateTimePicker
                        lcFromDate = Me.Controls(TmpField & "_Dt")
                        lcToDate = Me.Controls(TmpField & "_Dt1")
                        If lcToDate.Checked Or lcFromDate.Checked Then
                            'Switch the time if it is not in order
                            If lcToDate.Checked And lcFromDate.Checked Then
                                ' The swap exchanges the picker references, not their values, so
                                ' the Checked changes below apply to the real controls on the
                                ' form.
                                If lcToDate.Value < lcFromDate.Value Then
                                    Dim lcSwap As DateTimePicker
                                    lcSwap = lcFromDate
                                    lcFromDate = lcToDate
                                    lcToDate = lcSwap
                                End If
                            End If
                            ' A lone To date is used as the From date, as a lone To number is.
                            If lcToDate.Checked And Not lcFromDate.Checked Then 'Switch the time
                                Dim lcSwap As DateTimePicker
                                lcSwap = lcFromDate
                                lcFromDate = lcToDate
                                lcToDate = lcSwap
                                lcFromDate.Checked = True
                                lcToDate.Checked = False
                            End If

                            If cWhere = "" Then
                                cWhere = "(" & TmpField
                                CurrReportFomatedSelection = TmpField
                            Else
                                cWhere = cWhere & " AND (" & TmpField
                                CurrReportFomatedSelection = CurrReportFomatedSelection & vbCrLf & TmpField
                            End If

                            ' For the SQL Server types the bounds are written in the sortable "s"
                            ' format inside DateValue(...); for SQLERV6 they are eight-digit
                            ' yyyyMMdd numbers. The summary uses the short date with slashes
                            ' removed.
                            If lcToDate.Checked Then 'Two Date Selections have been entered
                                Select Case DBType
                                    Case SQLType.SQLServer, SQLType.SQLServerExp
                                        cWhere = cWhere & " >= DateValue(" & Format(lcFromDate.Value, "s") & ") AND " & TmpField & " <= DateValue(" & Format(lcToDate.Value, "s") & ")"
                                        CurrReportFomatedSelection = CurrReportFomatedSelection & " >= " & Replace(Format(lcFromDate.Value, "d"), "/", "") & " AND " & TmpField & " <= " & Replace(Format(lcToDate.Value, "d"), "/", "")
                                    Case SQLType.SQLERV6
                                        cWhere = cWhere & " >= " & Format(lcFromDate.Value, "yyyyMMdd") & " AND " & TmpField & " <= " & Format(lcToDate.Value, "yyyyMMdd")
                                        CurrReportFomatedSelection = CurrReportFomatedSelection & " >= " & Replace(Format(lcFromDate.Value, "d"), "/", "") & " AND " & TmpField & " <= " & Replace(Format(lcToDate.Value, "d"), "/", "")
                                End Select
                            Else 'A single Date has been entered
                                Select Case DBType
                                    Case SQLType.SQLServer, SQLType.SQLServerExp
                                        cWhere = cWhere & " >= DateValue(" & Format(lcFromDate.Value, "s") & ")"
                                        ' A single date gives a "from this date on" condition, and
                                        ' the summary shows the picker value's default text.
                                        CurrReportFomatedSelection = CurrReportFomatedSelection & " >= " & lcFromDate.Value
                                    Case SQLType.SQLERV6
                                        cWhere = cWhere & " >= " & Format(lcFromDate.Value, "yyyyMMdd")
                                        CurrReportFomatedSelection = CurrReportFomatedSelection & " >= " & lcFromDate.Value
                                End Select
                            End If
                            IsAdded = True
                        End If

                    Case "System.Boolean", "System.Int16"
                        TmpValue = Trim(Me.Controls(TmpField & "_PD").Text & "")
                        ' Blank or "All" adds nothing; any other value is compared unquoted.
                        If TmpValue <> "" And Not TmpValue = "All" Then
                            If cWhere = "" Then
                                cWhere = "(" & TmpField
                                CurrReportFomatedSelection = TmpField
                            Else
                                cWhere = cWhere & " AND (" & TmpField
                                CurrReportFomatedSelection = CurrReportFomatedSelection & vbCrLf & TmpField
                            End If
                            cWhere = cWhere & " = " & TmpValue
                            CurrReportFomatedSelection = CurrReportFomatedSelection & " = " & TmpValue
                            IsAdded = True
                        End If

                    Case "Combo"
                        TmpValue = Trim(Me.Controls(TmpField & "_PD").Text & "")
                        If TmpValue <> "" And Not TmpValue = "All" Then
                            If cWhere = "" Then
                                cWhere = "(" & TmpField
                                CurrReportFomatedSelection = TmpField
                            Else
                                cWhere = cWhere & " AND (" & TmpField
                                CurrReportFomatedSelection = CurrReportFomatedSelection & vbCrLf & TmpField
                            End If
                            ' Combo values are compared as quoted strings, with quotes doubled,
                            ' whether picked or typed.
                            cWhere = cWhere & " = '" & Replace(TmpValue, "'", "''") & "'"
                            CurrReportFomatedSelection = CurrReportFomatedSelection & " = " & TmpValue
                            IsAdded = True
                        End If

                    Case "List"
                        ' Each selected value becomes "(Field = 'value')", joined by OR; with
                        ' values A and B, cWhere gains "((F = 'A') OR (F = 'B')" and the ")" below
                        ' closes it.
                        Dim TempList As ListBox = Me.Controls(TmpField & "_Lst")
                        Dim CurrList As String = ""
                        Dim v As Integer
                        If TempList.SelectedItems.Count > 0 Then
                            If cWhere = "" Then
                                cWhere = "("
                            Else
                                cWhere = cWhere & " AND ("
                            End If

                            For v = 0 To TempList.SelectedItems.Count - 1
                                TmpValue = TempList.SelectedItems(v).ToString
                                If TmpValue <> "" And Not TmpValue = "All" Then
                                    If CurrList = "" Then
                                        CurrList = "(" & TmpField
                                        ' IIf starts a new summary line only when earlier
                                        ' conditions exist, so the summary never begins with a
                                        ' line break.
                                        CurrReportFomatedSelection = CurrReportFomatedSelection & IIf(CurrReportFomatedSelection = "", "", vbCrLf) & TmpField
                                    Else
                                        CurrList = CurrList & " OR (" & TmpField
                                        CurrReportFomatedSelection = CurrReportFomatedSelection & vbCrLf & TmpField
                                    End If
                                    CurrList = CurrList & " = '" & Replace(TmpValue, "'", "''") & "')"
                                    CurrReportFomatedSelection = CurrReportFomatedSelection & " = '" & TmpValue & "')"
                                    IsAdded = True

                                End If
                            Next
                            cWhere = cWhere & CurrList

                        End If

                End Select
                ' Closes the bracket opened for this field; a field that added nothing leaves
                ' cWhere unchanged.
                If IsAdded = True Then
                    cWhere = cWhere & ")"
                End If
            End If
        Next

        ' Add Any New Where Items
        If Len(Trim(cWhere)) > 0 Then
            ' An unset lcWhere is Nothing, which VB string comparison treats as equal to "". With
            ' lcWhere "(b=1)" and cWhere "(a = 5)" the result is " WHERE ((b=1) AND (a = 5))".
            If lcWhere <> "" Then
                cSelect = cSelect & " WHERE (" & lcWhere & " AND " & cWhere + ")"
            Else
                cSelect = cSelect & " WHERE ( " & cWhere & " )"
            End If
            ' The ORDER BY cut off earlier goes back after the new WHERE clause, where SQL
            ' requires it.
            If Not cSort = "" Then cSelect = cSelect & " " & cSort

            ' Written only when at least one condition was built; with no entries CurrReportSQL
            ' keeps its current text.
            CurrReportSQL = cSelect
        End If

    End Sub

    ''' <summary>
    ''' Parses first so the SQL dialog shows the current selection. CurrFilterClose is reset before
    ''' the dialog opens, and if it is True when the dialog returns, this form closes too.
    ''' </summary>
    Private Sub ShowSQL_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowSQL_PB.Click
        ParseSQL()
        CurrFilterClose = False
        ShowSQLForm.ShowDialog()
        If CurrFilterClose Then Me.Close()

    End Sub
End Class
