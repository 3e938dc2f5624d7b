' Writes cattle groups and economics templates to the SQLite database and deletes them, and edits
' single fields of economics templates. Each routine opens the module's shared SQLConn through
' OpenSQLConnectionWithPW, builds one SQL string by concatenation, and runs it. Errors from
' running that SQL are caught and shown in a message box instead of being thrown, so callers get
' no failure signal except a -1 from DBGetGroupID. A record is found either by its numeric ID or
' by its name together with the calendar date in a date column. When a full group object is added,
' DBAddCattleGroup goes on to DBGetGroupID and then DBAddPeriod for each period. When a full
' economics object is added, DBAddEconomics goes on to DBGetEconID.
Option Explicit On
Imports System.Data.SQLite
Imports System.Text
Partial Module modDBFunctions

#Region "Public Variables"

#End Region

    ''' <summary>
    ''' With no object, only GroupName and GroupArrivalDate are inserted, and this statement does
    ''' not set LastUpdateDate. With an object, every other column comes from the object's fields,
    ''' and the name comes from CattleGroup.GroupName, not the GroupName parameter. The arrival date
    ''' always comes from the GroupArrivalDate parameter. After a successful insert, the object gets
    ''' its new GroupID and its periods are inserted under that ID.
    ''' </summary>
    Public Sub DBAddCattleGroup(ByVal GroupName As String, ByVal GroupArrivalDate As Date, Optional ByRef CattleGroup As clsCattleGroup = Nothing)

        Dim curSQLStr As String
        Dim GroupArrivalDateStr As String
        Dim LastUpdateDateStr As String

        ' The timestamp is taken once, before any SQL is built, and only the full insert uses it.
        LastUpdateDateStr = SQLDateTimeStr(Now)
        GroupArrivalDateStr = SQLDateStr(GroupArrivalDate)

        ' The command below is built on the module's SQLConn, so the connection is opened before
        ' the statement runs.
        OpenSQLConnectionWithPW("", "")

        If IsNothing(CattleGroup) Then
            curSQLStr = "INSERT INTO CattleGroups ( GroupName, GroupArrivalDate ) " &
                        "VALUES ( '" & SQLStr(GroupName) & "', '" & GroupArrivalDateStr & "' );"
        Else
            With CattleGroup
                ' Numbers are written with the invariant culture so the decimal separator is
                ' always a point. Under a culture that writes 1.5 as "1,5", the comma would split
                ' one value into two and break the column count. Booleans go through CInt, so True
                ' is stored as -1 and False as 0.
                curSQLStr = "INSERT INTO CattleGroups ( GroupName, GroupArrivalDate, ParentGroupID, ParentGroupName, ParentGroupArrivalDate, EconID, EconName, EconDate, EnvName, LastUpdateDate, Notes, PurchaseDate, NumAnimalsPurchased, PurchasePrice, YardageFee, InterestOnAnimals, InterestOnFeed, TruckingInFee, ProcessingInFee, NumImplants, ImplantCost, BetaAgonistUsed, SalePercentChoice, SaleSelectPrice, SaleChoicePrice, TruckingOutFee, SalesFee, PurchaseInWeight, PurchaseInBCS9, PurchaseInShrink, SaleOutWeight, SaleOutBCS9, SaleOutShrink, Sex, FrameSize, BreedType, PurchaseInAgeDays, AdjustDMI, JALNENEXIntakeBiasAdjust, AutoAdjustDMIEnv, AdjustMaintenance, AutoAdjustMaint, GroupClosed, SaleDate, NumAnimalsSold, NumAnimalsDied, NumAnimalsRefed, TotalPurchasePrice, TotalSalePrice, TotalFeedCost, TotalYardage, TotalIntOnAnimals, TotalIntOnFeed, TotalSalesCost, TotalCost, NetIncomePerHeadSold, NetIncome, GroupAvgNEm, GroupAvgNEg ) " &
                    "VALUES ( '" & SQLStr(.GroupName) & "', '" & GroupArrivalDateStr & "', " & .ParentGroupID & ", '" & SQLStr(.ParentGroupName) & "', '" & SQLDateStr(.ParentGroupArrivalDate) & "', " & .EconID & ", '" & SQLStr(.EconName) & "', '" & SQLDateStr(.EconDate) & "', '" & SQLStr(.EnvName) & "', '" & LastUpdateDateStr & "', '" & SQLStr(.Notes) & "', '" & SQLDateStr(.PurchaseDate) & "', " & .NumAnimalsPurchased & ", " & .PurchasePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .YardageFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .InterestOnAnimals.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .InterestOnFeed.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TruckingInFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .ProcessingInFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .NumImplants & ", " & .ImplantCost.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & CInt(.BetaAgonistUsed) & ", " & .SalePercentChoice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SaleSelectPrice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SaleChoicePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TruckingOutFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SalesFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .PurchaseInWeight.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .PurchaseInBCS9.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .PurchaseInShrink.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SaleOutWeight.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SaleOutBCS9.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SaleOutShrink.ToString(Globalization.CultureInfo.InvariantCulture) & ", '" & SQLStr(.Sex) & "', '" & SQLStr(.FrameSize) & "', '" & SQLStr(.BreedType) & "', " & .PurchaseInAgeDays & ", " & CInt(.AdjustDMI) & ", " & CInt(.JALNENEXIntakeBiasAdjust) & ", " & CInt(.AutoAdjustDMIEnv) & ", " & CInt(.AdjustMaintenance) & ", " & CInt(.AutoAdjustMaint) & ", " & CInt(.GroupClosed) & ", '" & SQLDateStr(.SaleDate) & "', " & .NumAnimalsSold & ", " & .NumAnimalsDied & ", " & .NumAnimalsRefed & ", " & .TotalPurchasePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TotalSalePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TotalFeedCost.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TotalYardage.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TotalIntOnAnimals.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TotalIntOnFeed.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TotalSalesCost.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TotalCost.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .NetIncomePerHeadSold.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .NetIncome.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .GroupAvgNEm.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .GroupAvgNEg.ToString(Globalization.CultureInfo.InvariantCulture) & ");"
            End With
        End If

        ' The command is created outside the Try, so only ExecuteNonQuery is guarded by the
        ' message box handler.
        Dim cmd = New SQLiteCommand(curSQLStr, SQLConn)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure the command is disposed here and Exit Sub skips the ID lookup and the
            ' period inserts, so the object's GroupID and periods are left as they were.
            cmd.Dispose()
            cmd = Nothing
            MessageBox.Show(RM.GetString("An error occurred when trying to add a Cattle Group to the database.") & vbCrLf & vbCrLf &
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                            RM.GetString("Please try again."),
                            RM.GetString("Error Adding Cattle Group"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try

        If Not IsNothing(CattleGroup) Then
            ' The row was inserted with the object's name and the GroupArrivalDate parameter, so
            ' the object takes that arrival date before the lookup and the periods match the row.
            CattleGroup.GroupArrivalDate = GroupArrivalDate
            ' The lookup matches on name plus calendar date, so if an earlier row has the same
            ' pair, its ID may be returned. If the lookup fails, -1 is assigned and then copied
            ' into every period.
            Dim curGroupID = DBGetGroupID(CattleGroup.GroupName, CattleGroup.GroupArrivalDate)
            CattleGroup.GroupID = curGroupID   'set the GroupID as it was known when it was added to the database 

            ' Each period is stamped with the group's ID, name and arrival date before DBAddPeriod
            ' runs, so the period rows point at the row just inserted. The whole group object is
            ' passed along with each period.
            For Each curPeriod In CattleGroup.Periods
                curPeriod.GroupID = CattleGroup.GroupID
                curPeriod.GroupName = CattleGroup.GroupName
                curPeriod.GroupArrivalDate = CattleGroup.GroupArrivalDate
                DBAddPeriod(curPeriod.PeriodName, curPeriod.PeriodStartDate, CattleGroup, curPeriod)
            Next
        End If

        ' On the success path the command is disposed only after every period has been handed to
        ' DBAddPeriod.
        cmd.Dispose()
        cmd = Nothing

    End Sub   'DBAddCattleGroup 

    ''' <summary>
    ''' Returns the GroupID of the first CattleGroups row whose name and arrival date match, or -1
    ''' if there is no match or the query fails. In either of those cases the user has already seen
    ''' a message box.
    ''' </summary>
    Public Function DBGetGroupID(ByVal GroupName As String, ByVal GroupArrivalDate As Date) As Long

        DBGetGroupID = -1L

        Dim DS = New DataTable
        Dim curSQLStr As String
        OpenSQLConnectionWithPW("", "")

        Try
            ' date() strips any time part from the stored value, so a row saved as a date with a
            ' time still matches on its calendar date alone.
            curSQLStr = "SELECT GroupID FROM CattleGroups WHERE (GroupName='" & SQLStr(GroupName) & "' AND date(GroupArrivalDate)='" & SQLDateStr(GroupArrivalDate) & "');"
            Using DA As New SQLiteDataAdapter(curSQLStr, SQLConn)
                DA.Fill(DS)
            End Using

            ' When nothing matches, DS has no rows and Rows(0) throws. The Catch then shows the
            ' message and the function keeps its -1.
            DBGetGroupID = CLng(DS.Rows(0)("GroupID"))

        Catch ex As Exception
            MessageBox.Show(RM.GetString("An error occurred when trying to retrieve a GroupID from the database.") & vbCrLf & vbCrLf &
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                            RM.GetString("Please try again."), RM.GetString("Error Getting GroupID"),
                            MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Function
        End Try

    End Function 'DBGetGroupID 

    ''' <summary>
    ''' Deletes by GroupID when a positive ID is given, and otherwise by name plus calendar arrival
    ''' date. When DeletePeriodsAlso is True, the group's Periods rows are removed first, and then
    ''' the CattleGroups row.
    ''' </summary>
    Public Sub DBDeleteCattleGroup(ByVal GroupName As String, ByVal GroupArrivalDate As Date, ByVal DeletePeriodsAlso As Boolean, Optional ByVal GroupID As Long = 0)

        Dim curSQLStr As String
        OpenSQLConnectionWithPW("", "")

        Try
            ' The default of 0, and any negative ID, fall through to the name-and-date branch.
            If GroupID > 0 Then   'use GroupID if it is available
                If DeletePeriodsAlso Then
                    ' The Periods delete and the CattleGroups delete are separate statements with
                    ' no transaction. If the second one fails, the periods are already gone while
                    ' the group row remains.
                    curSQLStr = "DELETE FROM Periods WHERE ((Periods.GroupID)=" & GroupID & ");"
                    Dim cmd = New SQLiteCommand(curSQLStr, SQLConn)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()

                    curSQLStr = "DELETE FROM CattleGroups WHERE ((CattleGroups.GroupID)=" & GroupID & ");"
                    cmd = New SQLiteCommand(curSQLStr, SQLConn)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                Else  'only delete the CattleGroup
                    curSQLStr = "DELETE FROM CattleGroups WHERE ((CattleGroups.GroupID)=" & GroupID & ");"
                    Dim cmd = New SQLiteCommand(curSQLStr, SQLConn)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                End If
            Else  'this is for older versions of the database that didn't have a GroupID (shouldn't be used with newer databases)
                If DeletePeriodsAlso Then
                    ' Matching on name and date removes every row with that pair, so duplicate
                    ' groups sharing a name and arrival date are all deleted together.
                    curSQLStr = "DELETE FROM Periods WHERE (((Periods.GroupName)='" & SQLStr(GroupName) & "') AND (date(Periods.GroupArrivalDate)='" & SQLDateStr(GroupArrivalDate) & "'));"
                    Dim cmd = New SQLiteCommand(curSQLStr, SQLConn)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()

                    curSQLStr = "DELETE FROM CattleGroups WHERE (((CattleGroups.GroupName)='" & SQLStr(GroupName) & "') AND (date(CattleGroups.GroupArrivalDate)='" & SQLDateStr(GroupArrivalDate) & "'));"
                    cmd = New SQLiteCommand(curSQLStr, SQLConn)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                Else     'only delete the CattleGroup
                    curSQLStr = "DELETE FROM CattleGroups WHERE (((CattleGroups.GroupName)='" & SQLStr(GroupName) & "') AND (date(CattleGroups.GroupArrivalDate)='" & SQLDateStr(GroupArrivalDate) & "'));"
                    Dim cmd = New SQLiteCommand(curSQLStr, SQLConn)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                End If
            End If
        Catch ex As Exception
            ' The message shows the name and date even when the delete was by GroupID, so these
            ' may be blank or default values in that case.
            MessageBox.Show(RM.GetString("An error occurred when trying to delete a Cattle Group from the database.") & vbCrLf & vbCrLf &
                            RM.GetString("The Cattle Group Name is") & " '" & GroupName & "'" & vbCrLf &
                            RM.GetString("The Cattle Group Arrival Date is") & " '" & GroupArrivalDate & "'" & vbCrLf & vbCrLf &
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                            RM.GetString("Please try again."), RM.GetString("Error Deleting Cattle Group from Database"),
                            MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try

    End Sub 'DBDeleteCattleGroup 

    ''' <summary>
    ''' With no object, only the name, date and LastUpdateDate are inserted. With an object, the
    ''' listed template fields are copied from it, and the date still comes from the EconDate
    ''' parameter. After a successful insert with an object, the new EconID is looked up and stored
    ''' on the object.
    ''' </summary>
    Public Sub DBAddEconomics(ByVal EconName As String, ByVal EconDate As Date, Optional ByRef Econ As clsEconomics = Nothing)

        Dim curSQLStr As String
        Dim EconDateStr As String
        Dim LastUpdateDateStr As String

        LastUpdateDateStr = SQLDateTimeStr(Now)
        EconDateStr = SQLDateStr(EconDate)

        OpenSQLConnectionWithPW("", "")

        If IsNothing(Econ) Then
            ' Unlike the short cattle group insert, this short form does set LastUpdateDate.
            curSQLStr = "INSERT INTO Economics ( EconName, EconDate, LastUpdateDate ) " &
                        "VALUES ( '" & SQLStr(EconName) & "', '" & EconDateStr & "', '" & LastUpdateDateStr & "' );"
        Else
            With Econ
                ' EconID is not among the columns written, while EconIndex is taken from the
                ' object. Decimals use the invariant culture, and BetaAgonistUsed is stored as -1
                ' or 0 through CInt.
                curSQLStr = "INSERT INTO Economics ( EconName, EconDate, EconIndex, LastUpdateDate, Notes, PurchasePrice, " &
                                        "YardageFee, InterestOnAnimals, InterestOnFeed, TruckingInFee, ProcessingInFee, " &
                                        "NumImplants, ImplantCost, BetaAgonistUsed, SalePercentChoice, " &
                                        "SaleSelectPrice, SaleChoicePrice, TruckingOutFee, SalesFee ) " &
                                    "VALUES ( '" & SQLStr(.EconName) & "', '" & EconDateStr & "', " & .EconIndex & ", '" & LastUpdateDateStr & "', '" & SQLStr(.Notes) & "', " & .PurchasePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .YardageFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .InterestOnAnimals.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .InterestOnFeed.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TruckingInFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .ProcessingInFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .NumImplants & ", " & .ImplantCost.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & CInt(.BetaAgonistUsed) & ", " & .SalePercentChoice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SaleSelectPrice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SaleChoicePrice.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TruckingOutFee.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .SalesFee.ToString(Globalization.CultureInfo.InvariantCulture) & " );"
            End With
        End If

        Dim cmd = New SQLiteCommand(curSQLStr, SQLConn)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            cmd.Dispose()
            MessageBox.Show("An error occurred when trying to add an Economics Template to the database." & vbCrLf & vbCrLf &
                            "The exception was:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                            "Please try again.",
                            "Error Adding Economics to Database", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return
        End Try

        cmd.Dispose()
        cmd = Nothing

        If Not IsNothing(Econ) Then
            ' This lookup runs only after a successful insert, because the catch leaves the sub.
            Dim curEconID = DBGetEconID(EconName, EconDate, Econ)
            ' The lookup uses the EconName and EconDate parameters, not the object's fields. Only
            ' a positive result replaces Econ.EconID, so a result of zero or below leaves the
            ' object's earlier ID unchanged.
            If curEconID > 0 Then Econ.EconID = curEconID   'set the ID as it was known when it was added to the database           
        End If

    End Sub   'DBAddEconomics 

    ''' <summary>
    ''' The default EconID of -1 selects the name-and-date delete. Any ID of 0 or above is used
    ''' directly, which differs from DBDeleteCattleGroup, where 0 means no ID.
    ''' </summary>
    Public Sub DBDeleteEconomics(ByVal EconName As String, ByVal EconDate As Date, Optional ByVal EconID As Long = -1)

        OpenSQLConnectionWithPW("", "")

        Dim curSQLCmd As String
        If EconID < 0 Then
            curSQLCmd = "DELETE FROM Economics WHERE ((EconName='" & SQLStr(EconName) & "') AND (date(EconDate)='" & SQLDateStr(EconDate) & "'));"
        Else
            curSQLCmd = "DELETE FROM Economics WHERE ((EconID=" & EconID & "));"
        End If

        Dim cmd = New SQLiteCommand(curSQLCmd, SQLConn)
        Try
            ' A failure is shown to the user and not rethrown, so the caller carries on as if the
            ' delete had worked.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            cmd.Dispose()
            MessageBox.Show(RM.GetString("An error occurred when trying to delete a Template from the database.") & vbCrLf & vbCrLf &
                            RM.GetString("The Econ Name is") & " '" & EconName & "'" & vbCrLf &
                            RM.GetString("The Econ Date is") & " '" & EconDate & "'" & vbCrLf & vbCrLf &
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                            RM.GetString("Please try again."), RM.GetString("Error Deleting Template from Database"),
                            MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        cmd.Dispose()

    End Sub   'DBDeleteEconomics 

    ''' <summary>
    ''' Updates one column of one Economics row, or of every row matching the name and calendar date
    ''' when EconID is negative. LastUpdateDate is refreshed in the same statement. Variable must be
    ''' one of the column names listed below.
    ''' </summary>
    Public Sub DBEditEconomics(ByVal EconName As String, ByVal EconDate As Date, ByVal Variable As String, ByVal newValue As Object, Optional ByVal EconID As Long = -1)

        Dim newValueSingleStr As String
        Dim newValueStr2 As String

        ' This fragment is placed between the SET value and the WHERE clause, so every edit that
        ' runs also stamps the row with the current time.
        Dim LastUpdatedDateStr As String = ", LastUpdateDate='" & SQLDateTimeStr(Now) & "'"

        ' An EconID of 0 is treated as a real ID here. Only a negative value falls back to
        ' matching by name and date.
        If EconID >= 0 Then
            newValueStr2 = " WHERE EconID =" & EconID & ";"
        Else
            newValueStr2 = " WHERE EconName='" & SQLStr(EconName) & "' AND date(EconDate)='" & SQLDateStr(EconDate) & "';"
        End If

        OpenSQLConnectionWithPW("", "")

        ' An empty Variable or a Nothing newValue makes the sub do nothing, although the
        ' connection has already been opened above.
        If Not Variable = "" And Not IsNothing(newValue) Then
            ' Variable is pasted into the SQL as a column name, so this Select is the list of
            ' allowed columns. Any name not listed leaves through Case Else without running a
            ' statement.
            Select Case Variable
                Case "EconName", "Notes"
                    newValueSingleStr = "'" & SQLStr(CStr(newValue)) & "'"   'handle apostrophes in the strings

                Case "EconIndex", "NumImplants"   'integers
                    ' These conversions run before the Try, so a newValue that cannot be converted
                    ' throws to the caller instead of showing the message box.
                    newValueSingleStr = CInt(newValue).ToString

                Case "EconID"     'long integers
                    newValueSingleStr = CLng(newValue).ToString

                Case "EconDate"  'dates
                    ' Editing EconDate changes the value that later name-and-date lookups and
                    ' deletes match on.
                    newValueSingleStr = "'" & SQLDateStr(CDate(newValue)) & "'"

                Case "PurchasePrice", "YardageFee", "InterestOnAnimals", "InterestOnFeed", "TruckingInFee", "ProcessingInFee", "ImplantCost", "SalePercentChoice", "SaleSelectPrice", "SaleChoicePrice", "TruckingOutFee", "SalesFee"  'singles
                    ' CSng narrows the value to single precision before it is formatted. For
                    ' example, YardageFee set to 0.5 becomes "0.5" under any culture.
                    newValueSingleStr = CSng(newValue).ToString(Globalization.CultureInfo.InvariantCulture)

                Case "BetaAgonistUsed"     'boolean
                    ' CBool followed by CInt stores True as -1 and False as 0, the same encoding
                    ' the inserts use.
                    newValueSingleStr = CInt(CBool(newValue)).ToString

                Case Else
                    Exit Sub
            End Select

            ' For example, Variable "YardageFee", value 0.5 and EconID 12 give "UPDATE Economics
            ' SET YardageFee = 0.5, LastUpdateDate='…' WHERE EconID =12;".
            Dim cmdSQLCmd = "UPDATE Economics SET " & Variable & " = " & newValueSingleStr &
                                    LastUpdatedDateStr & newValueStr2
            Dim sTrans As SQLiteTransaction
            Dim oCmd As SQLiteCommand

            ' The single UPDATE runs inside a transaction that is committed on success and rolled
            ' back on any exception, so a failed edit leaves the row as it was.
            sTrans = SQLConn.BeginTransaction
            oCmd = SQLConn.CreateCommand
            oCmd.Transaction = sTrans

            Try
                oCmd.CommandText = cmdSQLCmd
                oCmd.ExecuteNonQuery()
                sTrans.Commit()
            Catch ex As Exception
                sTrans.Rollback()
                oCmd.Dispose()
                MessageBox.Show(RM.GetString("An error occurred when trying to edit a Template in the database.") & vbCrLf & vbCrLf &
                                RM.GetString("The Econ ID is") & " '" & EconID & "'" & vbCrLf & vbCrLf &
                                RM.GetString("The Econ Name is") & " '" & EconName & "'" & vbCrLf &
                                RM.GetString("The Econ Date is") & " '" & EconDate & "'" & vbCrLf & vbCrLf &
                                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                                RM.GetString("Please try again."), RM.GetString("Error Editing Template in Database"),
                                MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Try
            ' On the error path the command has already been disposed inside the Catch, and this
            ' line disposes it again.
            oCmd.Dispose()
        End If

    End Sub 'DBEditEconomics 

End Module
