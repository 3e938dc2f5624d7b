Imports Microsoft.Reporting.WinForms

''' <summary>
''' Builds the report from two data sources: a one-row "CattleGroup" table holding the group that
''' ReportCattleGroup returns, and a "Periods" table built from that group's period list.
''' ReportTable projects each list onto the named property columns.
''' </summary>
Public Class frmReportTestGroupAndPeriods

    ' Shows the current cattle group and, below it, one row per period.
    Private Sub frmReportTestGroupAndPeriods_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CG As clsCattleGroup = ReportCattleGroup()
        Dim Groups As New List(Of clsCattleGroup)
        ' A missing group leaves both sources empty, but both are still added, so the report is
        ' still bound and refreshed.
        If CG IsNot Nothing Then Groups.Add(CG)
        With Me.ReportViewer1.LocalReport.DataSources
            .Add(New ReportDataSource("CattleGroup", ReportTable("CattleGroup", Groups,
                "GroupName", "GroupArrivalDate", "Sex", "BreedType", "NumAnimalsPurchased", "PurchaseInWeight",
                "CalcTtlDaysInPeriods", "CalcOverallADG", "CalcTtlFeedCost")))
            .Add(New ReportDataSource("Periods", ReportTable("Periods", If(CG Is Nothing, New List(Of clsPeriods), CG.Periods),
                "PeriodName", "PeriodStartDate", "PeriodEndDate", "PeriodDays", "PeriodRecipeName", "PeriodStartNumAnimals",
                "PeriodEndNumAnimals", "PeriodInWeight", "PeriodOutWeight", "PeriodUsedADG", "PeriodUsedDMI")))
        End With
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
