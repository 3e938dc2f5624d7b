Imports Microsoft.Reporting.WinForms

Public Class frmReportTestFeed

    ' Shows one feed of the open feedlot: the current feed (My.Settings.CurrentFeedID), else the
    ' first feed by name.
    Private Sub frmReportTestFeed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Fds As List(Of clsFeed) = FillFeeds(My.Settings.CurrentFeedID, "", "", "", "", 0, "", "GetOneFeed")
        If Fds.Count = 0 Then Fds = FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", DBSortOrder.NameAscending).Take(1).ToList()
        Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Feed", ReportTable("Feed", Fds,
            "FeedID", "Name", "Source", "SourceID", "Mill_ID", "FeedType", "WorkingPrice", "DM", "TDN", "NEm", "NEg",
            "CP", "NDF", "EE", "Ca", "P", "LastUpdateDate", "Notes")))
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
