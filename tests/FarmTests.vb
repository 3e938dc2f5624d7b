''' <summary>
''' The Feedlot screen (frmFarm) on a copy of the empty-feedlot template: what is typed into its
''' grid and its notes box is written to the Feedlot table.
''' </summary>
Public Class FarmTests

    <Fact>
    Public Sub GridAndNotesEditsReachTheFeedlotTable()
        Using New TestFeedlot()
            FormMain = New frmMain()
            Try
                DBAddFeedlot("North Pens", Today, New clsFarm("North Pens", Today))
                ' The screen View › Feedlot opens, shown on its own: a child of the main window
                ' loads only once that window is shown.
                FormFeedlot = New frmFarm()
                FormFeedlot.Show()
                Dim Sheet As FarPoint.Win.Spread.SheetView = FormFeedlot.fpsvFeedlot

                ' An owner typed into its row of the grid.
                Dim Row As Integer = Sheet.Rows.First(Function(r) CStr(r.Tag) = "OwnerName").Index
                Sheet.Cells(Row, 0).Value = "J. Smith"
                FormFeedlot.FeedlotDataChanged(Row, 0)
                ' Notes typed into the box, saved when it loses the focus.
                FormFeedlot.txtNotes.Text = "Pens 4 to 9 reseeded"
                FormFeedlot.txtNotes.Modified = True
                GetType(Windows.Forms.Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(FormFeedlot.txtNotes, {EventArgs.Empty})

                Dim Stored As clsFarm = FillFeedlots("", True).Single()
                Assert.Equal("J. Smith", Stored.OwnerName)
                Assert.Equal("Pens 4 to 9 reseeded", Stored.Comments)
            Finally
                FormFeedlot?.Dispose()
                FormFeedlot = Nothing
                FormMain.Dispose()
                FormMain = Nothing
            End Try
        End Using
    End Sub

End Class
