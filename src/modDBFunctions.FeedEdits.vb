' Writes changes to feed records in the SQLite database: it removes a feed from every recipe, sets
' one named column of a feed row, or rewrites every stored column of a feed row from a clsFeed
' object. Each routine first calls OpenSQLConnectionWithPW and then runs one SQL statement on the
' shared SQLConn. The statements are built by string concatenation, with text values passed
' through SQLStr and numbers formatted with the invariant culture so decimals always use a period.
' The two update routines run their statement inside a transaction that is committed on success
' and rolled back on failure. All three routines show a failure in a message box instead of
' passing it on to the caller.
Imports System.Data.SQLite
Imports System.Globalization

Partial Module modDBFunctions

#Region "Variables and Constants for the SQL Data Access Layer"

#End Region

#Region "Functions to Delete/Update/Edit Feed Data"

    ''' <summary>
    ''' Removes every RecipeFeeds row with this FeedID, so the feed drops out of all recipes; the
    ''' FeedData row itself is left in place. Errors are only shown to the user, so the caller
    ''' cannot tell whether the delete succeeded.
    ''' </summary>
    Public Sub DBDeleteFeedFromRecipeFeeds(FeedID As Long)
        Dim sqlstr As String
        ' For FeedID 42 the statement is DELETE FROM RecipeFeeds WHERE ((RecipeFeeds.FeedID)=42);
        sqlstr = "DELETE FROM RecipeFeeds WHERE ((RecipeFeeds.FeedID)=" & CStr(FeedID) & ");"

        ' Opened before the command is created so that SQLConn is ready for it.
        OpenSQLConnectionWithPW("", "")
        Dim oCmd As New SQLiteCommand(sqlstr, SQLConn)
        Try
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            oCmd.Dispose()

            MessageBox.Show(RM.GetString("An error occurred when trying to delete a Feed from all Recipes in the database.") & vbCrLf & vbCrLf &
                            RM.GetString("The Feed ID is") & " '" & CStr(FeedID) & "'" & vbCrLf & vbCrLf &
                            "The exception was:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                            RM.GetString("Please try again."),
                            "Error Deleting Feed from Database", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
        oCmd.Dispose()
    End Sub


    ''' <summary>
    ''' Updates the single FeedData column named by Variable for the row with Feed.FeedID. In the
    ''' same statement it stamps LastUpdateDate, may set EditedBy, and may also rewrite the five L1
    ''' 1X energy columns from the object. An empty Variable, a Nothing newValue or a name missing
    ''' from the Select Case writes nothing.
    ''' </summary>
    Public Sub DBEditFeed(Feed As clsFeed, Variable As String, newValue As Object,
            Optional LastEditedBy As String = "", Optional UpdateL1_1XValues As Boolean = True)

        Dim sqlstr, newStr, whereClause, LU_Str, EditStr, L1_1XStr As String
        LU_Str = ", LastUpdateDate='" & SQLDateTimeStr(Now) & "'"  'This always changes when any variable is changed.  

        OpenSQLConnectionWithPW("", "")

        ' A missing feed object returns without any message.
        If IsNothing(Feed) Then Exit Sub
        If Feed.FeedID <= 0 Then Exit Sub   'If FeedID not defined, then can't find it for editing in database.

        whereClause = " WHERE FeedID=" & CStr(Feed.FeedID) & ";"

        ' EditedBy is appended only when an editor name is given and the column being edited is
        ' not EditedBy itself, so that the SET list never names EditedBy twice.
        If LastEditedBy = "" Or Variable = "LastEditedBy" Or Variable = "EditedBy" Then
            EditStr = ""
        Else
            EditStr = ", EditedBy='" & modDBFunctions.SQLStr(LastEditedBy) & "'"
        End If

        ' This comes after the EditStr test, which already checked both spellings, so only the
        ' column name changes here.
        If Variable = "LastEditedBy" Then Variable = "EditedBy" 'so the variable names reconcile

        ' The L1 values are written from the object as it is at the call, whichever column is
        ' being edited. Passing False leaves those database columns unchanged.
        If UpdateL1_1XValues Then
            With Feed
                ' Property and column names differ here: for example, L1_per_TDN_1X goes to
                ' L1_TDN_1X and L1_MEng_1X_Conc goes to L1_ME_1X.
                L1_1XStr = ", L1_TDN_1X=" & .L1_per_TDN_1X.ToString(CultureInfo.InvariantCulture) &
                    ", L1_DE_1X=" & .L1_DE_1X_Conc.ToString(CultureInfo.InvariantCulture) &
                    ", L1_ME_1X=" & .L1_MEng_1X_Conc.ToString(CultureInfo.InvariantCulture) &
                    ", L1_NEm_1X=" & .L1_NEm_1X_Conc.ToString(CultureInfo.InvariantCulture) &
                    ", L1_NEg_1X=" & .L1_NEg_1X_Conc.ToString(CultureInfo.InvariantCulture)
            End With
        Else
            L1_1XStr = ""
        End If
        If Variable <> "" And Not IsNothing(newValue) Then
            ' Variable is inserted into the SQL as a column name, so only the names listed in
            ' these cases can reach the UPDATE; every other name leaves through Case Else.
            Select Case Variable
                Case "FeedName", "Source", "SourceID", "Mill_ID", "JALNENEX_ID",
                     "FeedType", "Notes", "LastEditedBy", "EditedBy", "FeedDataSource"

                    ' Text columns are passed through SQLStr and wrapped in single quotes.
                    newStr = "'" & modDBFunctions.SQLStr(CStr(newValue)) & "'"
                Case "FeedID"
                    ' The conversions in these cases run outside the Try, so a newValue that
                    ' cannot be converted raises an exception to the caller instead of showing a
                    ' message box.
                    newStr = CLng(newValue).ToString

                Case "Price_LastUpdateDate"
                    newStr = "'" & SQLDateTimeStr(CDate(newValue)) & "'"

                Case "WorkingPrice", "Density", "DM",
                     "NEm", "NEg", "CP", "EE", "Ca",
                     "P", "Inputted_TDN", "Inputted_NEm", "Inputted_NEg",
                     "ADIP", "NDIP", "NFC", "NDF", "Lignin",
                     "Ash", "TFA_EE", "TFA_DM",
                     "C12_0", "C14_0", "C16_0", "C16_1", "C18_0", "C18_1_Trans", "C18_1_Cis",
                     "C18_2", "C18_3", "OtherLipid",
                     "Prot_A_ID", "Prot_B1_ID", "Prot_B2_ID", "PAF",
                     "Conc", "CoProduct",
                     "L1_per_TDN_1X", "L1_DE_1X_Conc", "L1_MEng_1X_Conc", "L1_NEm_1X_Conc", "L1_NEg_1X_Conc"

                    ' Numeric columns, the ID columns in this list included, go through Single and
                    ' the invariant culture; a value of 12.5 is written as 12.5 whatever the
                    ' user's locale.
                    newStr = CSng(newValue).ToString(CultureInfo.InvariantCulture)

                Case "VaryDM", "Purchased", "OnFarm", "Available"
                    ' CInt of a Visual Basic Boolean gives -1 for True and 0 for False, so a True
                    ' flag is stored as -1.
                    newStr = CInt(CBool(newValue)).ToString
                Case Else
                    Exit Sub
            End Select

            ' For example, setting DM to 88 on FeedID 7 with an editor name and UpdateL1_1XValues
            ' False gives UPDATE FeedData SET DM=88, EditedBy='name', LastUpdateDate='stamp' WHERE
            ' FeedID=7;
            sqlstr = "UPDATE FeedData SET " & Variable & "=" & newStr & EditStr & L1_1XStr & LU_Str & whereClause
            ' The transaction lets a failed statement be rolled back before the error is shown.
            Dim oTrans As SQLiteTransaction = SQLConn.BeginTransaction
            Dim cmd As SQLiteCommand = SQLConn.CreateCommand
            cmd.Transaction = oTrans

            Try
                cmd.CommandText = sqlstr
                cmd.ExecuteNonQuery()
                oTrans.Commit()
            Catch ex As Exception
                oTrans.Rollback()
                cmd.Dispose()

                MessageBox.Show(RM.GetString("An error occurred when trying to edit a Feed in the database.") & vbCrLf & vbCrLf &
                                RM.GetString("The Feed Name is") & "'" & Feed.Name & " '" & vbCrLf & vbCrLf &
                                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                                RM.GetString("Please try again."),
                                RM.GetString("Error Editing Feed in Database"),
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            cmd.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' Overwrites every listed column of one FeedData row with the object's current property
    ''' values. LastUpdateDate and EditedBy are written as the object holds them, not stamped with
    ''' the current time as DBEditFeed does.
    ''' </summary>
    Public Sub DBUpdateFeed(Feed As clsFeed, Optional FeedId As Long = -1)

        Dim sqlText, whereClause As String

        OpenSQLConnectionWithPW("", "")

        With Feed  'Build command string.
            ' A positive FeedId argument selects the row with that ID; otherwise the row is
            ' matched by name, source, source ID and mill ID.
            If FeedId > 0 Then
                whereClause = " WHERE ((FeedID=" & CStr(FeedId) & "));"
            Else  'Don't expect this to be used since the FeedID should be defined at this point when updating feed.
                ' The match uses the object's current name, source, source ID and mill ID, the
                ' same values the SET list writes. If any of them was changed on the object, the
                ' row holding the old values is not matched and nothing is updated, without any
                ' error.
                whereClause = " WHERE ((FeedName='" & SQLStr(.Name) & "') AND (Source='" & SQLStr(.Source) & "') AND (SourceID='" & SQLStr(.SourceID) & "') AND (Mill_ID='" & SQLStr(.Mill_ID) & "')); "
            End If

            ' Booleans use CInt, giving -1 or 0 as in DBEditFeed. Price_LastUpdateDate is
            ' formatted here with SQLDateStr, while DBEditFeed uses SQLDateTimeStr.
            sqlText = "UPDATE FeedData Set FeedName='" & SQLStr(.Name) & "', " &
                    "Source='" & SQLStr(.Source) & "', " &
                    "SourceID='" & SQLStr(.SourceID) & "', " &
                    "Mill_ID='" & SQLStr(.Mill_ID) & "', " &
                    "FeedType='" & SQLStr(.FeedType) & "', " &
                    "VaryDM=" & CInt(.VaryDM) & ", " &
                    "WorkingPrice=" & .WorkingPrice.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Purchased=" & CInt(.Purchased) & ", " &
                    "OnFarm=" & CInt(.OnFarm) & ", " &
                    "Available=" & CInt(.Available) & ", " &
                    "Density=" & .Density.ToString(CultureInfo.InvariantCulture) & ", " &
                    "FeedDataSource='" & SQLStr(.FeedDataSource) & "', " &
                    "DM=" & .DM.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Conc=" & .Conc.ToString(CultureInfo.InvariantCulture) & ", " &
                    "CP=" & .CP.ToString(CultureInfo.InvariantCulture) & ", " &
                    "EE=" & .EE.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Ca=" & .Ca.ToString(CultureInfo.InvariantCulture) & ", " &
                    "P=" & .P.ToString(CultureInfo.InvariantCulture) & ", " &
                    "CoProduct=" & .CoProduct.ToString(CultureInfo.InvariantCulture) & ", " &
                    "LastUpdateDate='" & SQLDateTimeStr(.LastUpdateDate) & "', " &
                    "Notes='" & SQLStr(.Notes) & "' , " &
                    "Price_LastUpdateDate='" & SQLDateStr(.Price_LastUpdateDate) & "', " &
                    "EditedBy='" & SQLStr(.LastEditedBy) & "', " &
                    "Inputted_TDN=" & .Inputted_TDN.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Inputted_NEm=" & .Inputted_NEm.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Inputted_NEg=" & .Inputted_NEg.ToString(CultureInfo.InvariantCulture) & ", " &
                    "ADIP=" & .ADIP.ToString(CultureInfo.InvariantCulture) & ", " &
                    "NDIP=" & .NDIP.ToString(CultureInfo.InvariantCulture) & ", " &
                    "NFC=" & .NFC.ToString(CultureInfo.InvariantCulture) & ", " &
                    "NDF=" & .NDF.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Lignin=" & .Lignin.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Ash=" & .Ash.ToString(CultureInfo.InvariantCulture) & ", " &
                    "TFA_EE=" & .TFA_EE.ToString(CultureInfo.InvariantCulture) & ", " &
                    "TFA_DM=" & .TFA_DM.ToString(CultureInfo.InvariantCulture) & ", " &
            "C12_0=" & .C12_0.ToString(CultureInfo.InvariantCulture) & ", " &
                    "C14_0=" & .C14_0.ToString(CultureInfo.InvariantCulture) & ", " &
                    "C16_0=" & .C16_0.ToString(CultureInfo.InvariantCulture) & ", " &
                    "C16_1=" & .C16_1.ToString(CultureInfo.InvariantCulture) & ", " &
                    "C18_0=" & .C18_0.ToString(CultureInfo.InvariantCulture) & ", " &
                    "C18_1_Trans=" & .C18_1_Trans.ToString(CultureInfo.InvariantCulture) & ", " &
                    "C18_1_Cis=" & .C18_1_Cis.ToString(CultureInfo.InvariantCulture) & ", " &
                    "C18_2=" & .C18_2.ToString(CultureInfo.InvariantCulture) & ", " &
                    "C18_3=" & .C18_3.ToString(CultureInfo.InvariantCulture) & ", " &
                    "OtherLipid=" & .OtherLipid.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Prot_A_ID=" & .Prot_A_ID.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Prot_B1_ID=" & .Prot_B1_ID.ToString(CultureInfo.InvariantCulture) & ", " &
                    "Prot_B2_ID=" & .Prot_B2_ID.ToString(CultureInfo.InvariantCulture) & ", " &
                    "PAF=" & .PAF.ToString(CultureInfo.InvariantCulture) & ", " &
                    "L1_TDN_1X=" & .L1_per_TDN_1X.ToString(CultureInfo.InvariantCulture) & ", " &
                    "L1_DE_1X=" & .L1_DE_1X_Conc.ToString(CultureInfo.InvariantCulture) & ", " &
                    "L1_ME_1X=" & .L1_MEng_1X_Conc.ToString(CultureInfo.InvariantCulture) & ", " &
                    "L1_NEm_1X=" & .L1_NEm_1X_Conc.ToString(CultureInfo.InvariantCulture) & ", " &
                    "L1_NEg_1X=" & .L1_NEg_1X_Conc.ToString(CultureInfo.InvariantCulture) &
                    whereClause
        End With

        ' The commit is reached only after ExecuteNonQuery succeeds; on an exception the rollback
        ' leaves the row as it was.
        Dim oTrans As SQLiteTransaction = SQLConn.BeginTransaction
        Dim cmd As SQLiteCommand = SQLConn.CreateCommand
        cmd.Transaction = oTrans

        Try
            cmd.CommandText = sqlText
            cmd.ExecuteNonQuery()
            oTrans.Commit()
        Catch ex As Exception
            oTrans.Rollback()
            cmd.Dispose()

            ' The message shows Feed.FeedID from the object, which may differ from the FeedId
            ' argument used in the WHERE clause.
            MessageBox.Show(RM.GetString("An error occurred when trying to update a Feed in the database.") & vbCrLf & vbCrLf &
                                RM.GetString("The Feed ID is") & " '" & CStr(Feed.FeedID) & "'" & vbCrLf & vbCrLf &
                                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                                RM.GetString("Please try again."),
                                "Error Updating Feed in Database", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

        cmd.Dispose()
    End Sub


#End Region

End Module
