''' <summary>
''' The Edit Feed dialog (frmEditFeed) on a feed of a feedlot file the test makes, opened as the
''' Feeds screen's Edit button opens it (CurFeed set first).
''' </summary>
Public Class EditFeedTests

    <Fact>
    Public Sub AnOutOfRangeValueIsRefusedAndOKWritesTheEdit()
        Dim OldFeed As clsFeed = CurFeed
        Try
            Using Kept As New KeptSettings(), DB As New TestFeedlot()
                FormMain = New frmMain()
                CurFeed = New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID())
                CurFeed.CP = 9 : CurFeed.NDF = 10
                DBAddFeed(CurFeed)
                Using Screen As New frmEditFeed()
                    Screen.Show()
                    Dim Sheet = Screen.fpFeed.ActiveSheet
                    Dim Row = Function(Tag As String) Sheet.Rows.Cast(Of FarPoint.Win.Spread.Row)().First(Function(r) CStr(r.Tag) = Tag).Index

                    ' Column 2 is the editable one; NDF above 100 %DM is refused with clsFeed's message.
                    Sheet.Cells(Row("NDF"), 2).Value = 150
                    Assert.Equal("Invalid NDF Value", Screen.Input_Check(Sheet.Cells(Row("NDF"), 2)))
                    Sheet.Cells(Row("CP"), 2).Value = 20
                    Assert.Equal("OK", Screen.Input_Check(Sheet.Cells(Row("CP"), 2)))
                    Screen.btnOK.PerformClick()
                End Using

                Dim Stored As clsFeed = FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", DBSortOrder.NameAscending).Single()
                Assert.Equal(20.0!, Stored.CP)
                Assert.Equal(10.0!, Stored.NDF)
            End Using
        Finally
            CurFeed = OldFeed
        End Try
    End Sub

End Class
