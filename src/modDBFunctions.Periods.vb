' Adds, finds and deletes rows of the SQLite Periods table, and looks up the IDs of Economics and
' Feedlot rows. Each routine first calls OpenSQLConnectionWithPW, then builds its SQL as one
' concatenated string, passing text through SQLStr and dates through SQLDateStr or SQLDateTimeStr,
' and runs it on the shared SQLConn. Rows are identified by group name, group arrival date and
' period name, with the period start date added when a clsPeriods object is passed, rather than by
' a stored ID. DBAddPeriod depends on DBGetPeriodID to read back the key of the row it just
' inserted. Caught failures are shown in a MessageBox built from RM strings, and the method then
' returns instead of rethrowing.
Imports System.Globalization
Imports System.Data.SQLite
Imports System.Data.OleDb

Partial Module modDBFunctions

    ''' <summary>
    ''' Without Period, only the group's identity, the period name and the start date are written.
    ''' With Period, every listed field comes from the object, so the PeriodName and PeriodStartDate
    ''' arguments are not used for the insert, and the new row's ID is written back into
    ''' Period.PeriodID.
    ''' </summary>
    Public Sub DBAddPeriod(PeriodName As String, PeriodStartDate As Date, CattleGroup As clsCattleGroup, Optional ByRef Period As clsPeriods = Nothing)
        Dim Query As String
        Dim CmtAddPeriodSQL As SQLiteCommand
        Dim sqlNow As String = SQLDateTimeStr(Now)
        Dim PeriodUsedADG As Single, PeriodUsedDMI As Single
        Dim PeriodID As Long

        OpenSQLConnectionWithPW("", "")
        ' Columns not named in this short INSERT get the table's default values, or NULL.
        If IsNothing(Period) Then
            Query = "INSERT INTO Periods ( GroupID, GroupName, GroupArrivalDate, PeriodName, PeriodStartDate ) VALUES ( " &
                        CattleGroup.GroupID & ", " &
                        "'" & SQLStr(CattleGroup.GroupName) & "', " &
                        "'" & SQLDateStr(CattleGroup.GroupArrivalDate) & "', " &
                        "'" & SQLStr(PeriodName) & "', " &
                        "'" & SQLDateStr(PeriodStartDate) & "'" &
                        " );"
        Else
            With Period
                ' An empty, Nothing or "Accounting" group mode gives "Accounting"; any other text,
                ' including a misspelling, gives "Projection". Nothing compares as an empty string
                ' in VB, so Nothing does not throw here. The mode is set on the Period object only
                ' and is not one of the inserted columns.
                If String.IsNullOrEmpty(CattleGroup.ProgramMode) Or CattleGroup.ProgramMode = "Accounting" Then
                    .ProgramMode = "Accounting"
                Else
                    .ProgramMode = "Projection"
                End If
                PeriodUsedADG = .PeriodUsedADG
                PeriodUsedDMI = .PeriodUsedDMI
                ' Decimal values are written with InvariantCulture so the separator is always a
                ' period. In a locale that uses commas, 1.25 would otherwise become "1,25", which
                ' SQL reads as two separate values and which breaks the column count. CInt of the
                ' Boolean PeriodClosed gives -1 for True and 0 for False, so a closed period is
                ' stored as -1.
                Query = "INSERT INTO Periods ( GroupID, GroupName, GroupArrivalDate, PeriodName, PeriodStartDate, PeriodPen, PeriodDays, " &
                        "PeriodInWeight, PeriodInputtedADG, PeriodProjectedADG, " &
                        " PeriodUsedADG, PeriodDeathLossPerc, " &
                        "PeriodInputtedDMI, PeriodProjectedDMI, PeriodUsedDMI, PeriodAvgNEm, PeriodAvgNEg, PeriodStartNumAnimals, PeriodBCS9, " &
                        "PeriodManualDMIAdj, PeriodManualEnvAdj, PeriodClosed, PeriodClosedDate, " &
                        "PeriodTemperature, PeriodWindSpeed, PeriodMudDepth, PeriodCoatCondition, PeriodHairDepth, " &
                        "PeriodRecipeName, LastUpdateDate, Notes ) VALUES ( " &
                        CattleGroup.GroupID & ", '" &
                        SQLStr(CattleGroup.GroupName) & "', '" &
                        SQLDateStr(CattleGroup.GroupArrivalDate) & "', '" &
                        SQLStr(.PeriodName) & "', '" &
                        SQLDateStr(.PeriodStartDate) & "', '" &
                        SQLStr(.PeriodPen) & "', " &
                        .PeriodDays & ", " &
                        .PeriodInWeight.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodInputtedADG.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodProjectedADG.ToString(CultureInfo.InvariantCulture) & ", " &
                        PeriodUsedADG.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodDeathLossPerc.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodInputtedDMI.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodProjectedDMI.ToString(CultureInfo.InvariantCulture) & ", " &
                        PeriodUsedDMI.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodAvgNEm.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodAvgNEg.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodStartNumAnimals & ", " &
                        .PeriodBCS9.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodManualDMIAdj.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodManualEnvAdj.ToString(CultureInfo.InvariantCulture) & ", " &
                        CInt(.PeriodClosed) & ", '" &
                        SQLDateStr(.PeriodClosedDate) & "', " &
                        .PeriodTemperature.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodWindSpeed.ToString(CultureInfo.InvariantCulture) & ", " &
                        .PeriodMudDepth.ToString(CultureInfo.InvariantCulture) & ", " &
                        "'" & SQLStr(.PeriodCoatCondition) & "', " &
                        .PeriodHairDepth.ToString(CultureInfo.InvariantCulture) & ", " &
                        "'" & SQLStr(.PeriodRecipeName) & "', " &
                        "'" & SQLDateTimeStr(.LastUpdateDate) & "', " &
                        "'" & SQLStr(.Notes) & "' );"
            End With
        End If

        ' The command runs on the shared SQLConn that was opened at the start of the method.
        CmtAddPeriodSQL = New SQLiteCommand(Query, SQLConn)
        Try
            CmtAddPeriodSQL.ExecuteNonQuery()
        Catch ex As Exception
            ' The command is disposed here because a failed insert returns before the final
            ' Dispose.
            CmtAddPeriodSQL.Dispose()
            MessageBox.Show(RM.GetString("An error occurred when trying to add a Period to the database.") & vbCrLf & vbCrLf &
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                            RM.GetString("Please try again."), RM.GetString("Error Adding Period to Database"),
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End Try

        ' Reads the PeriodID of the new row back into the Period object.
        If Not IsNothing(Period) Then
            ' The new row is found again by group name, arrival date and period name, so the ID is
            ' -1 when no row matches. A failed insert above ends the method, so this lookup runs
            ' only after a successful insert.
            PeriodID = DBGetPeriodID(PeriodName, CattleGroup, Period)
            ' This writes the ID through the ByRef parameter, so the caller's object holds the new
            ' key, or -1 if the lookup failed.
            Period.PeriodID = PeriodID
        End If

        CmtAddPeriodSQL.Dispose()
    End Sub
    ''' <summary>
    ''' Returns -1 when nothing matches, because Rows(0) on an empty table throws and the error
    ''' handler returns the starting value after showing a message. When several rows match, the
    ''' first row returned wins. DBAddPeriod calls this with the same Period object, so both use the
    ''' same name and start date.
    ''' </summary>
    Public Function DBGetPeriodID(PeriodName As String, CattleGroup As clsCattleGroup, Optional ByRef Period As clsPeriods = Nothing) As Long
        Dim dtTemp As New DataTable
        Dim Query As String
        Dim da As SQLiteDataAdapter
        Dim PeriodID As Long = -1

        OpenSQLConnectionWithPW("", "")
        Try
            ' When Period is given, its PeriodName and PeriodStartDate are used and the PeriodName
            ' argument is ignored.
            ' date() reduces the stored arrival date to YYYY-MM-DD, so a stored time of day still
            ' matches. This requires SQLDateStr to produce that same form.
            Query = "SELECT PeriodID FROM Periods WHERE (GroupName='" & SQLStr(CattleGroup.GroupName) & "' AND date(GroupArrivalDate)='" & SQLDateStr(CattleGroup.GroupArrivalDate) & "' AND PeriodName='" & SQLStr(If(IsNothing(Period), PeriodName, Period.PeriodName)) & "'" & If(IsNothing(Period), "", " AND date(PeriodStartDate)='" & SQLDateStr(Period.PeriodStartDate) & "'") & ");"
            da = New SQLiteDataAdapter(Query, SQLConn)
            ' Using disposes the adapter even when Fill throws, so the error path needs no
            ' separate Dispose call.
            Using da
                da.Fill(dtTemp)
            End Using
            ' For example, a group with no period of the given name leaves dtTemp with zero rows.
            ' This line then throws, and the user sees the "Error Getting PeriodID" message
            ' instead of receiving a silent -1.
            PeriodID = dtTemp.Rows(0)("PeriodID")
        Catch ex As Exception
            MessageBox.Show(RM.GetString("An error occurred when trying to retrieve a PeriodID from the database.") & vbCrLf & vbCrLf &
                                        RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                                        RM.GetString("Please try again."), RM.GetString("Error Getting PeriodID"),
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return PeriodID
        End Try

        Return PeriodID
    End Function
    ''' <summary>
    ''' Works like DBGetPeriodID but on Economics, matching by name and by calendar date only. When
    ''' EconTemp is passed, its EconName and EconDate replace both arguments. No match, or any query
    ''' error, gives -1 after a message.
    ''' </summary>
    Public Function DBGetEconID(EconName As String, EconDate As Date, Optional ByRef EconTemp As clsEconomics = Nothing) As Long
        Dim dtTemp As New DataTable
        Dim Query As String
        Dim da As SQLiteDataAdapter
        Dim EconID As Long = -1

        OpenSQLConnectionWithPW("", "")
        If IsNothing(EconTemp) Then
            Query = "SELECT EconID FROM Economics WHERE ( EconName='" & SQLStr(EconName) & "' AND date(EconDate)='" & SQLDateStr(EconDate) & "' );"
        Else
            Query = "SELECT EconID FROM Economics WHERE ( EconName='" & SQLStr(EconTemp.EconName) & "' AND date(EconDate)='" & SQLDateStr(EconTemp.EconDate) & "' );"
        End If
        ' The adapter is created outside the Try, so both exit paths call Dispose explicitly
        ' instead of using a Using block.
        da = New SQLiteDataAdapter(Query, SQLConn)
        Try
            da.Fill(dtTemp)
            EconID = dtTemp.Rows(0)("EconID")
        Catch ex As Exception
            da.Dispose()
            MessageBox.Show(RM.GetString("An error occurred when trying to retrieve an EconID from the database.") & vbCrLf & vbCrLf &
                                        RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                                        RM.GetString("Please try again."), RM.GetString("Error Getting EconID"),
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return EconID
        End Try
        da.Dispose()

        Return EconID
    End Function
    ''' <summary>
    ''' Matches a Feedlot row by name and by the calendar date of CreationDate. The date() wrapper
    ''' lets a stored time of day still match. The method returns -1, after a message, when no row
    ''' matches or the query fails.
    ''' </summary>
    Public Function DBGetFeedlotID(FeedlotName As String, CreationDate As Date) As Long
        Dim dtTemp As New DataTable
        Dim Query As String
        Dim da As SQLiteDataAdapter
        Dim FeedlotID As Long = -1

        OpenSQLConnectionWithPW("", "")
        Try
            Query = "SELECT FeedlotID FROM Feedlot WHERE ( FeedlotName='" & SQLStr(FeedlotName) & "' AND date(CreationDate)='" & SQLDateStr(CreationDate) & "' );"
            da = New SQLiteDataAdapter(Query, SQLConn)
            Using da
                da.Fill(dtTemp)
            End Using
            FeedlotID = dtTemp.Rows(0)("FeedlotID")
        Catch ex As Exception
            MessageBox.Show(RM.GetString("An error occurred when trying to retrieve a FeedlotID from the database.") & vbCrLf & vbCrLf &
                                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                                RM.GetString("Please try again."), RM.GetString("Error Getting FeedlotID"),
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return FeedlotID
        End Try

        Return FeedlotID
    End Function
    ''' <summary>
    ''' Builds one display line per period whose PeriodRecipeName equals RecipeName. For example, a
    ''' row with group "Steers" and period "Grower" gives "Steers -- Grower -- " followed by the
    ''' start date in the current culture's short date form. No matches give an empty list.
    ''' </summary>
    Public Function DBGetPeriodsUsingRecipe(RecipeName As String) As List(Of String)
        Dim lstData As New List(Of String)
        Dim Query As String
        Dim dtTemp As New DataTable

        ' Only OleDbException is caught here, so errors raised by the SQLite classes pass through
        ' to the caller.
        Try
            OpenSQLConnectionWithPW("", "")
            Query = "SELECT * FROM Periods WHERE PeriodRecipeName='" & SQLStr(RecipeName) & "';"
            Using da As New SQLiteDataAdapter(Query, SQLConn)
                da.Fill(dtTemp)
            End Using

            If dtTemp.Rows.Count < 1 Then Return lstData

            For Each r As DataRow In dtTemp.Rows
                ' NULL columns become empty text, so a row with no group name gives a line that
                ' starts with " -- ".
                Dim GroupName As String = If(IsDBNull(r("GroupName")), "", r("GroupName"))
                Dim PeriodName As String = If(IsDBNull(r("PeriodName")), "", r("PeriodName"))
                ' A NULL start date falls back to DefaultDate, so every row still yields a string.
                Dim PeriodStartDate As Date = If(IsDBNull(r("PeriodStartDate")), DefaultDate, r("PeriodStartDate"))
                Dim PeriodNameString As String = GroupName & " -- " & PeriodName & " -- " & PeriodStartDate.ToShortDateString
                lstData.Add(PeriodNameString)
            Next
            Return lstData
        Catch ex1 As OleDbException
            MessageBox.Show(RM.GetString("An error occurred when retrieving a list of Periods using the Recipe") & " " & "'" & RecipeName & "'." & vbCrLf & vbCrLf &
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex1.Message & vbCrLf & vbCrLf, RM.GetString("Error Retrieving List of Periods"),
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return lstData
        End Try

    End Function
    ''' <summary>
    ''' Without Period, every period with that name in the group is deleted, whatever its start
    ''' date. With Period, the delete also requires a matching start date, and Period.PeriodName
    ''' replaces the PeriodName argument. The group is matched by name and arrival date, not by
    ''' GroupID.
    ''' </summary>
    Public Sub DBDeletePeriod(PeriodName As String, CattleGroup As clsCattleGroup, Optional ByRef Period As clsPeriods = Nothing)
        Dim CmdDeletePeriod As SQLiteCommand
        Dim Query As String

        OpenSQLConnectionWithPW("", "")
        If IsNothing(Period) Then
            Query = "DELETE FROM Periods WHERE ((GroupName='" & SQLStr(CattleGroup.GroupName) &
                        "') AND (date(GroupArrivalDate)='" & SQLDateStr(CattleGroup.GroupArrivalDate) & "') AND (PeriodName='" & SQLStr(PeriodName) & "'));"
        Else
            Query = "DELETE FROM Periods WHERE ((GroupName='" & SQLStr(CattleGroup.GroupName) &
                        "') AND (date(GroupArrivalDate)='" & SQLDateStr(CattleGroup.GroupArrivalDate) & "') AND " &
                        "(PeriodName='" & SQLStr(Period.PeriodName) & "')" &
                        " AND (date(PeriodStartDate)='" & SQLDateStr(Period.PeriodStartDate) & "'));"
        End If
        CmdDeletePeriod = New SQLiteCommand(Query, SQLConn)
        Try
            ' A WHERE clause that matches no rows deletes nothing and raises no exception, so the
            ' caller gets no sign that no row was found.
            CmdDeletePeriod.ExecuteNonQuery()
        Catch ex2 As Exception
            CmdDeletePeriod.Dispose()
            ' The message shows the PeriodName argument. When a Period object was passed, that can
            ' differ from the name used in the query.
            MessageBox.Show(RM.GetString("An error occurred when trying to delete a Period from the database.") & vbCrLf & vbCrLf &
                            RM.GetString("The Cattle Group Name is '") & CattleGroup.GroupName & "'" & vbCrLf &
                            RM.GetString("The Cattle Group Arrival Date is '") & CStr(CattleGroup.GroupArrivalDate) & "'" & vbCrLf &
                            RM.GetString("The Period Name is '") & PeriodName & "'" & vbCrLf & vbCrLf &
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex2.Message & vbCrLf & vbCrLf &
                            RM.GetString("Please try again."), RM.GetString("Error Deleting Period from Database"),
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

        CmdDeletePeriod.Dispose()
    End Sub
End Module
