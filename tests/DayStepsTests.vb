''' <summary>
''' The Day Steps screen, shown over a feedlot the test makes.
''' </summary>
Public Class DayStepsTests

    ''' <summary>
    ''' After another group is chosen, Export Day Steps offers a file named after that group, and a
    ''' reload keeps it.
    ''' </summary>
    <Fact>
    Public Sub TheExportIsNamedAfterTheGroupShown()
        Using F As New ScreenFeedlot(), Screen As New frmDaySteps()
            F.Show(Screen)
            Dim Other As clsCattleGroup = CattleGroups.First(Function(g) g.GroupID <> Screen.comboCattleGroup.SelectedValue)
            Quietly(Sub() Screen.comboCattleGroup.SelectedValue = Other.GroupID)

            Dim Asked As String = Answering(AddressOf Screen.btnExportDaySteps.PerformClick, "No").Single()

            Assert.Contains("\" & Other.GroupName & " - Day Steps (", Asked)

            ' A reload that another screen asks for keeps the group shown.
            Screen.RefreshWht = RefreshWhat.ReLoad
            Quietly(Sub() RunPrivate(Screen, "frmDaySteps_Enter", Screen, EventArgs.Empty))
            Assert.Equal(Other.GroupID, Screen.comboCattleGroup.SelectedValue)
        End Using
    End Sub

End Class
