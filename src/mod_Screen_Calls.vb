Module mod_Screen_Calls

    ''' <summary>
    ''' Opens the screen picked in My.Settings.Default_Opening_Screen, the index into the
    ''' settings form's cboDefaultOpeningScreen list. 0 (None) and unknown values open nothing.
    ''' </summary>
    Public Sub Show_Default_Opening_Screen()
        Dim FormTypes() As String = {"", "frmFeedlot", "frmEconomics", "frmMonthlyEnv", "frmFeeds", "frmRecipe", "frmCattleGroups", "frmSimulation", "frmDaySteps"}
        Dim Index As Integer = My.Settings.Default_Opening_Screen
        If Index > 0 AndAlso Index < FormTypes.Length Then OpenFormOfSpecifiedType(FormTypes(Index))
    End Sub

End Module
