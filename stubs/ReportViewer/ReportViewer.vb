' Stand-in for the report viewer control (Microsoft.Reporting.WinForms), which no registry serves
' here: a renderer is not rebuilt. RefreshReport shows plainly what the report was given: the
' report file, its SelectionString parameter and the data source's rows in a grid, or says that
' the data source's name is not a DataSet of the .rdlc at ReportPath.
Imports System.Windows.Forms

Public Enum ProcessingMode
    Local = 0
    Remote = 1
End Enum

Public Class ReportDataSource
    Public Property Name As String
    Public Property Value As Object
    Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
        Me.Name = name
        Me.Value = dataSourceValue
    End Sub
End Class

Public Class ReportParameter
    Public Property Name As String
    Public Property Values As New List(Of String)
    Public Property Visible As Boolean
    Public Sub New(ByVal name As String, ByVal value As String, ByVal visible As Boolean)
        Me.Name = name
        Values.Add(value)
        Me.Visible = visible
    End Sub
End Class

Public Class LocalReport
    Public Property ReportPath As String
    Public Property ReportEmbeddedResource As String
    Public ReadOnly Property DataSources As New List(Of ReportDataSource)
    Friend ReadOnly Parameters As New Dictionary(Of String, ReportParameter)

    Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
        For Each p As ReportParameter In parameters
            Me.Parameters(p.Name) = p
        Next
    End Sub

    ''' <summary>The DataSet names that the report definition at ReportPath declares.</summary>
    Friend Function DataSetNames() As List(Of String)
        Dim names As New List(Of String)
        For Each node As Xml.Linq.XElement In Xml.Linq.XDocument.Load(ReportPath).Descendants()
            If node.Name.LocalName = "DataSet" AndAlso node.Attribute("Name") IsNot Nothing Then names.Add(node.Attribute("Name").Value)
        Next
        Return names
    End Function
End Class

Public Class ReportViewer
    Inherits UserControl
    Public Property ProcessingMode As ProcessingMode
    Public ReadOnly Property LocalReport As New LocalReport
    Private ReadOnly Header As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Name = "Header"}
    Private ReadOnly Rows As New DataGridView With {.Dock = DockStyle.Fill, .Name = "Rows", .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Controls.Add(Rows)
        Controls.Add(Header)
    End Sub

    Public Sub RefreshReport()
        Dim text As New Text.StringBuilder("Report: " & IO.Path.GetFileName(LocalReport.ReportPath))
        Dim selection As ReportParameter = Nothing
        If LocalReport.Parameters.TryGetValue("SelectionString", selection) Then text.AppendLine().Append("Selection: " & selection.Values(0))
        Rows.DataSource = Nothing
        Dim declared As List(Of String) = LocalReport.DataSetNames()
        For Each source As ReportDataSource In LocalReport.DataSources
            If declared.Contains(source.Name) Then
                Rows.DataSource = source.Value
            Else
                text.AppendLine().Append("The data source " & source.Name & " is not a DataSet of this report (" & String.Join(", ", declared) & ").")
            End If
        Next
        Header.Text = text.ToString()
    End Sub
End Class
