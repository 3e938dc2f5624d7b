Imports Microsoft.Reporting.WinForms

''' <summary>
''' Builds a "GroupFeeds" table by hand, with one row per ProFeedID entry in the group's feed
''' totals. Each row pairs the feed's name with the dry-matter, as-fed and cost figures stored at
''' the same index.
''' </summary>
Public Class frmReportTestGroupFeeds

    ' Shows the feeds of the current cattle group, totalled over its periods (clsGroupFeeds).
    Private Sub frmReportTestGroupFeeds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CG As clsCattleGroup = ReportCattleGroup()
        Dim Table As New DataTable("GroupFeeds")
        Table.Columns.Add("Feed", GetType(String))
        Table.Columns.Add("DMFedPerGrp", GetType(Single))
        Table.Columns.Add("AsFedPerGrp", GetType(Single))
        Table.Columns.Add("CostPerGrp", GetType(Single))
        ' With no group, or a group with no periods, the title is unchanged and an empty table
        ' with the same columns is still bound.
        If CG IsNot Nothing AndAlso CG.Periods.Count > 0 Then
            Me.Text = Me.Text & " - " & CG.GroupName
            Dim Totals As clsGroupFeeds = CG.GroupFeedTotals
            For i As Integer = 0 To Totals.ProFeedID.Count - 1
                Table.Rows.Add(GetFeedNameFromProFeedID(Totals.ProFeedID(i)), Totals.DMFedPerGrp(i), Totals.AsFedPerGrp(i), Totals.CostPerGrp(i))
            Next
        End If
        Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("GroupFeeds", Table))
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
