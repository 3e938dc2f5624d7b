' Keeps one shared OleDb connection for older Access databases and one shared SQLite connection,
' plus routines that write Feedlot and Periods rows through the SQLite one. Each open routine
' builds a connection string and compares it with the last one stored. An empty path, or a
' matching string, only reopens a closed connection; a different path closes, repoints and reopens
' it. The data routines call OpenSQLConnectionWithPW with no arguments, so an earlier call must
' already have stored SQLConnStr. They then build SQL text by concatenation through SQLStr,
' SQLDateStr and SQLDateTimeStr, and report failures in a localized message box.
Imports System.Data.SQLite
Partial Module modDBFunctions

    '*********************************************************************************************************
    'This is the code that deals with just the database stuff, and none of the code on the forms.
    '*********************************************************************************************************

    'Database variables
    Public Conn As OleDb.OleDbConnection             'Connection object.
    ''' <summary>
    ''' Created when the module loads and shared by every SQLite routine below; the open routines
    ''' only change its ConnectionString and state, never replace it.
    ''' </summary>
    Public SQLConn As New SQLiteConnection             'Connection object.
    ''' <summary>
    ''' Holds the Access connection string last opened without error by OpenConnection, and serves
    ''' as the cache key for later calls.
    ''' </summary>
    Public ConnStr As String                'Access Connection string.
    ''' <summary>
    ''' The SQLite counterpart of ConnStr; OpenSQLConnectionWithPW also sets it to an empty string
    ''' when neither open attempt succeeds.
    ''' </summary>
    Public SQLConnStr As String                'SQLite Connection string.
    ''' <summary>
    ''' Prefixed to "Data Source=" and the path to form ConnStr, so a change here also changes what
    ''' OpenConnection compares against.
    ''' </summary>
    Public DB_Provider As String = "Provider=Microsoft.ACE.OLEDB.12.0; "           'For migration to a .accdb database, change the 12.0 to 14.0 or 15.0. Don't have a .accdb database to test it on.
    Public FL_DB_Provider As String = "Provider=Microsoft.Jet.OLEDB.4.0; "

    Public EmptyDBPathAndName As String = ""
    Public SQLDBPassword As String = "<SQLITE_DB_PASSWORD>"


    Public Sub OpenConnection(Optional ByVal DBPath As String = "")
        '*******************************************************************
        'Purpose: Opens the database
        '
        'Inputs: DBPath - String variable with the path and name of the database to open.
        '
        'Outputs:
        '
        'Notes: This is an Old database structure, used before version 13.
        '
        'Revision History
        'vbFEEDS 1.0.6   8/8/11
        'Added revision history
        '*******************************************************************
        Dim CompareConn As String = DB_Provider & "Data Source=" & DBPath
        ' Created lazily here, so Conn is Nothing until the first call.
        If Conn Is Nothing Then Conn = New OleDb.OleDbConnection
        ' For example, with ConnStr set to DB_Provider & "Data Source=C:\a.mdb", passing
        ' "C:\a.mdb" or "" takes this branch and only opens the connection if it is closed.
        If DBPath = "" Or CompareConn = ConnStr Then        'No need to specify a filepath unless a new database is opened
            'or compacted and repaired during the program run
            If Conn.State = ConnectionState.Closed Then
                Conn.ConnectionString = ConnStr
                Conn.Open()
            End If
        Else
            ' A failure here is shown in a message box and not rethrown, so callers cannot tell
            ' that the open failed.
            Try
                Conn.Close()
                Conn.ConnectionString = DB_Provider & "Data Source=" & DBPath
                Conn.Open()
                ' Assigned only after Open succeeds, so a failed open keeps the old ConnStr while
                ' Conn holds the new, unopened string.
                ConnStr = DB_Provider & "Data Source=" & DBPath
            Catch ex As Exception
                MsgBox("Error opening connection to '" & DB_Provider & "Data Source=" & DBPath _
                & "'." & vbCrLf & vbCrLf & ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same caching scheme as OpenConnection, but for SQLite, where the stored string is "Data
    ''' Source=" &amp; path &amp; ";" with no provider and no password.
    ''' </summary>
    Public Sub OpenSQLConnection(Optional ByVal DBPath As String = "")
        '*******************************************************************
        'Purpose: Opens the database
        '
        'Inputs: DBPath - String variable with the path and name of the database to open.
        '
        'Outputs:
        '
        'Notes: This is for the SQLite databases - Single user
        '
        'Revision History
        'Version 9     04/28/17
        'New code
        '*******************************************************************
        Dim CompareConn As String = "Data Source=" & DBPath & ";"
        ' The comparison includes the trailing semicolon, so SQLConnStr must have been built in
        ' exactly this format for a match.
        If DBPath = "" Or CompareConn = SQLConnStr Then        'No need to specify a filepath unless a new database is opened
            'or compacted and repaired during the program run
            If SQLConn.State = ConnectionState.Closed Then
                SQLConn.ConnectionString = SQLConnStr
                SQLConn.Open()
            End If
        Else
            Try
                SQLConn.Close()
                SQLConn.ConnectionString = "Data Source=" & DBPath & ";"
                SQLConn.Open()
                ' Stored after a successful open, matching the format of CompareConn so that the
                ' next call with the same path takes the reuse branch.
                SQLConnStr = "Data Source=" & DBPath & ";"
            Catch ex As Exception
                MsgBox("Error opening connection to '" & "Data Source=" & DBPath & ";" _
                & "'." & vbCrLf & vbCrLf & ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Unlike OpenSQLConnection, this version puts the password into the connection string and can
    ''' add a password to a database that opens without one. Exceptions from Open are not caught
    ''' here, so they reach the caller.
    ''' </summary>
    Public Sub OpenSQLConnectionWithPW(Optional ByVal DBPath As String = "", Optional ByVal PassWord As String = "")
        '*******************************************************************
        'Purpose: Opens the database
        '
        'Inputs: DBPath - String variable with the path and name of the database to open.
        '
        'Outputs:
        '
        'Notes: This is for the SQLite databases - Single user
        '
        'Revision History
        'Version 12     01/10/20
        'New code
        '*******************************************************************
        If DBPath <> "" Then
            ' Replaces each pair of backslashes with four, for example "\\srv\db.sqlite" becomes
            ' "\\\\srv\db.sqlite". The altered path is used both in the comparison and in the
            ' stored SQLConnStr, so repeat calls still match.
            If DBPath.Contains("\\") Then DBPath = DBPath.Replace("\\", "\\\\")
        End If

        ' Built in the same layout as the SQLConnStr assignments below, so the same path and
        ' password give an equal string and reuse the open connection.
        Dim CompareConn As String = "Data Source=" & DBPath & ";Password=" & PassWord & ";"
        If VerboseLogging Then Write_To_Log_Message("ConnectionStr = " & HidePassword(CompareConn))
        If VerboseLogging Then Write_To_Log_Message("SQLConnStr = " & HidePassword(SQLConnStr))
        ' With no path, the password argument is ignored and the stored SQLConnStr is reused as
        ' is.
        If DBPath = "" Or CompareConn = SQLConnStr Then        'No need to specify a filepath unless a new database is opened
            'or compacted and repaired during the program run
            If VerboseLogging Then Write_To_Log_Message("In OpenSQLConnectionWith PW - Before Checking if SQLConnStr is Open")
            ' The connection string is reassigned only while the connection is closed; an already
            ' open connection is left untouched.
            If SQLConn.State = ConnectionState.Closed Then
                If VerboseLogging Then Write_To_Log_Message("In OpenSQLConnectionWith PW - Before Setting ConnectionString")
                SQLConn.ConnectionString = SQLConnStr
                If VerboseLogging Then Write_To_Log_Message("In OpenSQLConnectionWith PW - Before Trying to Open SQLConn")
                SQLConn.Open()
            End If
        Else
            If VerboseLogging Then Write_To_Log_Message("In OpenSQLConnectionWith PW - Before Trying to Create a new different SQLConn")
            If VerboseLogging Then Write_To_Log_Message("DBPath = " & DBPath)
            ' Logs only whether a password was given, masking any value as asterisks.
            If VerboseLogging Then Write_To_Log_Message("PassWord = " & If(PassWord = "", "", "********"))
            'First check to see if DB opens, then if it doesn't try it without a password input
            If modDBPasswordFunctions.DBOpensWithPassword(DBPath, PassWord) Then
                'try with the above password and if it opens with the password set SQLConnStr
                SQLConnStr = "Data Source=" & DBPath & ";Password=" & PassWord & ";"
                ' The first test succeeded, so the shared connection is switched to the new path
                ' and password.
                If VerboseLogging Then Write_To_Log_Message("In OpenSQLConnectionWith PW - Before Trying to Create a new different SQLConn with Password")
                If VerboseLogging Then Write_To_Log_Message("SQLConnStr = " & HidePassword(SQLConnStr))
                SQLConn.Close()
                SQLConn.ConnectionString = SQLConnStr
                If VerboseLogging Then Write_To_Log_Message("In OpenSQLConnectionWith PW - Before Trying to Open SQLConn with Password")
                SQLConn.Open()
            ElseIf modDBPasswordFunctions.DBOpensWithOutPassword(DBPath, PassWord) Then
                'Database is using an old version of SQLite without passwords, so add the password to it
                'and build a new SQLConnStr containing the password and open it
                If Not DBPasswordAdd(DBPath, PassWord, False) = DBPWAddResult.AdditionCompleted Then
                    ' The database opens only without a password, and adding the password did not
                    ' report AdditionCompleted. The stored string is cleared and SQLConn is left
                    ' in its prior state.
                    If VerboseLogging Then Write_To_Log_Message("In OpenSQLConnectionWith PW - Couldn't open a new different SQLConn with or without Password 1")
                    SQLConnStr = ""
                Else
                    ' The password was added, so the connection is rebuilt with it, just like the
                    ' first branch.
                    SQLConnStr = "Data Source=" & DBPath & ";Password=" & PassWord & ";"
                    SQLConn.Close()
                    SQLConn.ConnectionString = SQLConnStr
                    SQLConn.Open()
                End If
            Else
                ' Neither test opened the database, so SQLConnStr is cleared and no connection
                ' attempt is made.
                If VerboseLogging Then Write_To_Log_Message("In OpenSQLConnectionWith PW - Couldn't open a new different SQLConn with or without Password 2")
                SQLConnStr = ""
            End If
        End If


    End Sub

    ''' <summary>
    ''' Masks any password in a connection string before it is written to the log.
    ''' </summary>
    Private Function HidePassword(ByVal ConnectionText As String) As String
        If String.IsNullOrEmpty(ConnectionText) Then Return ConnectionText
        ' Case-insensitive, and it stops at the next semicolon. For example, "Data
        ' Source=x.db;Password=abc;" becomes "Data Source=x.db;Password=********;". Null or empty
        ' input is returned unchanged.
        Return System.Text.RegularExpressions.Regex.Replace(ConnectionText, "Password=[^;]*", "Password=********", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function
    '*********************************************************************************************************
    Public Sub DBAddFeedlot(ByVal FeedlotName As String, Optional ByVal CreationDate As Date = #1/1/1900#, Optional ByRef Feedlot As clsFarm = Nothing)

        ' The LastUpdateDate timestamp is taken before the connection is opened.
        Dim nowStr As String = SQLDateTimeStr(Now)
        OpenSQLConnectionWithPW()

        '********************************************************************************

        Dim sInsert As String
        ' 1 January 1900 is the default value of the parameter and means no date was given, so
        ' today's date is stored instead.
        If CreationDate = #1/1/1900# Then
            CreationDate = Today
        End If
        ' Both branches build the same INSERT; the Feedlot object only matters after the insert,
        ' when its ID is filled in.
        If IsNothing(Feedlot) Then

            sInsert = "INSERT INTO Feedlot ( FeedlotName, CreationDate, LastUpdateDate ) " &
        "VALUES ( '" & SQLStr(FeedlotName) & "', '" & SQLDateStr(CreationDate) & "', '" & nowStr & "' );"

        Else
            With Feedlot
                sInsert = "INSERT INTO Feedlot ( FeedlotName, CreationDate, LastUpdateDate ) " &
                    "VALUES ( '" & SQLStr(FeedlotName) & "', '" & SQLDateStr(CreationDate) & "', '" & nowStr & "' );"

            End With
        End If


        ' Uses the shared SQLConn directly, without a transaction.
        Dim myCmd As New SQLiteCommand(sInsert, SQLConn)
        Try
            myCmd.ExecuteNonQuery()
        Catch ex As Exception
            myCmd.Dispose()
            ' The error is shown and the sub ends, so the ID lookup below runs only after a
            ' successful insert.
            Dim result As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to add a Feedlot to the database.") & vbCrLf & vbCrLf & RM.GetString("The exception was:") &
                                                    vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Adding Feedlot to Database"),
        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return
        End Try

        If Not IsNothing(Feedlot) Then
            ' The new row is found again by name and creation date. Two feedlots with the same
            ' name and date could therefore return either ID, depending on DBGetFeedlotID.
            Dim FeedlotID As Long = DBGetFeedlotID(FeedlotName, CreationDate)
            ' Feedlot.FeedlotID changes only when the lookup returns a positive ID; otherwise it
            ' keeps its previous value.
            If FeedlotID > 0 Then
                Feedlot.FeedlotID = FeedlotID
            End If
        End If
        myCmd.Dispose()

    End Sub
    '*********************************************************************************************************
    Public Sub DBEditPeriod(ByVal PeriodName As String, ByVal PeriodStartDate As Date, ByVal Variable As String, ByVal newValue As Object, Optional ByVal PeriodID As Long = -1)
        'If PeriodID < 0, means to use Name as key, otherwise use PeriodID to update the record 
        'If Variable field is nothing, nothing is updated
        Dim retStr As String = ""
        ' Receives the SQL literal for newValue, formatted according to the column named in
        ' Variable.
        Dim newValueStr As String = ""
        Dim whereStr As String = ""
        ' Every successful edit also stamps LastUpdateDate with the current time, appended after
        ' the edited column.
        Dim LastUpdateDate As String = ", LastUpdateDate='" & SQLDateTimeStr(Now) & "'"
        OpenSQLConnectionWithPW()

        ' PeriodID 0 still counts as a key; only negative values fall back to matching by name and
        ' start date.
        If PeriodID >= 0 Then
            whereStr = " WHERE PeriodID =" & PeriodID & ";"
        Else
            ' SQLite date() strips any time part of the stored value. For example, a stored
            ' '2020-03-05 14:00:00' matches a PeriodStartDate of 5 March 2020 formatted as
            ' '2020-03-05'.
            whereStr = " WHERE PeriodName='" & SQLStr(PeriodName) & "' AND date(PeriodStartDate)='" & PeriodStartDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "';"
        End If

        ' An empty Variable or a Nothing value returns without opening a transaction or changing
        ' any row.
        If Variable <> "" And Not IsNothing(newValue) Then

            Select Case Variable
                ' Text columns are quoted and passed through SQLStr before being embedded in the
                ' statement.
                Case "GroupName", "PeriodName", "PeriodPen", "PeriodCoatCondition", "PeriodRecipeName", "Notes"
                    newValueStr = "'" & SQLStr(newValue) & "'"
                Case "PeriodDays", "PeriodStartNumAnimals"
                    newValueStr = CInt(newValue).ToString
                Case "PeriodID", "GroupID"
                    newValueStr = CLng(newValue).ToString
                Case "GroupArrivalDate", "PeriodStartDate", "PeriodClosedDate"
                    newValueStr = "'" & SQLDateStr(newValue) & "'"
                Case "PeriodInWeight", "PeriodInputtedADG", "PeriodProjectedADG", "PeriodUsedADG",
        "PeriodDeathLossPerc", "PeriodInputtedDMI", "PeriodProjectedDMI", "PeriodUsedDMI", "PeriodAvgNEm",
        "PeriodAvgNEg", "PeriodBCS9", "PeriodManualDMIAdj", "PeriodManualEnvAdj", "PeriodTemperature",
        "PeriodWindSpeed", "PeriodMudDepth", "PeriodHairDepth"
                    ' Invariant culture keeps the decimal point, so 1.5 is written as 1.5 even on
                    ' systems that use a comma as decimal separator.
                    newValueStr = CSng(newValue).ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "PeriodClosed"
                    ' In VB, CInt(True) is -1, so True is stored as -1 and False as 0;
                    ' DBUpdatePeriod writes the same values.
                    newValueStr = CInt(CBool(newValue)).ToString
                Case Else
                    ' A column name not in this list ends the routine before any SQL is built, so
                    ' only these names are ever placed into the statement.
                    Exit Sub
            End Select

            ' Variable is inserted as the column name itself; the Select above limits it to the
            ' listed names.
            retStr = "UPDATE Periods SET " & Variable & " = " & newValueStr & LastUpdateDate & whereStr

            ' A single UPDATE inside a transaction: it is committed on success and rolled back on
            ' an exception, after which the error is shown.
            Dim myDBTransaction As SQLiteTransaction = SQLConn.BeginTransaction
            Dim myCmd As SQLiteCommand = SQLConn.CreateCommand
            myCmd.Transaction = myDBTransaction
            Try
                myCmd.CommandText = retStr
                myCmd.ExecuteNonQuery()
                myDBTransaction.Commit()
            Catch ex As Exception
                myDBTransaction.Rollback()
                myCmd.Dispose()
                Dim result As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to edit a Period in the database.") & vbCrLf & vbCrLf & RM.GetString("The exception was:") &
                                                        vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Editing Feedlot in Database"),
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
            myCmd.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Rewrites every column of one Periods row from the object, keyed only by PeriodID. Unlike
    ''' DBEditPeriod, it writes the object's own LastUpdateDate rather than the current time.
    ''' </summary>
    Public Sub DBUpdatePeriod(ByVal Period As clsPeriods, Optional ByVal ProgMode As String = "Accounting")
        OpenSQLConnectionWithPW()

        ' Any ProgMode other than exactly "Accounting", including different capitalization, sets
        ' Projection mode.
        If ProgMode = "Accounting" Then
            Period.ProgramMode = "Accounting"
        Else
            Period.ProgramMode = "Projection"
        End If
        ' Read after ProgramMode has been assigned above, so these values are taken with the mode
        ' already set; the SET list uses these locals instead of the object's properties.
        Dim PeriodUsedADG As Single = Period.PeriodUsedADG
        Dim PeriodUsedDMI As Single = Period.PeriodUsedDMI

        With Period

            ' Only PeriodID identifies the row. If no row has that ID, nothing is updated and no
            ' error is raised.
            Dim WhereStr As String = " WHERE PeriodID=" & .PeriodID & ";"
            ' Singles are formatted with the invariant culture, so every number uses a point as
            ' decimal separator. Integer fields and GroupID are concatenated with default
            ' formatting.
            Dim retStr As String = "UPDATE Periods SET " &
                "GroupID=" & .GroupID & ", " &
                "GroupName='" & SQLStr(.GroupName) & "', " &
                "GroupArrivalDate='" & SQLDateStr(.GroupArrivalDate) & "', " &
                "PeriodName='" & SQLStr(.PeriodName) & "', " &
                "PeriodStartDate='" & SQLDateStr(.PeriodStartDate) & "', " &
                "PeriodPen='" & SQLStr(.PeriodPen) & "', " &
                "PeriodDays=" & .PeriodDays & ", " &
                "PeriodInWeight=" & .PeriodInWeight.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodInputtedADG=" & .PeriodInputtedADG.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodProjectedADG=" & .PeriodProjectedADG.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodUsedADG=" & PeriodUsedADG.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodDeathLossPerc=" & .PeriodDeathLossPerc.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodInputtedDMI=" & .PeriodInputtedDMI.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodProjectedDMI=" & .PeriodProjectedDMI.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodUsedDMI=" & PeriodUsedDMI.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodAvgNEm=" & .PeriodAvgNEm.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodAvgNEg=" & .PeriodAvgNEg.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodStartNumAnimals=" & .PeriodStartNumAnimals & ", " &
                "PeriodBCS9=" & .PeriodBCS9.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodManualDMIAdj=" & .PeriodManualDMIAdj.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodManualEnvAdj=" & .PeriodManualEnvAdj.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodClosed=" & CInt(CBool(.PeriodClosed)).ToString & ", " &
                "PeriodClosedDate='" & SQLDateStr(.PeriodClosedDate) & "', " &
                "PeriodTemperature=" & .PeriodTemperature.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodWindSpeed=" & .PeriodWindSpeed.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodMudDepth=" & .PeriodMudDepth.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodCoatCondition='" & SQLStr(.PeriodCoatCondition) & "', " &
                "PeriodHairDepth=" & .PeriodHairDepth.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                "PeriodRecipeName='" & SQLStr(.PeriodRecipeName) & "', " &
                "LastUpdateDate='" & SQLDateTimeStr(.LastUpdateDate) & "', " &
                "Notes='" & SQLStr(.Notes) & "'" & WhereStr

            ' Same commit and rollback pattern as DBEditPeriod. The error message also includes
            ' the period's name and start date to identify the failed row.
            Dim myDBTransaction As SQLiteTransaction = SQLConn.BeginTransaction
            Dim myCmd As SQLiteCommand = SQLConn.CreateCommand
            myCmd.Transaction = myDBTransaction
            Try
                myCmd.CommandText = retStr
                myCmd.ExecuteNonQuery()
                myDBTransaction.Commit()
            Catch ex As Exception
                myDBTransaction.Rollback()
                myCmd.Dispose()
                Dim result As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to update a Period in the database.") & vbCrLf & vbCrLf & RM.GetString("The Period Name is") & " '" & Period.PeriodName & "'" & vbCrLf & RM.GetString("The Period Start Date is") & " '" & CStr(Period.PeriodStartDate) & "'" & vbCrLf & vbCrLf & RM.GetString("The exception was:") &
                                                        vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Updating Period in Database"),
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
            myCmd.Dispose()

        End With
    End Sub
End Module
