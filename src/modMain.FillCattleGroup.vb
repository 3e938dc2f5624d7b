' Looks up one cattle group in the SQLite CattleGroups table by its name and arrival date, then
' copies every column of the first matching row into a new clsCattleGroup object, replacing
' database nulls with fixed defaults. The query runs through a data adapter on the shared SQLConn,
' which is opened first. The function returns -1 only when a SQLiteException is caught, after
' showing the user a localized warning. Every other path ends without a Return, so the caller gets
' Integer's default of 0 whether or not a row matched.
Imports System.Security.Permissions
Imports System.Windows.Forms
Imports System.Data.SQLite
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports System.Data
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Management
Imports Newtonsoft.Json

Partial Module modMain

    '=================================================
    '
    '   Cattle Group functions and subroutines.
    '
    '*************************************************
    Public Function FillCattleGroup(GroupName As String, GroupArrivalDate As Date) As Integer

        Dim SQLCmdStr As String
        Dim SQLDA As SQLiteDataAdapter
        ' Holds the adapter's result set; filled once and read only at row 0.
        Dim tblCattleGroup As New DataTable
        Dim Rows As Integer
        Dim oCattleGroup As clsCattleGroup
        Dim dr As DataRow

        ' Runs before the adapter is built because the adapter is handed SQLConn and uses it when
        ' Fill executes.
        OpenSQLConnectionWithPW("", "")

        Try

            ' SQLite's date() reduces the stored arrival value to its calendar date. A row saved
            ' with a time of day can still match, provided SQLDateStr renders the argument in the
            ' same text form.
            SQLCmdStr = "Select * FROM CattleGroups " & _
                        "WHERE GroupName=@GroupName " & _
                        "AND date(GroupArrivalDate)=@GroupArrivalDate;"

            SQLDA = New SQLiteDataAdapter(SQLCmdStr, SQLConn)
            ' The name and date are bound as parameters rather than spliced into the SQL text, so
            ' a group name containing a quote is treated as a value and does not end the string
            ' literal.
            SQLDA.SelectCommand.Parameters.AddWithValue("@GroupName", GroupName)
            SQLDA.SelectCommand.Parameters.AddWithValue("@GroupArrivalDate", SQLDateStr(GroupArrivalDate))
            SQLDA.Fill(tblCattleGroup)

            ' When no row matches, the function exits here with the default return of 0, before
            ' any object is built.
            Rows = tblCattleGroup.Rows.Count
            If Rows < 1 Then
                Exit Function
            End If

            ' Only the first row is used. If duplicate name and date pairs exist, the rest are
            ' ignored, in whatever order SQLite returned them.
            dr = tblCattleGroup.Rows(0)

            ' The constructor arguments are placeholders. Every field they might set is
            ' overwritten from the row in the With block below.
            oCattleGroup = New clsCattleGroup("", #1/1/2001#)

            With oCattleGroup

                ' Each field follows the same pattern. A DBNull column becomes "" for text,
                ' DefaultDate for dates, 0 for numbers, or False for flags. Because the
                ' three-argument If only evaluates the branch it picks, the cast is never applied
                ' to DBNull. A column missing from the result raises an ArgumentException, and a
                ' value the cast cannot convert raises an InvalidCastException. Neither is a
                ' SQLiteException, so both escape the Catch below.
                .GroupName = CStr(If(IsDBNull(dr("GroupName")) = True, "", dr("GroupName")))
                .GroupArrivalDate = CDate(If(IsDBNull(dr("GroupArrivalDate")) = True, DefaultDate, dr("GroupArrivalDate")))
                .ParentGroupName = CStr(If(IsDBNull(dr("ParentGroupName")) = True, "", dr("ParentGroupName")))
                .ParentGroupArrivalDate = CDate(If(IsDBNull(dr("ParentGroupArrivalDate")) = True, DefaultDate, dr("ParentGroupArrivalDate")))
                .EconName = CStr(If(IsDBNull(dr("EconName")) = True, "", dr("EconName")))
                .EconDate = CDate(If(IsDBNull(dr("EconDate")) = True, DefaultDate, dr("EconDate")))
                .EnvName = CStr(If(IsDBNull(dr("EnvName")) = True, "", dr("EnvName")))
                ' This field breaks the date pattern: a null LastUpdateDate becomes the current
                ' time rather than DefaultDate.
                .LastUpdateDate = CDate(If(IsDBNull(dr("LastUpdateDate")) = True, Now(), dr("LastUpdateDate")))

                .PurchaseDate = CDate(If(IsDBNull(dr("PurchaseDate")) = True, DefaultDate, dr("PurchaseDate")))
                ' The three-argument If here yields an Object, so CSng converts whatever numeric
                ' type SQLite stored. For example, a stored 1250 of type Int64 becomes 1250.0 as a
                ' Single.
                .PurchasePrice = CSng(If(IsDBNull(dr("PurchasePrice")) = True, 0, dr("PurchasePrice")))
                .YardageFee = CSng(If(IsDBNull(dr("YardageFee")) = True, 0, dr("YardageFee")))
                .InterestOnAnimals = CSng(If(IsDBNull(dr("InterestOnAnimals")) = True, 0, dr("InterestOnAnimals")))
                .InterestOnFeed = CSng(If(IsDBNull(dr("InterestOnFeed")) = True, 0, dr("InterestOnFeed")))
                .TruckingInFee = CSng(If(IsDBNull(dr("TruckingInFee")) = True, 0, dr("TruckingInFee")))
                .ProcessingInFee = CSng(If(IsDBNull(dr("ProcessingInFee")) = True, 0, dr("ProcessingInFee")))
                .NumImplants = CInt(If(IsDBNull(dr("NumImplants")) = True, 0, dr("NumImplants")))
                .ImplantCost = CSng(If(IsDBNull(dr("ImplantCost")) = True, 0, dr("ImplantCost")))
                ' CBool maps a stored integer 0 to False and any other number to True.
                .BetaAgonistUsed = CBool(If(IsDBNull(dr("BetaAgonistUsed")) = True, False, dr("BetaAgonistUsed")))
                .SalePercentChoice = CSng(If(IsDBNull(dr("SalePercentChoice")) = True, 0, dr("SalePercentChoice")))
                .SaleSelectPrice = CSng(If(IsDBNull(dr("SaleSelectPrice")) = True, 0, dr("SaleSelectPrice")))
                .SaleChoicePrice = CSng(If(IsDBNull(dr("SaleChoicePrice")) = True, 0, dr("SaleChoicePrice")))
                .TruckingOutFee = CSng(If(IsDBNull(dr("TruckingOutFee")) = True, 0, dr("TruckingOutFee")))
                .SalesFee = CSng(If(IsDBNull(dr("SalesFee")) = True, 0, dr("SalesFee")))
                .NumAnimalsPurchased = CInt(If(IsDBNull(dr("NumAnimalsPurchased")) = True, 0, dr("NumAnimalsPurchased")))
                .PurchaseInWeight = CSng(If(IsDBNull(dr("PurchaseInWeight")) = True, 0, dr("PurchaseInWeight")))
                .PurchaseInBCS9 = CSng(If(IsDBNull(dr("PurchaseInBCS9")) = True, 0, dr("PurchaseInBCS9")))
                .PurchaseInShrink = CSng(If(IsDBNull(dr("PurchaseInShrink")) = True, 0, dr("PurchaseInShrink")))
                .SaleOutWeight = CSng(If(IsDBNull(dr("SaleOutWeight")) = True, 0, dr("SaleOutWeight")))
                .SaleOutBCS9 = CSng(If(IsDBNull(dr("SaleOutBCS9")) = True, 0, dr("SaleOutBCS9")))
                .SaleOutShrink = CSng(If(IsDBNull(dr("SaleOutShrink")) = True, 0, dr("SaleOutShrink")))
                .Sex = CStr(If(IsDBNull(dr("Sex")) = True, "", dr("Sex")))
                .FrameSize = CStr(If(IsDBNull(dr("FrameSize")) = True, "", dr("FrameSize")))
                .BreedType = CStr(If(IsDBNull(dr("BreedType")) = True, "", dr("BreedType")))
                .PurchaseInAgeDays = CInt(If(IsDBNull(dr("PurchaseInAgeDays")) = True, 0, dr("PurchaseInAgeDays")))
                .AdjustDMI = CBool(If(IsDBNull(dr("AdjustDMI")) = True, False, dr("AdjustDMI")))
                .JALNENEXIntakeBiasAdjust = CBool(If(IsDBNull(dr("JALNENEXIntakeBiasAdjust")) = True, False, dr("JALNENEXIntakeBiasAdjust")))
                .AutoAdjustDMIEnv = CBool(If(IsDBNull(dr("AutoAdjustDMIEnv")) = True, False, dr("AutoAdjustDMIEnv")))
                .AdjustMaintenance = CBool(If(IsDBNull(dr("AdjustMaintenance")) = True, False, dr("AdjustMaintenance")))
                .AutoAdjustMaint = CBool(If(IsDBNull(dr("AutoAdjustMaint")) = True, False, dr("AutoAdjustMaint")))
                .GroupClosed = CBool(If(IsDBNull(dr("GroupClosed")) = True, False, dr("GroupClosed")))
                .SaleDate = CDate(If(IsDBNull(dr("SaleDate")) = True, DefaultDate, dr("SaleDate")))
                .NumAnimalsSold = CInt(If(IsDBNull(dr("NumAnimalsSold")) = True, 0, dr("NumAnimalsSold")))
                .NumAnimalsDied = CInt(If(IsDBNull(dr("NumAnimalsDied")) = True, 0, dr("NumAnimalsDied")))
                .NumAnimalsRefed = CInt(If(IsDBNull(dr("NumAnimalsRefed")) = True, 0, dr("NumAnimalsRefed")))
                .TotalPurchasePrice = CSng(If(IsDBNull(dr("TotalPurchasePrice")) = True, 0, dr("TotalPurchasePrice")))
                .TotalSalePrice = CSng(If(IsDBNull(dr("TotalSalePrice")) = True, 0, dr("TotalSalePrice")))
                .TotalFeedCost = CSng(If(IsDBNull(dr("TotalFeedCost")) = True, 0, dr("TotalFeedCost")))
                .TotalYardage = CSng(If(IsDBNull(dr("TotalYardage")) = True, 0, dr("TotalYardage")))
                .TotalIntOnAnimals = CSng(If(IsDBNull(dr("TotalIntOnAnimals")) = True, 0, dr("TotalIntOnAnimals")))
                .TotalIntOnFeed = CSng(If(IsDBNull(dr("TotalIntOnFeed")) = True, 0, dr("TotalIntOnFeed")))
                .TotalSalesCost = CSng(If(IsDBNull(dr("TotalSalesCost")) = True, 0, dr("TotalSalesCost")))
                .TotalCost = CSng(If(IsDBNull(dr("TotalCost")) = True, 0, dr("TotalCost")))
                .NetIncomePerHeadSold = CSng(If(IsDBNull(dr("NetIncomePerHeadSold")) = True, 0, dr("NetIncomePerHeadSold")))
                .NetIncome = CSng(If(IsDBNull(dr("NetIncome")) = True, 0, dr("NetIncome")))

            End With

        Catch ex As SQLiteException
            ' Each message fragment is fetched through RM.GetString using its English text as the
            ' key. The arrival date is concatenated into the message, so it is shown in the
            ' current culture's default date format.
            MessageBox.Show(RM.GetString("An error occurred when retrieving a Cattle Group from the database.") & vbNewLine & vbNewLine & _
                            RM.GetString("The Group Name is") & " '" & GroupName & "'" & vbNewLine & vbNewLine & _
                            RM.GetString("The Group Arrival Date is") & " '" & GroupArrivalDate & "'" & vbNewLine & vbNewLine & _
                            RM.GetString("The exception was:") & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & _
                            RM.GetString("Please try again."), "Error Retrieving Group from Database", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            ' -1 is the only value that distinguishes a database failure from the 0 returned on
            ' the other paths.
            Return -1
        End Try

    End Function

End Module
