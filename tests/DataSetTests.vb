''' <summary>
''' Checks that a new feedlot DataSet links Environment to its settings through EnvName and has
''' GroupName in CattleGroups, then constructs the Recipes screen.
''' </summary>
Public Class DataSetTests

    <Fact>
    Public Sub FeedlotDataSetBuildsItsTablesAndRelationsAndTheRecipesScreenConstructs()
        Dim Feedlot As New _JALNENEX_FeedlotDataSet()
        Assert.Equal("EnvName", Feedlot.Relations("EnvironmentSettings").ParentColumns(0).ColumnName)
        Assert.Same(Feedlot.Tables("Environment"), Feedlot.Relations("EnvironmentSettings").ParentTable)
        Assert.Contains(Feedlot.Tables("CattleGroups").Columns.Cast(Of System.Data.DataColumn)(), Function(c) c.ColumnName = "GroupName")

        ' The screen's designer builds its own DataSet, TableAdapters and bindings.
        Dim Screen As New frmRecipes()
        ' Disposed without being shown; constructing it without an exception is the only check.
        Screen.Dispose()
    End Sub

End Class
