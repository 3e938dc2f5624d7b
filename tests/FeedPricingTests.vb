''' <summary>
''' The Feed Pricing regression (clsFeedPricing) against a fit of the same numbers worked out
''' independently, in exact rational arithmetic on the same single-precision inputs.
''' </summary>
Public Class FeedPricingTests

    <Fact>
    Public Sub RegressionOfDMPriceOnCPAndNDFMatchesIndependentFit()
        ' As-fed price, DM, CP, NDF for seven grains. The fourth is left out of the analysis.
        Dim Data As Single(,) = {{210, 88, 9.0, 10.0}, {245, 89, 10.5, 12.0}, {190, 87, 8.5, 9.0}, {400, 90, 11.0, 11.0},
                                 {300, 90, 14.0, 20.0}, {260, 91, 12.0, 15.5}, {230, 86, 9.8, 18.0}}
        Dim Fds As New List(Of clsFeed)
        For i As Integer = 0 To 6
            Dim Fd As New clsFeed("Grain " & i, "TESTER", CStr(i), "TESTMILL")
            Fd.FeedType = "Grain"
            Fd.WorkingPrice = Data(i, 0) : Fd.DM = Data(i, 1) : Fd.CP = Data(i, 2) : Fd.NDF = Data(i, 3)
            Fds.Add(Fd)
        Next
        Dim Selected As Boolean() = {True, True, True, False, True, True, True}

        ' Built as btnAnalyzeFeeds_Click builds it (frmFeedPricing.FeedAnalysis.vb).
        Dim FP As New clsFeedPricing(Fds, "WorkingPrice_DM", New List(Of String) From {"CP", "NDF"}, Selected)

        Assert.False(FP.RegressionFailed)
        Assert.Equal(6, FP.Observations)
        Assert.Equal(79.3023402724733, FP.Parameters(0), 6)      ' intercept
        Assert.Equal(14.941036727194573, FP.Parameters(1), 6)    ' per unit of CP
        Assert.Equal(2.2455073842115687, FP.Parameters(2), 6)    ' per unit of NDF
        Assert.Equal(0.9647126125451709, FP.RSquared, 9)
        ' The fifth feed, after the one left out: predicted and actual as-fed prices.
        Assert.Equal(300.04830192368587, FP.PredictedDepValuesAF(4), 6)
        Assert.Equal(300.0, FP.SuppliedDepValuesAF(4), 4)
        ' The standard error: the squared residuals over the 6 feeds less the 3 fitted parameters.
        Assert.Equal(Math.Sqrt(FP.PredMinusSuppDepValuesDM.Sum(Function(d) d * d) / 3), FP.StandardError, 9)
    End Sub

    ''' <summary>
    ''' Five Energy feeds in the file, CP the nutrient, and the screen opened on them as Tools ›
    ''' Feed Pricing Analysis opens it.
    ''' </summary>
    Private Shared Function OpenScreenOnFiveFeeds() As frmFeedPricing
        FormMain = New frmMain()
        ProgramSettings.frmFeedPricingSelectedFeedTypes = New Specialized.StringCollection From {"Energy"}
        ProgramSettings.frmFeedPricingSelectedNutrients = New Specialized.StringCollection From {"CP"}
        For i As Integer = 0 To 4
            Dim Fd As New clsFeed("Grain " & i, "TESTER", CStr(i), GetProMill_ID())
            Fd.FeedType = "Energy" : Fd.DM = 88 : Fd.CP = 8 + i : Fd.WorkingPrice = 200 + 20 * i + 7 * (i Mod 2)
            DBAddFeed(Fd)
        Next
        Dim Screen As New frmFeedPricing()
        Screen.Show()
        Return Screen
    End Function

    <Fact>
    Public Sub RemovingAFeedDropsTheAnalysisAndAReloadAfterANewOneShowsNoOldFigures()
        Using Kept As New KeptSettings(), DB As New TestFeedlot(), Screen As frmFeedPricing = OpenScreenOnFiveFeeds()
            Dim Predicted As Integer = Screen.fpsvFeeds.Columns.Cast(Of FarPoint.Win.Spread.Column)().First(Function(c) CStr(c.Tag) = "PredictedValue").Index
            Screen.btnAnalyzeFeeds.PerformClick()
            Assert.Equal("5", Screen.txtObservations.Text)

            ' X on the second row: the fit of five feeds is not shown for the four left.
            RunPrivate(Screen, "HandleRemoveFeed", 1)
            Assert.Equal(4, Screen.fpsvFeeds.RowCount)
            Assert.Equal("", Screen.txtRSquared.Text)
            Assert.All(Enumerable.Range(0, 4), Sub(r) Assert.Null(Screen.fpsvFeeds.Cells(r, Predicted).Value))

            ' Analyze the four, then a feed edited elsewhere makes the screen reload all five.
            Screen.btnAnalyzeFeeds.PerformClick()
            Assert.Equal("4", Screen.txtObservations.Text)
            Screen.RefreshWht = RefreshWhat.ReLoad
            RunPrivate(Screen, "frmFeedPricing_Enter", Screen, EventArgs.Empty)
            Assert.Equal(5, Screen.fpsvFeeds.RowCount)
            Assert.Equal("", Screen.txtObservations.Text)
            Assert.All(Enumerable.Range(0, 5), Sub(r) Assert.Null(Screen.fpsvFeeds.Cells(r, Predicted).Value))
        End Using
    End Sub

    <Fact>
    Public Sub NotesWithAnApostropheAreStoredAsTyped()
        Using Kept As New KeptSettings(), DB As New TestFeedlot(), Screen As frmFeedPricing = OpenScreenOnFiveFeeds()
            Screen.txtNotes.Text = "O'Neil's corn"
            Screen.txtNotes.Modified = True
            RunPrivate(Screen, "txtNotes_Leave", Screen.txtNotes, EventArgs.Empty)
            Assert.Contains(FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", DBSortOrder.NameAscending), Function(f) f.Notes = "O'Neil's corn")
        End Using
    End Sub

End Class
