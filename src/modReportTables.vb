''' <summary>
''' Builds the tables that the DEVELOPER-menu report screens hand to their ReportViewer.
''' </summary>
Module modReportTables

    ''' <summary>
    ''' One row per item and one column per named property, each value read with CallByName.
    ''' </summary>
    Public Function ReportTable(ByVal TableName As String, ByVal Items As IEnumerable, ByVal ParamArray PropNames() As String) As DataTable
        Dim Table As New DataTable(TableName)
        For Each PropName As String In PropNames
            Table.Columns.Add(PropName, GetType(Object))
        Next
        For Each Item As Object In Items
            Table.Rows.Add(PropNames.Select(Function(PropName) CallByName(Item, PropName, CallType.Get)).ToArray())
        Next
        Return Table
    End Function

    ''' <summary>
    ''' The open feedlot's current cattle group (My.Settings.CurrentCattleGroupID, else the newest),
    ''' calculated in the program mode; Nothing when the feedlot has no groups.
    ''' </summary>
    Public Function ReportCattleGroup() As clsCattleGroup
        Dim Groups As List(Of clsCattleGroup) = FillCattleGroups(0, "", DefaultDate, True, DBSortOrder.DateDescending)
        Dim CG As clsCattleGroup = Groups.Find(Function(x) x.GroupID = My.Settings.CurrentCattleGroupID)
        If CG Is Nothing Then CG = Groups.FirstOrDefault()
        If CG Is Nothing OrElse CG.Periods.Count = 0 Then Return CG
        CG.ProgramMode = If(String.IsNullOrEmpty(My.Settings.ProgramMode), "Accounting", My.Settings.ProgramMode)
        CalculateAcctOrProj(CG)
        Return CG
    End Function

End Module
