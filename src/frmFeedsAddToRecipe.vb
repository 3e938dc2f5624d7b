Public Class frmFeedsAddToRecipe

   ''' <summary>
   ''' One Farms Feeds
   ''' </summary>
   Public FarmFds As New List(Of clsFeed)
   ''' <summary>
   ''' One Recipes Feeds
   ''' </summary>
   Public RecipeFds As New List(Of clsFeed)
   ''' <summary>
   ''' One Recipes Unfed Feeds
   ''' </summary>
   Public RecipeUnFed_Fds As New List(Of clsFeed)
   ''' <summary>
   ''' IDs of the Feeds to add to the Recipe
   ''' </summary>
   Public FeedIDs_Added As New List(Of String)
   ''' <summary>
   ''' Feeds Added to the Recipe
   ''' </summary>
   Public FeedsAdded As New List(Of clsFeed)

   Private Sub frmFeedsAddToRecipe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Me.Font = My.Settings.ProgramFont
      Call SetupChkdListBoxFeedsToAdd()
   End Sub

   Private Sub SetupChkdListBoxFeedsToAdd()
      ChkdListBoxFeedsToAdd.Items.Clear()
      ' Names are added in list order, so checkbox index i matches RecipeUnFed_Fds(i) when OK is
      ' clicked.
      For Each Fd As clsFeed In RecipeUnFed_Fds
         ChkdListBoxFeedsToAdd.Items.Add(Fd.Name)
      Next
   End Sub

   Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
      For i As Integer = 0 To ChkdListBoxFeedsToAdd.Items.Count - 1
         ChkdListBoxFeedsToAdd.SetItemChecked(i, True)
      Next

   End Sub

   Private Sub btnClearAll_Click(sender As Object, e As EventArgs) Handles btnClearAll.Click
      For i As Integer = 0 To ChkdListBoxFeedsToAdd.Items.Count - 1
         ChkdListBoxFeedsToAdd.SetItemChecked(i, False)
      Next

   End Sub

   Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
      Me.Close()
   End Sub

   Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

      ' With nothing checked, FeedsAdded stays empty and AddFeeds is still called with it.
      For i As Integer = 0 To ChkdListBoxFeedsToAdd.Items.Count - 1
         If ChkdListBoxFeedsToAdd.GetItemChecked(i) Then
            FeedsAdded.Add(RecipeUnFed_Fds(i))
         End If
      Next

      ' If AddFeeds throws, the error is shown and the cattle-group form is still alerted before
      ' the dialog closes.
      Try
         Call FormRecipe.AddFeeds(FeedsAdded)
         Call AlertRelatedFormsOfChange(RefreshWhat.ReLoad)
      Catch ex As Exception
         Call AlertRelatedFormsOfChange(RefreshWhat.ReLoad)
         MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try

      Call Me.Close()
   End Sub

   ''' <summary>
   ''' Alert other forms of any feed changes.  Compare its Refresh Level to the Cattle Groups form's level.  If
   ''' RefrshWhat is higher, bump up that form's level.
   ''' </summary>
   ''' <param name="RefrshWhat">Caller's refresh level</param>
   Private Sub AlertRelatedFormsOfChange(ByVal RefrshWhat As RefreshWhat)

      If Not IsNothing(FormCattleGroups) Then
         ' The level is only ever raised here, so a higher refresh already pending on the Cattle
         ' Groups form is kept.
         If RefrshWhat > FormCattleGroups.RefreshWht Then
            FormCattleGroups.RefreshWht = RefrshWhat
         End If
      End If

   End Sub


End Class
