''' <summary>
''' On load, fills the dataset's CattleGroups table from the database, then refreshes the report
''' viewer.
''' </summary>
Public Class frmReportTest1

    Private Sub frmReportTest1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CattleGroupsTableAdapter.Fill(Me._JALNENEX_FeedlotDataSet.CattleGroups)
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
