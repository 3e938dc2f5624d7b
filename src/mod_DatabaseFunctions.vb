Imports System.Data.OleDb

Module mod_DatabaseFunctions

#Region "Database Cmds"

   ''' <summary>
   ''' Builds the search pattern by prefixing "*." to the extension, so "txt" becomes "*.txt"; pass
   ''' the extension without its dot, since ".txt" would give "*..txt". Only the top level of the
   ''' directory is searched.
   ''' </summary>
   Public Sub DeleteFilesByExtension(ByVal directory As String, ByVal extension As String)
      ' deletes all files in directory with extention (txt for example)
      Dim files() As String = System.IO.Directory.GetFiles(directory, "*." & extension)

      For Each file As String In files
         ' Each delete has its own Try, so one failing file does not stop the loop from trying the
         ' rest.
         Try
            System.IO.File.Delete(file)
         Catch ex As Exception
            'you can ignore this exception, but locked files will not be deleted
         End Try
      Next
   End Sub

   Public Sub CompactAccessDB(ByVal FilePathName As String)
   End Sub

#End Region

#Region "Feed Library"
   ''' <summary>
   ''' Opens the feed library database, reads the first Feeds row matching the four-part key into a
   ''' Hashtable, then, unless the feed type is "Composite", adds columns from Feeds_Chemical,
   ''' Feeds_Chemical_II and Feeds_Chemical_III using the same key and builds a clsFeed from the
   ''' table. A Composite feed gets a clsFeed built from "Empty Feed" instead of the values read.
   ''' </summary>
   Public Function Get_Feed_From_Feedbank(ByVal FeedLibPathName As String, ByVal Pwd As String, ByVal Name As String, ByVal Source As String, ByVal SourceID As String, ByVal Mill_ID As String) As Object
      Dim newFeed As clsFeed = Nothing
      Dim TheFeedValues As New Hashtable
      Dim FeedDataSource, WorkingPwd, Notes As String

      FeedDataSource = ""
      WorkingPwd = ""
      Notes = ""
      Dim strDBSourceFL As String
      ' The Jet database password clause is appended only when Pwd is non-empty; otherwise the
      ' connection string is the provider prefix plus the data source alone.
      If Pwd <> "" Then
         strDBSourceFL = FL_DB_Provider & "Data Source=" & FeedLibPathName & ";Jet OLEDB:Database Password=" & Pwd
      Else
         strDBSourceFL = FL_DB_Provider & "Data Source=" & FeedLibPathName
      End If
      Dim FeedLibConn As New OleDbConnection(strDBSourceFL)
      FeedLibConn.Open()

      ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls must
      ' follow the order of the "?" marks in the SQL. Nothing arguments are sent as "".
      Dim strSQL As String = "SELECT * FROM Feeds WHERE Source = ? AND SourceID = ? AND FeedName = ? AND Mill_ID = ?"
      Dim objCmd As New OleDbCommand(strSQL, FeedLibConn)
      objCmd.Parameters.AddWithValue("@Source", If(Source, ""))
      objCmd.Parameters.AddWithValue("@SourceID", If(SourceID, ""))
      objCmd.Parameters.AddWithValue("@FeedName", If(Name, ""))
      objCmd.Parameters.AddWithValue("@Mill_ID", If(Mill_ID, ""))
      Dim objReader As OleDbDataReader
      ' If the query fails, the connection is closed before the error is rethrown as an
      ' ApplicationException with a localized prefix.
      Try
         objReader = objCmd.ExecuteReader()
      Catch ex As Exception
         FeedLibConn.Close()
         Throw New ApplicationException(RM.GetString("Retrieve Feed Error") & ":  " & ex.Message)
      End Try
      ' Only the first matching row is read. With no match the table stays empty, and
      ' TheFeedValues("FeedType") yields Nothing; CStr of that is "", which is not "Composite", so
      ' the chemistry queries still run and clsFeed receives only what they find.
      If objReader.HasRows Then
         objReader.Read()
         TheFeedValues.Add("FeedName", objReader("FeedName"))
         TheFeedValues.Add("Source", objReader("Source"))
         TheFeedValues.Add("SourceID", objReader("SourceID"))
         TheFeedValues.Add("Mill_ID", objReader("Mill_ID"))
         TheFeedValues.Add("FeedType", objReader("FeedType"))
         TheFeedValues.Add("LastUpdateDate", objReader("LastUpdateDate"))
         ' The reader indexer throws for an unknown column name, so a library without an EditedBy
         ' column stores "" instead.
         Try
            TheFeedValues.Add("EditedBy", objReader("EditedBy"))
         Catch ex As Exception
            TheFeedValues.Add("EditedBy", "")
         End Try
         ' When there is no WorkingPrice column, the BasePrice column's value is stored under the
         ' WorkingPrice key.
         Try
            TheFeedValues.Add("WorkingPrice", objReader("WorkingPrice"))
         Catch ex As Exception
            TheFeedValues.Add("WorkingPrice", objReader("BasePrice"))
         End Try
         TheFeedValues.Add("Price_LastUpdateDate", objReader("Price_LastUpdateDate"))
         ' The AvailableInMill column is stored under the shorter key "Available".
         TheFeedValues.Add("Available", objReader("AvailableInMill"))
         TheFeedValues.Add("Density", objReader("Density"))
         ' These three text fields have DBNull replaced by "". The other fields are stored as read
         ' and may hold DBNull.
         If Not IsDBNull(objReader("FeedDataSource")) Then
            FeedDataSource = objReader("FeedDataSource")
         Else
            FeedDataSource = ""
         End If
         If Not IsDBNull(objReader("PWD")) Then
            WorkingPwd = objReader("PWD")
         Else
            WorkingPwd = ""
         End If
         If Not IsDBNull(objReader("Notes")) Then
            Notes = objReader("Notes")
         Else
            Notes = ""
         End If
         TheFeedValues.Add("FeedDataSource", FeedDataSource)
         TheFeedValues.Add("Password", WorkingPwd)
         TheFeedValues.Add("Notes", Notes)

         TheFeedValues.Add("Purchased", CBool(objReader("Purchased")))
      End If
      ' Now get the Chemistry Values
      If CStr(TheFeedValues("FeedType")) <> "Composite" Then
         ' The WHERE clause here starts with FeedName, so the parameters are added in that order
         ' to match, not in the order used for the Feeds query.
         strSQL = "SELECT * FROM Feeds_Chemical WHERE FeedName = ? AND Source = ? AND SourceID = ? AND Mill_ID = ?"
         objCmd = New OleDbCommand(strSQL, FeedLibConn)
         objCmd.Parameters.AddWithValue("@FeedName", If(Name, ""))
         objCmd.Parameters.AddWithValue("@Source", If(Source, ""))
         objCmd.Parameters.AddWithValue("@SourceID", If(SourceID, ""))
         objCmd.Parameters.AddWithValue("@Mill_ID", If(Mill_ID, ""))
         Try
            objReader = objCmd.ExecuteReader()
         Catch ex As Exception
            FeedLibConn.Close()
            Throw New ApplicationException(RM.GetString("Retrieve Feed Error") & ":  " & ex.Message)
         End Try
         If objReader.HasRows Then
            objReader.Read()
            ' Hashtable.Add throws on a duplicate key, so each key must be added only once along
            ' any path through this method.
            TheFeedValues.Add("DM", objReader("DM"))
            TheFeedValues.Add("Conc", objReader("Conc"))
            TheFeedValues.Add("CP", objReader("CP"))
            TheFeedValues.Add("ADIP", objReader("ADIP"))
            TheFeedValues.Add("NDIP", objReader("NDIP"))
            TheFeedValues.Add("NFC", objReader("NFC"))
            TheFeedValues.Add("NDF", objReader("NDF"))
            TheFeedValues.Add("Lignin", objReader("Lignin"))
            TheFeedValues.Add("Ash", objReader("Ash"))
            TheFeedValues.Add("EE", objReader("EE"))
            TheFeedValues.Add("TFA_EE", objReader("TFA_EE"))
            TheFeedValues.Add("TFA_DM", objReader("TFA_DM"))
            TheFeedValues.Add("C12_0", objReader("C12_0"))
            TheFeedValues.Add("C14_0", objReader("C14_0"))
            TheFeedValues.Add("C16_0", objReader("C16_0"))
            TheFeedValues.Add("C16_1", objReader("C16_1"))
            TheFeedValues.Add("C18_0", objReader("C18_0"))
            TheFeedValues.Add("C18_1_Trans", objReader("C18_1_Trans"))
            TheFeedValues.Add("C18_1_Cis", objReader("C18_1_Cis"))
            TheFeedValues.Add("C18_2", objReader("C18_2"))
            TheFeedValues.Add("C18_3", objReader("C18_3"))
            TheFeedValues.Add("OtherLipid", objReader("OtherLipid"))
            TheFeedValues.Add("Ca", objReader("Ca"))
            TheFeedValues.Add("P", objReader("P"))
            TheFeedValues.Add("Prot_A_ID", objReader("Prot_A_ID"))
            TheFeedValues.Add("Prot_B1_ID", objReader("Prot_B1_ID"))
            TheFeedValues.Add("Prot_B2_ID", objReader("Prot_B2_ID"))
         End If

         strSQL = "SELECT * FROM Feeds_Chemical_II WHERE FeedName = ? AND Source = ? AND SourceID = ? AND Mill_ID = ?"
         objCmd = New OleDbCommand(strSQL, FeedLibConn)
         objCmd.Parameters.AddWithValue("@FeedName", If(Name, ""))
         objCmd.Parameters.AddWithValue("@Source", If(Source, ""))
         objCmd.Parameters.AddWithValue("@SourceID", If(SourceID, ""))
         objCmd.Parameters.AddWithValue("@Mill_ID", If(Mill_ID, ""))
         Try
            objReader = objCmd.ExecuteReader()
         Catch ex As Exception
            FeedLibConn.Close()
            Throw New ApplicationException(RM.GetString("Retrieve Feed Error") & ":  " & ex.Message)
         End Try
         If objReader.HasRows Then
            objReader.Read()
            ' If Feeds_Chemical_II has no matching row, these three keys are simply absent from
            ' the table.
            TheFeedValues.Add("Inputted_NEg", objReader("Inputted_NEg"))
            TheFeedValues.Add("Inputted_NEm", objReader("Inputted_NEm"))
            TheFeedValues.Add("Inputted_TDN", objReader("Inputted_TDN"))
         End If

         strSQL = "SELECT * FROM Feeds_Chemical_III WHERE FeedName = ? AND Source = ? AND SourceID = ? AND Mill_ID = ?"
         objCmd = New OleDbCommand(strSQL, FeedLibConn)
         objCmd.Parameters.AddWithValue("@FeedName", If(Name, ""))
         objCmd.Parameters.AddWithValue("@Source", If(Source, ""))
         objCmd.Parameters.AddWithValue("@SourceID", If(SourceID, ""))
         objCmd.Parameters.AddWithValue("@Mill_ID", If(Mill_ID, ""))
         Try
            objReader = objCmd.ExecuteReader()
         Catch ex As Exception
            FeedLibConn.Close()
            Throw New ApplicationException(RM.GetString("Retrieve Feed Error") & ":  " & ex.Message)
         End Try
         If objReader.HasRows Then
            objReader.Read()
            ' The generic Custom_1 and Custom_2 columns are stored under the keys "PAF" and
            ' "CoProduct".
            TheFeedValues.Add("PAF", objReader("Custom_1"))
            TheFeedValues.Add("CoProduct", objReader("Custom_2"))
         End If

         ' The connection is closed before the feed object is built, on both branches.
         FeedLibConn.Close()

         newFeed = New clsFeed(TheFeedValues)
         Return newFeed
      Else
         FeedLibConn.Close()
         newFeed = New clsFeed("Empty Feed")
         Return newFeed
      End If

   End Function
#End Region

#Region "Helper Fundtions"

   ''' <summary>
   ''' Reads column Var from the current row. A missing column adds its name to Errors: the first
   ''' gives "Could not pull in variables: A", and a later one for B makes it "Could not pull in
   ''' variables: A, B". DBNull becomes 0 when IsNumeric is True and "" otherwise.
   ''' </summary>
   Public Function ApplyValue(ByVal DR As OleDbDataReader, ByVal Var As String, ByRef Errors As String, Optional ByVal IsNumeric As Boolean = False) As Object
      Dim Answer As Object = Nothing
      Try
         Answer = DR(Var)
      Catch ex As Exception
         If Errors = "" Then
            Errors = "Could not pull in variables: " & Var
         Else
            Errors &= ", " & Var
         End If
         Answer = Nothing
      End Try
      ' A missing column leaves Answer as Nothing, and IsDBNull(Nothing) is False, so that case
      ' returns Nothing rather than "" or 0.
      If IsDBNull(Answer) Then
         If Not IsNumeric Then
            Answer = ""
         Else
            Answer = 0
         End If
      End If
      Return Answer
   End Function

#End Region
End Module
