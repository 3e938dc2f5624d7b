' Reads recipes from a password-protected Access (Jet) farm database through one shared OleDb
' connection. ProFarmDB_GetRecipes replaces that connection with one to the given file and returns
' its recipe names. FarmDB_Get_RecipeNames and FarmDB_Get_Recipe then query whichever file Sim_CN
' points to, reopening it only if it is closed. A recipe is built from its Recipes row plus its
' RecipeFeeds rows, and each feed is matched to the open feedlot's feeds by an ID that includes
' the mill.
Option Explicit On
Option Strict On
Imports System.Data.OleDb


Module mod_Farm_DB_Functions

    ''' <summary>
    ''' Shared by every function here. It must already be assigned before FarmDB_Get_RecipeNames or
    ''' FarmDB_Get_Recipe is called, since they only open a closed connection and never create one.
    ''' </summary>
    Public Sim_CN As OleDbConnection
    ''' <summary>
    ''' Ends with "; " so the Data Source clause can be appended directly after it.
    ''' </summary>
    Public DB_Provider As String = "Provider=Microsoft.Jet.OLEDB.4.0; "

    Public Const CurrentFarmFileVersion As Integer = 45



    ''' <summary>
    ''' Switches the shared connection to the named file and returns its recipe names in RecipeIndex
    ''' order. An empty path returns an empty list without touching the connection.
    ''' </summary>
    Public Function ProFarmDB_GetRecipes(ByVal FarmDB_PathAndName As String) As List(Of String)
        'Assume that the filename is good and that the database exists
        Dim FarmRecNames As New List(Of String)
        '_____________________________________

        If FarmDB_PathAndName = "" Then Return FarmRecNames


        Dim MyConnectionString As String
        Dim BadDatas As String


        ' For farm.mdb this yields "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=farm.mdb;Jet
        ' OLEDB:Database Password=" followed by FarmFilePwd.
        MyConnectionString = DB_Provider & _
           "Data Source=" & FarmDB_PathAndName & _
           ";Jet OLEDB:Database Password=" & FarmFilePwd

        'Open connection to the database

        BadDatas = ""
        If FarmDB_PathAndName = "" Then GoTo ConnectionOK

        'Close connection to Sim database
        If Not IsNothing(Sim_CN) Then
            ' Any error while closing the old connection is ignored, so the new file can still be
            ' opened.
            Try
                Sim_CN.Close()
            Catch ex As Exception
            End Try
            Sim_CN = Nothing
        End If

        'Open connection to the Sim database
        Sim_CN = New OleDbConnection(MyConnectionString)

ConnectionOK:
        If Sim_CN.State = ConnectionState.Closed Then Sim_CN.Open()


        FarmRecNames = FarmDB_Get_RecipeNames()


        Return FarmRecNames

    End Function

    ''' <summary>
    ''' Returns names in RecipeIndex order with duplicates kept; an empty Recipes table gives an
    ''' empty list.
    ''' </summary>
    Public Function FarmDB_Get_RecipeNames() As List(Of String)
        Dim FarmRecNames As New List(Of String)

        'Assume that the connection to the database has been opened previously
        If Sim_CN.State = ConnectionState.Closed Then Sim_CN.Open()


        Dim SQLstr As String
        SQLstr = "SELECT RecipeName FROM Recipes ORDER BY RecipeIndex"

        Dim MyCommand As OleDbCommand = New OleDbCommand(SQLstr, Sim_CN)
        'Create a datareader and execute it
        Dim DR As OleDbDataReader
        Dim cRecipeName As String
        ' A failed query is rethrown as ApplicationException, with the provider's message placed
        ' after the localized prefix.
        Try
            DR = MyCommand.ExecuteReader()
        Catch e As Exception
            Throw New ApplicationException(RM.GetString("Load Farm Error (FarmFeeds)") & ":  " & e.Message)
        End Try

        Do While DR.Read()
            cRecipeName = CType(DR("RecipeName"), String)

            FarmRecNames.Add(cRecipeName)
        Loop
        DR.Close()
        MyCommand.Dispose()
        DR = Nothing
        MyCommand = Nothing

        Return FarmRecNames
    End Function


    ''' <summary>
    ''' Builds a clsRecipe from the first Recipes row matching RecipeName, then adds its feeds in
    ''' FdIndex order.
    ''' </summary>
    Public Function FarmDB_Get_Recipe(ByVal RecipeName As String) As clsRecipe
        'Assume that the connection to the database has been opened previously
        If Sim_CN.State = ConnectionState.Closed Then Sim_CN.Open()


        Dim SQLstr As String, Formulator As String, DateFormulated, DateLastEdited As Date, Notes As String
        SQLstr = "SELECT * FROM Recipes WHERE RecipeName = ?"

        Dim MyCommand As OleDbCommand = New OleDbCommand(SQLstr, Sim_CN)
        ' OleDb binds parameters by position to each ?, so the name given here plays no part in
        ' matching.
        MyCommand.Parameters.AddWithValue("RecipeName", RecipeName)


        Dim DR As OleDbDataReader
        'Create a datareader and execute it
        DR = MyCommand.ExecuteReader()
        Dim MissingData As String = ""

        DR.Read()
        '______________________________________________________________________
        RecipeName = CStr(DR("RecipeName"))


        ' ApplyValue handles missing fields for each of these reads and also receives MissingData.
        Formulator = CStr(ApplyValue(DR, "Formulator", MissingData, False))
        DateFormulated = CDate(CStr(ApplyValue(DR, "DateFormulated", MissingData, False)))
        DateLastEdited = CDate(CStr(ApplyValue(DR, "DateLastEdited", MissingData, False)))
        Notes = CStr(ApplyValue(DR, "Notes", MissingData, False))
        DR.Close()
        MyCommand.Dispose()


        Dim R As New clsRecipe(RecipeName, "")
        R.Formulator = Formulator
        ' The dates are parsed to Date and turned back into text, so the stored strings take the
        ' current culture's date format.
        R.DateFormulated = CStr(DateFormulated)
        R.DateLastEdited = CStr(DateLastEdited)
        R.Notes = Notes
        '______________________________________________________________________
        Dim FeedName As String, Source As String, SourceID As String, Mill_ID As String
        Dim FeedID As String
        Dim FeedingSheet_Exclude As Boolean

        SQLstr = "SELECT * FROM RecipeFeeds WHERE RecipeName = ? ORDER BY FdIndex"
        Dim MyCommand2 As OleDbCommand = New OleDbCommand(SQLstr, Sim_CN)
        MyCommand2.Parameters.AddWithValue("RecipeName", RecipeName)
        Dim DR2 As OleDbDataReader = MyCommand2.ExecuteReader()
        Do While DR2.Read()
            FeedName = CType(DR2("FeedName"), String)
            Source = CType(DR2("Source"), String)
            SourceID = CType(DR2("SourceID"), String)
            Mill_ID = CType(DR2("Mill_ID"), String)

            Dim perTopdress As Single
            ' A missing column or a null value makes the cast throw, and the value then falls back
            ' to 0.
            Try
                perTopdress = CType(DR2("per_Topdress"), Single)

            Catch ex As Exception
                perTopdress = 0
            End Try

            ' As with per_Topdress, any failure here falls back to False.
            Try
                FeedingSheet_Exclude = CType(DR2("FeedingSheet_Exclude"), Boolean)
            Catch ex As Exception
                FeedingSheet_Exclude = False
            End Try


            ' Builds the same ID-with-mill key that the feed lookup below compares against
            ' IDWithMill.
            FeedID = GetFeedID(FeedName, Source, SourceID, Mill_ID)

            Dim perDM As Single
            perDM = CType(DR2("perDM"), Single)
            ' The feed goes in as the open feedlot's own feed with this ID (with mill); a feed the
            ' feedlot lacks is left out. RecipeFeedID -1 marks a feed not yet saved.
            Dim Fd As clsFeed = FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds").Find(Function(F) F.IDWithMill = FeedID)
            ' Each added feed also gets its own -1 entry in RecipeFeedID.
            If Fd IsNot Nothing Then R.Add_Feed(Fd, perDM) : R.RecipeFeedID.Add(-1)


        Loop
        DR2.Close()

        Return R

    End Function


End Module
