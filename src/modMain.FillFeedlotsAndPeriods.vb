' Loads feedlot and feeding-period records from the SQLite database into lists of clsFarm and
' clsPeriods objects. Both functions open the shared connection through OpenSQLConnectionWithPW
' and build a SELECT, binding any filter values as parameters. They fill a DataTable through a
' SQLiteDataAdapter and then copy each row into a new object, replacing NULL columns with fixed
' defaults. FillPeriods also calls FillRecipes for each period that names a recipe, so the
' returned periods carry their recipe objects. When a caught database error occurs, a message box
' is shown and the list built so far is returned.
Imports System.Resources
Imports System.Text
Imports System.Security.Cryptography
Imports System.Data.SQLite

Partial Module modMain

#Region "Dates"
#End Region ' Dates

#Region "Program Functions"

#End Region ' Program Functions

#Region "Fill List Object Functions"

    ''' <summary>
    ''' Returns one clsFarm for each matching row of the Feedlot table. With GetAll set, FeedlotName
    ''' is ignored and every row is read. Otherwise only rows whose FeedlotName equals the argument
    ''' exactly are read. No matching rows gives an empty list, not Nothing.
    ''' </summary>
    Public Function FillFeedlots(FeedlotName As String, Optional GetAll As Boolean = False, Optional ByVal SortOrder As DBSortOrder = DBSortOrder.None) As List(Of clsFarm)

        Dim dt As New DataTable
        Dim dr As DataRow

        Dim FeedlotList As New List(Of clsFarm)
        Dim sWhereType As String
        Dim sSQL As String
        Dim i As Integer
        Dim da As SQLiteDataAdapter

        Dim sSort As String = ""

        ' open the connection to the SQL Database
        OpenSQLConnectionWithPW("", "")

        ' Determine sort order 
        Select Case SortOrder
            ' Each sort string carries the closing semicolon, so it can be appended directly after
            ' the table name or the WHERE clause. None and unknown values only end the statement.
            ' Example: GetAll with NameDescending builds "SELECT * FROM Feedlot ORDER BY
            ' FeedlotName DESC;".
            Case DBSortOrder.DateAscending
                sSort = " ORDER BY CreationDate;"
            Case DBSortOrder.DateDescending
                sSort = " ORDER BY CreationDate DESC;"
            Case DBSortOrder.NameAscending
                sSort = " ORDER BY FeedlotName;"
            Case DBSortOrder.NameDescending
                sSort = " ORDER BY FeedlotName DESC;"
            Case DBSortOrder.LastUpdateAscending
                sSort = " ORDER BY LastUpdateDate;"
            Case DBSortOrder.LastUpdateDescending
                sSort = " ORDER BY LastUpdateDate DESC;"
            Case DBSortOrder.None
                sSort = ";"
            Case Else
                sSort = ";"
        End Select

        Try

            If GetAll Then
                ' Get list of all feedlots
                sWhereType = ""
                sSQL = "SELECT * FROM Feedlot" & sSort
            Else
                ' Only get the selected feedlot
                sWhereType = "WHERE FeedlotName=@FeedlotName"
                ' The space after "Feedlot" separates the table name from the WHERE clause, giving
                ' "SELECT * FROM Feedlot WHERE FeedlotName=@FeedlotName;" when no sort is
                ' requested.
                sSQL = "SELECT * FROM Feedlot " & sWhereType & sSort
            End If

            ' Create a DataAdapter based on given SQL Query.
            da = New SQLite.SQLiteDataAdapter(sSQL, SQLConn)
            ' The parameter is added only when the query contains the @FeedlotName placeholder.
            ' The name is bound as a value rather than pasted into the SQL text.
            If Not GetAll Then
                da.SelectCommand.Parameters.AddWithValue("@FeedlotName", FeedlotName)
            End If

            'Fill the DataTable
            da.Fill(dt)

            'Get number of rows
            Dim numRows As Integer = dt.Rows.Count

            'Return the empty list if there are no records
            If numRows < 1 Then
                Return FeedlotList
            End If

            'Populate the list with Feedlot in the data table
            For i = 0 To numRows - 1


                ' A placeholder object is added first and then filled through FeedlotList(i). This
                ' works because the list starts empty and grows by one per row, so list index i
                ' always matches row i. The constructor's name and date are overwritten by the row
                ' values below.
                FeedlotList.Add(New clsFarm("Default Feedlot", #1/1/1900#))
                With FeedlotList(i)

                    dr = dt.Rows(i)

                    ' Every column follows the same rule: a NULL gives 0 for numbers, "" for text
                    ' and DefaultDate for dates. Each named column must exist in the result set,
                    ' or DataRow indexing throws.
                    .FeedlotID = If(IsDBNull(dr("FeedlotID")), 0, CLng(dr("FeedlotID")))
                    .FeedlotName = If(IsDBNull(dr("FeedlotName")), "", CStr(dr("FeedlotName")))
                    .ProgramVersion = If(IsDBNull(dr("ProgramVersion")), "", CStr(dr("ProgramVersion")))
                    .FeedlotFileVersion = If(IsDBNull(dr("FeedlotFileVersion")), 0, CInt(dr("FeedlotFileVersion")))
                    .CreationDate = If(IsDBNull(dr("CreationDate")), DefaultDate, CDate(dr("CreationDate")))
                    .FeedlotType = If(IsDBNull(dr("FeedlotType")), "", CStr(dr("FeedlotType")))
                    .OwnerName = If(IsDBNull(dr("OwnerName")), "", CStr(dr("OwnerName")))
                    .ContactName = If(IsDBNull(dr("ContactName")), "", CStr(dr("ContactName")))
                    .Address = If(IsDBNull(dr("Address")), "", CStr(dr("Address")))
                    .Address2 = If(IsDBNull(dr("Address2")), "", CStr(dr("Address2")))
                    .City = If(IsDBNull(dr("City")), "", CStr(dr("City")))
                    .State = If(IsDBNull(dr("State")), "", CStr(dr("State")))
                    .Zip = If(IsDBNull(dr("Zip")), "", CStr(dr("Zip")))
                    .Country = If(IsDBNull(dr("Country")), "", CStr(dr("Country")))
                    .Phone = If(IsDBNull(dr("Phone")), "", CStr(dr("Phone")))
                    .Phone2 = If(IsDBNull(dr("Phone2")), "", CStr(dr("Phone2")))
                    .CellPhone = If(IsDBNull(dr("CellPhone")), "", CStr(dr("CellPhone")))
                    .Fax = If(IsDBNull(dr("Fax")), "", CStr(dr("Fax")))
                    .Email = If(IsDBNull(dr("Email")), "", CStr(dr("Email")))
                    .Comments = If(IsDBNull(dr("Comments")), "", CStr(dr("Comments")))
                    .Formulator = If(IsDBNull(dr("Formulator")), "", CStr(dr("Formulator")))
                    .LastUpdateDate = If(IsDBNull(dr("LastUpdateDate")), DefaultDate, CDate(dr("LastUpdateDate")))

                End With

            Next

        Catch ex As SQLiteException

            ' The user's FeedlotName appears in the message even when GetAll was set and the name
            ' played no part in the query.
            MessageBox.Show(RM.GetString("An error occurred when retrieving a Feedlot from the database.") & vbNewLine & vbNewLine _
                            & RM.GetString("The Feedlot Name is") + " '" & FeedlotName & "'" & vbNewLine & vbNewLine _
                            & RM.GetString("The exception was:") & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine _
                            & RM.GetString("Please try again."), "Error Retrieving Feedlot from Database", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return FeedlotList

        End Try

        Return FeedlotList

    End Function

    ''' <summary>
    ''' GetWhat picks one of three queries: "GetOnePeriod" matches a period name and start date,
    ''' "GetOneGroup" matches a group name and arrival date, and "GetAllPeriods" reads the whole
    ''' table. Arguments not used by the chosen query are ignored. An unrecognised GetWhat returns
    ''' an empty list without running any query.
    ''' </summary>
    Public Function FillPeriods(PeriodName As String, PeriodStartDate As Date, GroupName As String, GroupArrivalDate As Date, PurchaseInAgeDays As Integer, GetWhat As String, Optional ProgMode As String = "Accounting") As List(Of clsPeriods)

        ' periods list
        'Datatable based on given SQL
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim PeriodList As New List(Of clsPeriods)
        Dim sWhereType As String
        Dim sSQL As String
        Dim i As Integer
        Dim da As SQLiteDataAdapter
        Dim RecipeList As New List(Of clsRecipe)

        ' set prog mode
        If String.IsNullOrEmpty(ProgMode) Or ProgMode = "Accounting" Then
            ProgMode = "Accounting"
        Else
            ProgMode = "Projection"
        End If

        Try

            ' open connection to the SQL Database
            OpenSQLConnectionWithPW("", "")

            ' build sql based on what to get
            Select Case GetWhat
                Case "GetOnePeriod"
                    ' date() strips any time part from the stored value, so only the calendar day
                    ' is compared. A match needs SQLDateStr to produce the same YYYY-MM-DD text
                    ' that SQLite's date() returns.
                    sSQL = "SELECT * FROM Periods WHERE PeriodName=@PeriodName AND date(PeriodStartDate)=@PeriodStartDate;"
                Case "GetOneGroup"
                    ' The ordering keeps each group's periods together and in start-date order,
                    ' which is the sequence callers walking a group's periods receive.
                    sSQL = "SELECT * FROM Periods WHERE GroupName=@GroupName AND date(GroupArrivalDate)=@GroupArrivalDate ORDER BY GroupName, GroupArrivalDate, PeriodStartDate;"
                Case "GetAllPeriods"
                    sSQL = "SELECT * FROM Periods ORDER BY GroupName, GroupArrivalDate, PeriodStartDate;"
                Case Else
                    Return PeriodList
            End Select

            ' Create a DataAdapter based on given SQL Query.
            da = New SQLite.SQLiteDataAdapter(sSQL, SQLConn)
            ' Parameters are bound only for the two filtered queries, matching the placeholders in
            ' the SQL chosen above.
            If GetWhat = "GetOnePeriod" Then
                da.SelectCommand.Parameters.AddWithValue("@PeriodName", PeriodName)
                da.SelectCommand.Parameters.AddWithValue("@PeriodStartDate", SQLDateStr(PeriodStartDate))
            ElseIf GetWhat = "GetOneGroup" Then
                da.SelectCommand.Parameters.AddWithValue("@GroupName", GroupName)
                da.SelectCommand.Parameters.AddWithValue("@GroupArrivalDate", SQLDateStr(GroupArrivalDate))
            End If

            'Fill the DataTable 
            da.Fill(dt)

            'Get number of rows
            Dim numRows As Integer = dt.Rows.Count

            'Return the empty list if there are no records
            If numRows < 1 Then
                Return PeriodList
            End If

            'Populate the list with periods in the data table
            For i = 0 To numRows - 1

                ' fill in the list
                PeriodList.Add(New clsPeriods("", #1/1/2001#))
                ' As in FillFeedlots, index i of the list matches row i because exactly one object
                ' is appended per row.
                With PeriodList(i)
                    dr = dt.Rows(i)
                    .PeriodID = If(IsDBNull(dr("PeriodID")), 0, CLng(dr("PeriodID")))
                    .GroupID = If(IsDBNull(dr("GroupID")), 0, CLng(dr("GroupID")))
                    .GroupName = If(IsDBNull(dr("GroupName")), "", CStr(dr("GroupName")))
                    .GroupArrivalDate = If(IsDBNull(dr("GroupArrivalDate")), DefaultDate, CDate(dr("GroupArrivalDate")))
                    .PeriodName = If(IsDBNull(dr("PeriodName")), "", CStr(dr("PeriodName")))
                    .PeriodStartDate = If(IsDBNull(dr("PeriodStartDate")), DefaultDate, CDate(dr("PeriodStartDate")))
                    .PeriodRecipeName = If(IsDBNull(dr("PeriodRecipeName")), "", CStr(dr("PeriodRecipeName")))
                    ' Unlike the other dates, a NULL LastUpdateDate becomes the current time
                    ' rather than DefaultDate.
                    .LastUpdateDate = If(IsDBNull(dr("LastUpdateDate")), Now, CDate(dr("LastUpdateDate")))
                    .Notes = If(IsDBNull(dr("Notes")), "", CStr(dr("Notes")))
                    ' PurchaseInAgeDays is not read from the row; the caller's value is copied
                    ' into every period returned.
                    .PurchaseInAgeDays = PurchaseInAgeDays

                    ' Every branch here assigns PeriodRecipe, so no period leaves this block with
                    ' it unset. Each named recipe costs a separate FillRecipes query, so ten
                    ' periods with recipes mean ten extra lookups. The first recipe returned is
                    ' used, and an unknown name falls back to a blank clsRecipe.
                    If .PeriodRecipeName = "" Then
                        ' no recipe name, so use a blank recipe
                        .PeriodRecipe = New clsRecipe()
                    Else
                        ' find the period Recipe to reference in the ration
                        ' if the recipe name is not found no recipes are returned
                        RecipeList = FillRecipes(0, .PeriodRecipeName, "GetOneRecipe", DBSortOrder.NameAscending)
                        If RecipeList.Count > 0 Then
                            .PeriodRecipe = RecipeList(0)
                        Else
                            .PeriodRecipe = New clsRecipe
                        End If

                    End If

                    .PeriodPen = If(IsDBNull(dr("PeriodPen")), "", CStr(dr("PeriodPen")))
                    .PeriodDays = If(IsDBNull(dr("PeriodDays")), 0, CInt(dr("PeriodDays")))
                    .PeriodInWeight = If(IsDBNull(dr("PeriodInWeight")), 0, CSng(dr("PeriodInWeight")))
                    .PeriodInputtedADG = If(IsDBNull(dr("PeriodInputtedADG")), 0, CSng(dr("PeriodInputtedADG")))
                    .PeriodProjectedADG = If(IsDBNull(dr("PeriodProjectedADG")), 0, CSng(dr("PeriodProjectedADG")))
                    .PeriodUsedADG = If(IsDBNull(dr("PeriodUsedADG")), 0, CSng(dr("PeriodUsedADG")))
                    .PeriodDeathLossPerc = If(IsDBNull(dr("PeriodDeathLossPerc")), 0, CSng(dr("PeriodDeathLossPerc")))
                    .PeriodInputtedDMI = If(IsDBNull(dr("PeriodInputtedDMI")), 0, CSng(dr("PeriodInputtedDMI")))
                    .PeriodProjectedDMI = If(IsDBNull(dr("PeriodProjectedDMI")), 0, CSng(dr("PeriodProjectedDMI")))
                    .PeriodUsedDMI = If(IsDBNull(dr("PeriodUsedDMI")), 0, CSng(dr("PeriodUsedDMI")))
                    .PeriodAvgNEm = If(IsDBNull(dr("PeriodAvgNEm")), 0, CSng(dr("PeriodAvgNEm")))
                    .PeriodAvgNEg = If(IsDBNull(dr("PeriodAvgNEg")), 0, CSng(dr("PeriodAvgNEg")))
                    .PeriodStartNumAnimals = If(IsDBNull(dr("PeriodStartNumAnimals")), 0, CInt(dr("PeriodStartNumAnimals")))
                    ' Body condition score is the one numeric column whose NULL default is 5
                    ' rather than 0.
                    .PeriodBCS9 = If(IsDBNull(dr("PeriodBCS9")), 5, CSng(dr("PeriodBCS9")))
                    .PeriodManualDMIAdj = If(IsDBNull(dr("PeriodManualDMIAdj")), 0, CSng(dr("PeriodManualDMIAdj")))
                    .PeriodManualEnvAdj = If(IsDBNull(dr("PeriodManualEnvAdj")), 0, CSng(dr("PeriodManualEnvAdj")))
                    ' CBool turns any nonzero stored value into True and zero into False.
                    .PeriodClosed = If(IsDBNull(dr("PeriodClosed")), False, CBool(dr("PeriodClosed")))
                    .PeriodClosedDate = If(IsDBNull(dr("PeriodClosedDate")), DefaultDate, CDate(dr("PeriodClosedDate")))
                    .PeriodTemperature = If(IsDBNull(dr("PeriodTemperature")), 0, CSng(dr("PeriodTemperature")))
                    .PeriodWindSpeed = If(IsDBNull(dr("PeriodWindSpeed")), 0, CSng(dr("PeriodWindSpeed")))
                    .PeriodMudDepth = If(IsDBNull(dr("PeriodMudDepth")), 0, CSng(dr("PeriodMudDepth")))
                    .PeriodCoatCondition = If(IsDBNull(dr("PeriodCoatCondition")), "", CStr(dr("PeriodCoatCondition")))
                    .PeriodHairDepth = If(IsDBNull(dr("PeriodHairDepth")), 0, CSng(dr("PeriodHairDepth")))

                End With

            Next

        Catch ex As OleDb.OleDbException
            ' After the message, the periods converted before the failure are returned.
            MessageBox.Show(RM.GetString("An error occurred when retrieving a Feed from the database.") & vbNewLine & vbNewLine _
                        & RM.GetString("The exception was:") & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine _
                        & RM.GetString("Please try again."), "Error Retrieving Feedlot from Database", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return PeriodList
        End Try

        'function fill returns the complete list of records
        Return PeriodList

    End Function

#End Region ' Fill List Object Functions

End Module
