Option Explicit On

Imports System.ComponentModel
Imports System.Reflection
Imports System.Data.SQLite
Imports System.Data.Common
Imports GrapeCity.Spreadsheet
Imports System.Text

Partial Module modMain

    'Get the group information from the database and return a list of cattle groups
    Public Function FillCattleGroups(ByVal GroupID As Long, ByVal GroupName As String, ByVal GroupArrivalDate As Date, Optional ByVal GetAll As Boolean = False, Optional ByVal SortOrder As DBSortOrder = DBSortOrder.None) As List(Of clsCattleGroup)
        Dim dTable As New DataTable                     'Temporary holding place for the Cattle Groups
        Dim sSQL As String                              'SQL statement we will execute
        Dim daTemp As SQLiteDataAdapter                 'Used to fill dTable with the results of sSQL
        Dim DataRowCount As Integer                     'Number of rows returned from the database
        Dim dRow As DataRow                             'Row being read from the database
        Dim i As Integer                                'Loop counter
        Dim sSortOrder As String                        'SQL ORDER BY clause
        Dim NewGroupList As New List(Of clsCattleGroup) 'New group list we will create to replace CattleGroups

        sSortOrder = ""
        ' This runs before the Try, so a failure while opening the connection is not shown in the
        ' message box below and goes to the caller instead.
        Call OpenSQLConnectionWithPW("", "")

        'Determine how they want the groups sorted
        Select Case SortOrder
            Case DBSortOrder.DateAscending
                ' Each clause carries the closing semicolon, so every query built below ends with
                ' one.
                sSortOrder = " ORDER BY GroupArrivalDate;"
            Case DBSortOrder.DateDescending
                sSortOrder = " ORDER BY GroupArrivalDate DESC;"
            Case DBSortOrder.NameAscending
                sSortOrder = " ORDER BY GroupName;"
            Case DBSortOrder.NameDescending
                sSortOrder = " ORDER BY GroupName DESC;"
            Case Else
                ' With no sort order the query has no ORDER BY, and SQLite returns rows in no
                ' guaranteed order.
                sSortOrder = ";"
        End Select

        ' Any error in the query or in reading a row ends up in the Catch. For example, a column
        ' name below that is missing from the table raises here.
        Try
            ' GetAll ignores GroupID, GroupName and GroupArrivalDate.
            If GetAll Then      'If this is desired, get them all
                sSQL = "SELECT * FROM CattleGroups" & sSortOrder
            Else
                ' A GroupID of zero or less means no ID was given, so the lookup falls back to
                ' name and arrival date.
                If GroupID > 0 Then     'Get the groups with the specified GroupID
                    sSQL = "SELECT * FROM CattleGroups WHERE GroupID=" & GroupID & sSortOrder
                Else    'Get the groups with the specified name and arrival date
                    ' SQLite's date() drops any time part and yields YYYY-MM-DD, so an arrival
                    ' stored with a time still matches. The string from SQLDateStr has to be in
                    ' that same form to match.
                    sSQL = "SELECT * FROM CattleGroups WHERE GroupName=@GroupName AND date(GroupArrivalDate)=@GroupArrivalDate" & sSortOrder
                End If
            End If
            daTemp = New SQLiteDataAdapter(sSQL, SQLConn)
            ' This must mirror the branch above. The two parameters are added only when the name
            ' and date query was chosen, since the other queries have no placeholders.
            If Not GetAll AndAlso GroupID <= 0 Then     'Supply the name and arrival date for the query
                ' A Nothing name becomes "", so only groups stored with an empty name match. A
                ' NULL GroupName in the table never equals anything under SQL "=".
                daTemp.SelectCommand.Parameters.AddWithValue("@GroupName", If(GroupName, ""))
                daTemp.SelectCommand.Parameters.AddWithValue("@GroupArrivalDate", SQLDateStr(GroupArrivalDate))
            End If
            daTemp.Fill(dTable)         'Fill the data table with the groups in the database

            DataRowCount = dTable.Rows.Count
            ' When no rows match, an empty list is returned. Callers therefore see zero groups
            ' here, but one placeholder group after an error.
            If DataRowCount < 1 Then    'No results. Return the NewGroupList list
            Else
                For i = 0 To DataRowCount - 1   'Loop through the data returned from the database and fill the new group list
                    ' The list starts empty and gets one item per row, so NewGroupList(i) is
                    ' always the item just added for row i. The placeholder name and date are
                    ' overwritten just below.
                    NewGroupList.Add(New clsCattleGroup("Empty Group", #1/1/2001#))  'Add a new (empty) cattle group object to the list
                    With NewGroupList(i)
                        dRow = dTable.Rows(i)       'Get the row of data with the group we want to add to the new list
                        .GroupID = If(IsDBNull(dRow("GroupID")), 0, dRow("GroupID"))    'Save the Group ID (This will be the PRIMARY KEY in the SQL DataBase CatlteGroups Table)  
                        .GroupName = If(IsDBNull(dRow("GroupName")), "", dRow("GroupName"))     'Save the Group Name
                        ' A NULL date becomes DefaultDate, so DefaultDate must be set before this
                        ' runs to give a meaningful value.
                        .GroupArrivalDate = If(IsDBNull(dRow("GroupArrivalDate")), DefaultDate, dRow("GroupArrivalDate"))       'Save the Group Arrival Date
                        .ParentGroupID = If(IsDBNull(dRow("ParentGroupID")), 0, dRow("ParentGroupID"))          'Save Parent Group GroupID
                        .ParentGroupName = If(IsDBNull(dRow("ParentGroupName")), "", dRow("ParentGroupName"))       'Saves the Parent Group Name
                        .ParentGroupArrivalDate = If(IsDBNull(dRow("ParentGroupArrivalDate")), DefaultDate, dRow("ParentGroupArrivalDate")) 'Saves the Parent Group Arrival Date
                        .EconID = If(IsDBNull(dRow("EconID")), 0, dRow("EconID"))             'Save the Econ ID for this group (This will connect to the SQL DataBase Econ Table)
                        .EconName = If(IsDBNull(dRow("EconName")), "", dRow("EconName"))        'Save the name of the Economic Template used for this Cattle Group
                        .EconDate = If(IsDBNull(dRow("EconDate")), DefaultDate, dRow("EconDate"))          'Save the date of the Economic Template used for this Cattle Group
                        .EnvName = If(IsDBNull(dRow("EnvName")), "", dRow("EnvName"))          'Save the name of the Environment Template used for this Cattle Group
                        ' A NULL LastUpdateDate becomes the current time, so it differs on every
                        ' load.
                        .LastUpdateDate = If(IsDBNull(dRow("LastUpdateDate")), Now, dRow("LastUpdateDate")) 'Save the Last Update Date for this group

                        ' Periods are looked up by name and arrival date, so this call has to stay
                        ' after GroupName and GroupArrivalDate are read from the row.
                        .Periods = FillPeriods("", DefaultDate, .GroupName, .GroupArrivalDate, .PurchaseInAgeDays, "GetOneGroup", "Accounting")            'Get the periods for this group

                        .PurchaseDate = If(IsDBNull(dRow("PurchaseDate")), DefaultDate, dRow("PurchaseDate"))                        'Save the date the cattle group were purchased
                        .PurchasePrice = If(IsDBNull(dRow("PurchasePrice")), 0, dRow("PurchasePrice"))                    'Save the purchase price per unit (cwt, head) for the cattle
                        .YardageFee = If(IsDBNull(dRow("YardageFee")), 0, dRow("YardageFee"))                    'Save the yardage fee per day per head
                        .InterestOnAnimals = If(IsDBNull(dRow("InterestOnAnimals")), 0, dRow("InterestOnAnimals"))          'Save the Interest on Animals Rate
                        .InterestOnFeed = If(IsDBNull(dRow("InterestOnFeed")), 0, dRow("InterestOnFeed"))              'Saves the Interest On Feed Rate
                        .TruckingInFee = If(IsDBNull(dRow("TruckingInFee")), 0, dRow("TruckingInFee"))                    'Save the trucking in fee per head
                        .ProcessingInFee = If(IsDBNull(dRow("ProcessingInFee")), 0, dRow("ProcessingInFee"))                  'Save the Processing In fee
                        .NumImplants = If(IsDBNull(dRow("NumImplants")), 0, dRow("NumImplants"))                    'Save the number of implants given
                        .ImplantCost = If(IsDBNull(dRow("ImplantCost")), 0, dRow("ImplantCost"))                    'Save the implant cost
                        ' A NULL flag is read as False, and the same holds for the other Boolean
                        ' columns below.
                        .BetaAgonistUsed = If(IsDBNull(dRow("BetaAgonistUsed")), False, dRow("BetaAgonistUsed"))               'Saves if the cattle were fed Zilmax or Optaflexx (default = False)
                        .SalePercentChoice = If(IsDBNull(dRow("SalePercentChoice")), 0, dRow("SalePercentChoice"))                 'Save the percent of the cattle sold as choice
                        .SaleSelectPrice = If(IsDBNull(dRow("SaleSelectPrice")), 0, dRow("SaleSelectPrice"))                 'Save the sale price per unit for Select
                        .SaleChoicePrice = If(IsDBNull(dRow("SaleChoicePrice")), 0, dRow("SaleChoicePrice"))                 'Save the sale price per unit for Choice
                        .TruckingOutFee = If(IsDBNull(dRow("TruckingOutFee")), 0, dRow("TruckingOutFee"))                    'Save the Trucking Out fee per head
                        .SalesFee = If(IsDBNull(dRow("SalesFee")), 0, dRow("SalesFee"))

                        ' This copies the economic fields into the template, so it must stay after
                        ' PurchaseDate through SalesFee are read. If it is moved earlier, the
                        ' template gets the new object's default values instead of the row's.
                        .CreateEconTemplateFromFields() 'Copy the Economic template values from clsCattleGroup to clsEconValues that current form in FeedlotForm.vb can send to the Economic Template Editor Form

                        .NumAnimalsPurchased = If(IsDBNull(dRow("NumAnimalsPurchased")), 0, dRow("NumAnimalsPurchased"))          'Save the number of head purchased
                        .PurchaseInWeight = If(IsDBNull(dRow("PurchaseInWeight")), 0, dRow("PurchaseInWeight"))              'Save the In Weight
                        .PurchaseInBCS9 = If(IsDBNull(dRow("PurchaseInBCS9")), 0, dRow("PurchaseInBCS9"))                  'Save the In BCS 
                        .PurchaseInShrink = If(IsDBNull(dRow("PurchaseInShrink")), 0, dRow("PurchaseInShrink"))                'Save the percentage of the original In Weight to get the true In Weight
                        .SaleOutWeight = If(IsDBNull(dRow("SaleOutWeight")), 0, dRow("SaleOutWeight"))                   'Save the Out Weight
                        .SaleOutBCS9 = If(IsDBNull(dRow("SaleOutBCS9")), 0, dRow("SaleOutBCS9"))                     'Save the Out BCS
                        .SaleOutShrink = If(IsDBNull(dRow("SaleOutShrink")), 0, dRow("SaleOutShrink"))                   'Save the percentage of the original Out Weight to get the true Out Weight
                        .Sex = If(IsDBNull(dRow("Sex")), "", dRow("Sex"))                          'Save the sex of the cattle group
                        .FrameSize = If(IsDBNull(dRow("FrameSize")), "", dRow("FrameSize"))                'Save the Frame Size
                        .BreedType = If(IsDBNull(dRow("BreedType")), "", dRow("BreedType"))               'Save the Breed Type
                        .PurchaseInAgeDays = If(IsDBNull(dRow("PurchaseInAgeDays")), 0, dRow("PurchaseInAgeDays"))           'Save the age at in in days. Will default to using the In BCS 
                        .AdjustDMI = If(IsDBNull(dRow("AdjustDMI")), False, dRow("AdjustDMI"))               'Save whether DMI should be adjusted for a change in BW or ADG EQ
                        .JALNENEXIntakeBiasAdjust = If(IsDBNull(dRow("JALNENEXIntakeBiasAdjust")), False, dRow("JALNENEXIntakeBiasAdjust"))         'Whether or not to apply the JALNENEX Arc-tan adjustment to the DMI that is formula fed
                        .AutoAdjustDMIEnv = If(IsDBNull(dRow("AutoAdjustDMIEnv")), False, dRow("AutoAdjustDMIEnv"))         'Save whether to Automatically adjust environment when the DCD changes
                        .AdjustMaintenance = If(IsDBNull(dRow("AdjustMaintenance")), False, dRow("AdjustMaintenance"))        'Save whether Retained Heat should be applied to maintenance
                        .AutoAdjustMaint = If(IsDBNull(dRow("AutoAdjustMaint")), False, dRow("AutoAdjustMaint"))           'Save whether to Automatically adjust maintenance when the DCD changes
                        .GroupClosed = If(IsDBNull(dRow("GroupClosed")), False, dRow("GroupClosed"))               'Save whether this group is closed (True) or not closed (False)
                        .SaleDate = If(IsDBNull(dRow("SaleDate")), DefaultDate, dRow("SaleDate"))                  'Save the date this group was sold
                        .NumAnimalsSold = If(IsDBNull(dRow("NumAnimalsSold")), 0, dRow("NumAnimalsSold"))             'Save the number of animals sold 
                        .NumAnimalsDied = If(IsDBNull(dRow("NumAnimalsDied")), 0, dRow("NumAnimalsDied"))             'Save the number of animals that died
                        .NumAnimalsRefed = If(IsDBNull(dRow("NumAnimalsRefed")), 0, dRow("NumAnimalsRefed"))            'Save the number of animals that were refed
                        .TotalPurchasePrice = If(IsDBNull(dRow("TotalPurchasePrice")), 0, dRow("TotalPurchasePrice"))         'Save the Total Purchase Price for the group
                        .TotalSalePrice = If(IsDBNull(dRow("TotalSalePrice")), 0, dRow("TotalSalePrice"))                'Save the Total Sale Price for the group
                        .TotalFeedCost = If(IsDBNull(dRow("TotalFeedCost")), 0, dRow("TotalFeedCost"))                  'Save the Total Feed Cost for the group
                        .TotalYardage = If(IsDBNull(dRow("TotalYardage")), 0, dRow("TotalYardage"))                 'Save the Total Yardage for the group
                        .TotalIntOnAnimals = If(IsDBNull(dRow("TotalIntOnAnimals")), 0, dRow("TotalIntOnAnimals"))          'Save the Total Interest On Animals for the group
                        .TotalIntOnFeed = If(IsDBNull(dRow("TotalIntOnFeed")), 0, dRow("TotalIntOnFeed"))             'Save the Total Interest On Feed for the group
                        .TotalSalesCost = If(IsDBNull(dRow("TotalSalesCost")), 0, dRow("TotalSalesCost"))                'Save the Total sales Costs for the group
                        .TotalCost = If(IsDBNull(dRow("TotalCost")), 0, dRow("TotalCost"))                  'Save the Total Cost for the group
                        .NetIncomePerHeadSold = If(IsDBNull(dRow("NetIncomePerHeadSold")), 0, dRow("NetIncomePerHeadSold"))     'Save the Net Income per head sold
                        .NetIncome = If(IsDBNull(dRow("NetIncome")), 0, dRow("NetIncome"))                  'Save the Net Income from the group
                        .GroupAvgNEm = If(IsDBNull(dRow("GroupAvgNEm")), 0, dRow("GroupAvgNEm"))                'Save the Net Energy of maintenance requirements for the group
                        .GroupAvgNEg = If(IsDBNull(dRow("GroupAvgNEg")), 0, dRow("GroupAvgNEg"))
                    End With
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(RM.GetString("An error occurred when retrieving Cattle Groups from the database.") & vbCrLf & vbCrLf &
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                            RM.GetString("Please try again."),
                            "Error Retrieving Groups from Database", MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ' On any failure, rows already read are dropped. The caller gets exactly one
            ' placeholder group named "Empty Group" dated 1/1/2001, not an empty list.
            NewGroupList.Clear()    'Clear the NewGroupList list
            NewGroupList.Add(New clsCattleGroup("Empty Group", #1/1/2001#))
            FillCattleGroups = NewGroupList
            Exit Function
        End Try

        ' The caller receives a new list, and CattleGroups itself is not changed by this function.
        FillCattleGroups = NewGroupList
    End Function

End Module
