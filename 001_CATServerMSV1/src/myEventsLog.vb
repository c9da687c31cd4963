''' <summary>
''' Lists a log view (QEventsLog here; myLogonsLog sets QLogons) with the filter form's Locate.
''' </summary>
Public Class myEventsLog
    ''' <summary>
    ''' These three are Protected so a subclass can replace them in its constructor. They must be
    ''' set before Load, because Load builds BasicSelection from SelectionTable.
    ''' </summary>
    Protected SelectionTable As String = "QEventsLog"
    Protected SelectionFields As String = "Date,LoginName,FullName,EventID,Description,Comment,"
    Protected SelectionLists As String = "Description,Comment,"
    Private BasicSelection As String

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        ' Keeps the grid 30 pixels narrower than the form and ends it 20 pixels above the form's
        ' bottom edge.
        LogView1.Size = New Size(Me.Size.Width - 30, Me.Size.Height - LogView1.Top - 20)
        MyBase.OnResize(e)
    End Sub

    Private Sub myEventsLog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        BasicSelection = "SELECT * FROM " & SelectionTable
        ResetSelection()
    End Sub

    Public Sub LocateEvent()
        Dim DataForm As New DataFilterForm
        CurrSelectionTable = SelectionTable
        CurrSelectionFields = SelectionFields
        CurrSelectionCombos = ""
        CurrSelectionLists = SelectionLists
        DataForm.ShowDialog()
        ' CurrSelectionTable is set again after the dialog closes, in case the dialog changed that
        ' shared value. The grid then reloads from whatever CurrReportSQL the dialog left.
        CurrSelectionTable = SelectionTable
        RefreshDataGridView(LogView1, DefDSN, CurrReportSQL)
    End Sub

    Public Sub ResetSelection()
        CurrReportSQL = BasicSelection
        CurrSelectionTable = SelectionTable
        RefreshDataGridView(LogView1, DefDSN, CurrReportSQL)
    End Sub

    Private Sub LogView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles LogView1.ColumnWidthChanged
        ' Widths are saved under SelectionTable, so each log keeps its own column layout.
        SaveColWidth(SelectionTable, e.Column.Name, e.Column.Width)
    End Sub
End Class
