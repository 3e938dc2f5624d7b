' Stand-in for Microsoft.Reporting.WinForms (Microsoft Report Viewer), written from this program's calls
' (frmReportTest1 and the DEVELOPER-menu report screens): a ReportViewer control whose LocalReport holds
' named data sources. RefreshReport shows the rows of each data source as a plain read-only table; the
' RDLC layout named by ReportEmbeddedResource is not rendered.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String
        ''' <summary>The rows: a DataTable, DataView, BindingSource or any list/enumeration of objects.</summary>
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New ReportDataSourceCollection
    End Class

    Public Class ReportViewer
        Inherits Control

        Public ReadOnly Property LocalReport As New LocalReport
        Private ReadOnly Body As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1}

        Public Sub New()
            Controls.Add(Body)
        End Sub

        ''' <summary>Shows one grid per data source, in the order they were added.</summary>
        Public Sub RefreshReport()
            Body.SuspendLayout()
            For Each c In Body.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            Body.Controls.Clear()
            Body.RowStyles.Clear()
            Body.RowCount = Math.Max(1, LocalReport.DataSources.Count)
            For Each ds In LocalReport.DataSources
                Dim rows = ds.Value
                ' A grid binds to lists and list sources only; other enumerations are copied to a list.
                If TypeOf rows Is IEnumerable AndAlso Not TypeOf rows Is IList AndAlso Not TypeOf rows Is IListSource Then
                    rows = New ArrayList(CType(rows, IEnumerable).Cast(Of Object)().ToArray())
                End If
                Body.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
                Dim grid As New DataGridView With {.Name = ds.Name, .Dock = DockStyle.Fill, .ReadOnly = True,
                    .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                    .BackgroundColor = SystemColors.Window, .DataSource = rows}
                AddHandler grid.DataBindingComplete, Sub() grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
                Body.Controls.Add(grid)
            Next
            Body.ResumeLayout()
        End Sub
    End Class

End Namespace
