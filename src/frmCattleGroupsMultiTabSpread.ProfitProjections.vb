' Rebuilds profit projections from saved user settings plus a key ingredient feed, and builds a
' Spread combo-box cell type listing feed IDs. ReCalcProfitProjections finds a key ingredient
' through a chain of fallbacks, copies the saved price medians and increments onto the passed
' object, then runs its projections.
Imports JALNENEX.Feedlot.modMain
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits Form

    Public Sub ReCalcProfitProjections(ByRef PP As clsProfitProjections)
        ProfitProjections = New clsProfitProjections(CurrentCG, "", #1/1/1900#)
        ' Looks up the single feed whose ID is saved in settings; only when this returns Nothing
        ' are all feeds loaded instead.
        Dim KeyIngreds As List(Of clsFeed) = modMain.FillFeeds(My.Settings.ProfitProjKeyIngredFLFeedID, "", "", "", "", 0L, "", "GetOneFeed", modEnums.DBSortOrder.None)
        Dim KeyIngred As clsFeed
        If IsNothing(KeyIngreds) Then
            KeyIngreds = modMain.FillFeeds(0L, "", "", "", "", 0L, "", "GetAllFeeds", modEnums.DBSortOrder.None)
            If IsNothing(KeyIngreds) Then
                ' When no feeds can be loaded at all, a placeholder "Empty Feed" priced at 100 is
                ' used so projections still have a key ingredient.
                KeyIngreds = New List(Of clsFeed)
                KeyIngred = New clsFeed("Empty Feed")
                KeyIngred.Name = "Empty Feed"
                KeyIngred.SourceID = "000000"
                KeyIngred.Source = "JALNENEX"
                KeyIngred.WorkingPrice = 100
                KeyIngreds.Add(KeyIngred)
            Else
                If KeyIngreds.Count <= 0 Then
                    KeyIngred = New clsFeed("Empty Feed")
                    KeyIngred.Name = "Empty Feed"
                    KeyIngred.SourceID = "000000"
                    KeyIngred.Source = "JALNENEX"
                    KeyIngred.WorkingPrice = 100
                    KeyIngreds.Add(KeyIngred)
                End If
            End If
        Else
            ' An empty result gets the same placeholder, which guarantees the First call below
            ' never runs on an empty list.
            If KeyIngreds.Count <= 0 Then
                KeyIngred = New clsFeed("Empty Feed")
                KeyIngred.Name = "Empty Feed"
                KeyIngred.SourceID = "000000"
                KeyIngred.Source = "JALNENEX"
                KeyIngred.WorkingPrice = 100
                KeyIngreds.Add(KeyIngred)
            End If
        End If
        ' When all feeds were loaded, whichever comes first in the unsorted result becomes the key
        ' ingredient.
        KeyIngred = KeyIngreds.First
        PP.KeyIngred = KeyIngred
        PP.ProfitProjName = My.Settings.ProfitProjName
        PP.ProfitProjDate = My.Settings.ProfitProjDate
        PP.ProfitProjNotes = My.Settings.ProfitProjNotes
        PP.KeyIngredPriceMedian = My.Settings.ProfitProjKeyIngredPriceMedian
        PP.KeyIngredPriceInc = My.Settings.ProfitProjKeyIngredPriceInc
        PP.PurchPriceMedian = My.Settings.ProfitProjPurchPriceMedian
        PP.PurchPriceInc = My.Settings.ProfitProjPurchPriceInc
        PP.SalePriceMedian = My.Settings.ProfitProjSalePriceMedian
        PP.SalePriceInc = My.Settings.ProfitProjSalePriceInc
        ' Runs only after every median and increment is set, so projections use the current
        ' settings.
        PP.RunProjections()
    End Sub


    Public Function CreateGroupFeedsComboCT(ProFeedIDs As List(Of String)) As ComboBoxCellType
        Dim ReturnValue As New ComboBoxCellType
        ' Sized to the ID count; an empty list yields a zero-length array and a combo with no
        ' items.
        Dim FeedNames(ProFeedIDs.Count - 1) As String
        ' Starts at -1 so the first increment writes index 0.
        Dim i As Integer = -1

        For Each FeedID As String In ProFeedIDs
            i += 1
            FeedNames(i) = FeedID
        Next
        ReturnValue.Items = FeedNames
        CreateGroupFeedsComboCT = ReturnValue
    End Function
End Class
