Partial Public Class frmFeedPricing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads each feed row's SelectFeed check box into SelectedFeeds, parallel to CurrentFeeds.
    ''' Sorting moves the rows, so each row's feed is found by its row Tag (the feed ID).
    ''' </summary>
    Private Sub BuildSelectedFeeds()
        Dim i As Integer

        ReDim SelectedFeeds(CurrentFeeds.Count - 1)
        For r As Integer = FeedRowsStart To FeedRowsStart + CurrentFeeds.Count - 1
            i = GetFeedsIndex(CurrentFeeds, fpsvFeeds.Rows(r).Tag)
            If i >= 0 Then SelectedFeeds(i) = CBool(fpsvFeeds.Cells(r, SelectFeedCol).Value)
        Next r

    End Sub

    ''' <summary>
    ''' A click on a grid button raises both CellClick and ButtonClicked; HandleButtonClicked acts
    ''' on the first and sets ButtonsAlreadyHandled. Once the grid repaints, the next click acts.
    ''' </summary>
    Private Sub fpsFeeds_Paint(sender As Object, e As PaintEventArgs) Handles fpsFeeds.Paint
        ButtonsAlreadyHandled = False
    End Sub

End Class
