' Writes cattle group records to the SQLite CattleGroups table by building UPDATE statements as
' text and running each one in its own transaction on the shared SQLConn connection.
' DBEditCattleGroups changes one named column for the group found by its name and arrival day,
' formatting the value by column type. DBUpdateCattleGroup rewrites the listed columns from a
' clsCattleGroup found by GroupID, then can hand each of its periods to DBUpdatePeriod. Both call
' OpenSQLConnectionWithPW before they use SQLConn. When a statement fails, both roll back and show
' a localized message box; neither rethrows the error.
Imports System.Runtime
Imports System.Data.SQLite
Imports System.Globalization

Imports System.Management
Imports System.Text.RegularExpressions
Imports System.Deployment.Application

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports GrapeCity.Documents.Excel

Partial Module modDBFunctions


	''' <summary>
	''' Sets a single column of one group and stamps LastUpdateDate. Nothing is written when
	''' Variable names a key column, is empty, is not one of the listed columns, or when newValue is
	''' Nothing. The key check runs before the connection is opened; the other checks run after it.
	''' </summary>
	Public Sub DBEditCattleGroups(ByVal GroupName As String, ByVal GroupArrivalDate As Date, ByVal Variable As String, ByVal newValue As Object)
		Dim oCmd As SQLiteCommand
		Dim oTrans As SQLiteTransaction
		Dim stSQL As String
		Dim stValue As String

		' don't allow editing of the group name or date fields since they are a combined key
		If Variable = "GroupName" Or Variable = "GroupArrivalDate" Then
			Exit Sub
		End If

		' The leading comma continues the SET list, so any successful edit also records the
		' current time in LastUpdateDate.
		Dim stUpdateTime As String = ", LastUpdateDate='" & SQLDateTimeStr(Now) & "'"
		' SQLite's date() reduces the stored GroupArrivalDate to its day, so a time part kept in
		' the column does not stop the match. The name and the arrival day together select the
		' row.
		Dim stWhere As String = " WHERE GroupName='" & SQLStr(GroupName) & "' AND date(GroupArrivalDate)='" & SQLDateStr(GroupArrivalDate) & "';"

		OpenSQLConnectionWithPW("", "")

		If Variable <> "" And Not IsNothing(newValue) Then
			' The CLng, CInt, CSng, CDate and CBool conversions below run outside the Try. A value
			' that cannot be converted raises an exception to the caller, and the message box is
			' not shown.
			Select Case Variable
				Case "GroupID", "ParentGroupID", "EconID"
					stValue = CLng(newValue).ToString
				Case "GroupName", "ParentGroupName", "EconName", "EnvName", "Notes", "Sex", "FrameSize", "BreedType" 'string fields
					stValue = "'" & SQLStr(CStr(newValue)) & "'"
				Case "GroupArrivalDate", "ParentGroupArrivalDate", "EconDate", "PurchaseDate", "SaleDate" 'date fields
					stValue = "'" & SQLDateStr(CDate(newValue)) & "'"
				Case "LastUpdateDate" 'date time fields
					stValue = "'" & SQLDateTimeStr(CDate(newValue)) & "'"
				Case "NumAnimalsPurchased", "PurchaseInAgeDays",
					"NumImplants", "NumAnimalsSold", "NumAnimalsDied", "NumAnimalsRefed"
					stValue = CInt(newValue).ToString
				Case "PurchasePrice", "YardageFee", "InterestOnAnimals", "InterestOnFeed", "TruckingInFee", "ProcessingInFee",
				"ImplantCost", "SalePercentChoice", "SaleSelectPrice", "SaleChoicePrice", "TruckingOutFee", "SalesFee", "PurchaseInWeight", "PurchaseInBCS9",
				"SaleOutWeight", "SaleOutBCS9", "TotalPurchasePrice", "TotalSalePrice", "TotalFeedCost", "TotalYardage", "TotalIntOnAnimals", "TotalIntOnFeed",
				"TotalSalesCost", "TotalCost", "NetIncomePerHeadSold", "NetIncome", "PurchaseInShrink", "SaleOutShrink", "GroupAvgNEm", "GroupAvgNEg"
					' The invariant culture keeps a point as the decimal separator, so 12.5 is
					' written as 12.5 and not 12,5, which would break the SQL. The value is first
					' narrowed to Single precision.
					stValue = CSng(newValue).ToString(CultureInfo.InvariantCulture)
				Case "BetaAgonistUsed", "AdjustDMI", "JALNENEXIntakeBiasAdjust", "AutoAdjustDMIEnv", "AdjustMaintenance", "AutoAdjustMaint", "GroupClosed"
					' Flags are stored as integers. In VB, CInt(True) is -1, so True writes -1 and
					' False writes 0. DBUpdateCattleGroup uses the same encoding.
					stValue = CInt(CBool(newValue)).ToString()
				Case Else
					' don't process any other variable
					Return
			End Select
			' Variable is placed into the SQL as a column name, and it can only reach this line if
			' it matched one of the listed cases. For example, Variable "NumImplants" with
			' newValue 2 gives: UPDATE CattleGroups SET NumImplants = 2, LastUpdateDate='…' WHERE
			' GroupName='…' AND date(GroupArrivalDate)='…';
			stSQL = "UPDATE CattleGroups SET " & Variable & " = " & stValue & stUpdateTime & stWhere

			' The transaction holds the one statement, so the row is either fully updated and
			' committed or rolled back in the Catch.
			oTrans = SQLConn.BeginTransaction()
			oCmd = SQLConn.CreateCommand
			oCmd.Transaction = oTrans
			Try
				oCmd.CommandText = stSQL
				oCmd.ExecuteNonQuery()
				oTrans.Commit()

			Catch excep As Exception
				' The rollback undoes the failed statement before the user is told. The command is
				' disposed here and again after the Try block.
				oTrans.Rollback()
				oCmd.Dispose()
				' The message includes the group name and arrival date so the user can tell which
				' record failed. Each fixed phrase is looked up through RM for the current
				' language.
				Dim result As Integer = MessageBox.Show(mod_RegionalSettingsCode.RM.GetString("An error occurred when trying to edit a Cattle Group in the database.") & vbNewLine & vbNewLine &
									   mod_RegionalSettingsCode.RM.GetString("The Cattle Group Name is") & " '" & GroupName & "'" & vbNewLine &
								   mod_RegionalSettingsCode.RM.GetString("The Cattle Group Arrival Date is") & " '" & CStr(GroupArrivalDate) & "'" & vbNewLine &
								vbNewLine & mod_RegionalSettingsCode.RM.GetString("The exception was:") & vbNewLine & vbNewLine & excep.Message & vbNewLine & vbNewLine & mod_RegionalSettingsCode.RM.GetString("Please try again."),
					mod_RegionalSettingsCode.RM.GetString("Error Editing Cattle Group"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
			End Try
			oCmd.Dispose()
		End If

	End Sub

	'   Summary: Updates a cattle group record in the database
	Public Sub DBUpdateCattleGroup(ByVal CattleGroup As clsCattleGroup, ByVal UpdatePeriodsAlso As Boolean)
		Dim oCmd As SQLiteCommand
		Dim oTrans As SQLiteTransaction
		Dim stSQL As String
		Dim stWhere As String
		Dim stProgramMode As String

		OpenSQLConnectionWithPW("", "")

		With CattleGroup
			' This routine finds the row by GroupID rather than by name and date. That lets
			' GroupName and GroupArrivalDate be rewritten below as ordinary columns.
			stWhere = " WHERE GroupID=" & .GroupID & ";"
			' The listed fields are written from the object, including LastUpdateDate, which is
			' taken from the object rather than from Now. Text goes through SQLStr, dates through
			' SQLDateStr, real numbers use invariant culture, and flags become -1 or 0. Integer
			' fields are joined with VB's default string conversion.
			stSQL = "UPDATE CattleGroups SET " &
				"GroupName='" & SQLStr(.GroupName) & "', " &
				"GroupArrivalDate='" & SQLDateStr(.GroupArrivalDate) & "', " &
				"ParentGroupID=" & .ParentGroupID & ", " &
				"ParentGroupName='" & SQLStr(.ParentGroupName) & "', " &
				"ParentGroupArrivalDate='" & SQLDateStr(.ParentGroupArrivalDate) & "', " &
				"EconID=" & .EconID & ", " &
				"EconName='" & SQLStr(.EconName) & "', " &
				"EconDate='" & SQLDateStr(.EconDate) & "', " &
				"EnvName='" & SQLStr(.EnvName) & "', " &
				"LastUpdateDate='" & SQLDateTimeStr(.LastUpdateDate) & "', " &
				"Notes='" & SQLStr(.Notes) & "', " &
				"PurchaseDate='" & SQLDateStr(.PurchaseDate) & "', " &
				"NumAnimalsPurchased=" & .NumAnimalsPurchased & ", " &
				"PurchasePrice=" & .PurchasePrice.ToString(CultureInfo.InvariantCulture) & ", " &
				"YardageFee=" & .YardageFee.ToString(CultureInfo.InvariantCulture) & ", " &
				"InterestOnAnimals=" & .InterestOnAnimals.ToString(CultureInfo.InvariantCulture) & ", " &
				"InterestOnFeed=" & .InterestOnFeed.ToString(CultureInfo.InvariantCulture) & ", " &
				"TruckingInFee=" & .TruckingInFee.ToString(CultureInfo.InvariantCulture) & ", " &
				"ProcessingInFee=" & .ProcessingInFee.ToString(CultureInfo.InvariantCulture) & ", " &
				"NumImplants=" & .NumImplants & ", " &
				"ImplantCost=" & .ImplantCost.ToString(CultureInfo.InvariantCulture) & ", " &
				"BetaAgonistUsed=" & CInt(CBool(.BetaAgonistUsed)).ToString() & ", " &
				"SalePercentChoice=" & .SalePercentChoice.ToString(CultureInfo.InvariantCulture) & ", " &
				"SaleSelectPrice=" & .SaleSelectPrice.ToString(CultureInfo.InvariantCulture) & ", " &
				"SaleChoicePrice=" & .SaleChoicePrice.ToString(CultureInfo.InvariantCulture) & ", " &
				"TruckingOutFee=" & .TruckingOutFee.ToString(CultureInfo.InvariantCulture) & ", " &
				"SalesFee=" & .SalesFee.ToString(CultureInfo.InvariantCulture) & ", " &
				"PurchaseInWeight=" & .PurchaseInWeight.ToString(CultureInfo.InvariantCulture) & ", " &
				"PurchaseInBCS9=" & .PurchaseInBCS9.ToString(CultureInfo.InvariantCulture) & ", " &
				"PurchaseInShrink=" & .PurchaseInShrink.ToString(CultureInfo.InvariantCulture) & ", " &
				"SaleOutWeight=" & .SaleOutWeight.ToString(CultureInfo.InvariantCulture) & ", " &
				"SaleOutBCS9=" & .SaleOutBCS9.ToString(CultureInfo.InvariantCulture) & ", " &
				"SaleOutShrink=" & .SaleOutShrink.ToString(CultureInfo.InvariantCulture) & ", " &
				"Sex='" & SQLStr(.Sex) & "', " &
				"FrameSize='" & SQLStr(.FrameSize) & "', " &
				"BreedType='" & SQLStr(.BreedType) & "', " &
				"PurchaseInAgeDays=" & .PurchaseInAgeDays & ", " &
				"AdjustDMI=" & CInt(CBool(.AdjustDMI)).ToString() & ", " &
				"JALNENEXIntakeBiasAdjust=" & CInt(CBool(.JALNENEXIntakeBiasAdjust)).ToString() & ", " &
				"AutoAdjustDMIEnv=" & CInt(CBool(.AutoAdjustDMIEnv)).ToString() & ", " &
				"AdjustMaintenance=" & CInt(CBool(.AdjustMaintenance)).ToString() & ", " &
				"AutoAdjustMaint=" & CInt(CBool(.AutoAdjustMaint)).ToString() & ", " &
				"GroupClosed=" & CInt(CBool(.GroupClosed)).ToString() & ", " &
				"SaleDate='" & SQLDateStr(.SaleDate) & "', " &
				"NumAnimalsSold=" & .NumAnimalsSold & ", " &
				"NumAnimalsDied=" & .NumAnimalsDied & ", " &
				"NumAnimalsRefed=" & .NumAnimalsRefed & ", " &
				"TotalPurchasePrice=" & .TotalPurchasePrice.ToString(CultureInfo.InvariantCulture) & ", " &
				"TotalSalePrice=" & .TotalSalePrice.ToString(CultureInfo.InvariantCulture) & ", " &
				"TotalFeedCost=" & .TotalFeedCost.ToString(CultureInfo.InvariantCulture) & ", " &
				"TotalYardage=" & .TotalYardage.ToString(CultureInfo.InvariantCulture) & ", " &
				"TotalIntOnAnimals=" & .TotalIntOnAnimals.ToString(CultureInfo.InvariantCulture) & ", " &
				"TotalIntOnFeed=" & .TotalIntOnFeed.ToString(CultureInfo.InvariantCulture) & ", " &
				"TotalSalesCost=" & .TotalSalesCost.ToString(CultureInfo.InvariantCulture) & ", " &
				"TotalCost=" & .TotalCost.ToString(CultureInfo.InvariantCulture) & ", " &
				"NetIncomePerHeadSold=" & .NetIncomePerHeadSold.ToString(CultureInfo.InvariantCulture) & ", " &
				"NetIncome=" & .NetIncome.ToString(CultureInfo.InvariantCulture) & ", " &
				"GroupAvgNEm=" & .GroupAvgNEm.ToString(CultureInfo.InvariantCulture) & ", " &
				"GroupAvgNEg=" & .GroupAvgNEg.ToString(CultureInfo.InvariantCulture) &
				stWhere

		End With

		' Same single-statement transaction pattern as DBEditCattleGroups. A failure rolls back
		' the whole UPDATE, so the row is never left half changed.
		oTrans = SQLConn.BeginTransaction()
		oCmd = SQLConn.CreateCommand
		oCmd.Transaction = oTrans
		Try
			oCmd.CommandText = stSQL
			oCmd.ExecuteNonQuery()
			oTrans.Commit()

		Catch excep As Exception
			oTrans.Rollback()
			oCmd.Dispose()
			Dim result As Integer = MessageBox.Show(mod_RegionalSettingsCode.RM.GetString("An error occurred when trying to update a Cattle Group in the database.") & vbNewLine & vbNewLine &
									   mod_RegionalSettingsCode.RM.GetString("The Cattle Group Name is") & " '" & CattleGroup.GroupName & "'" & vbNewLine &
								   mod_RegionalSettingsCode.RM.GetString("The Cattle Group Arrival Date is") & " '" & CStr(CattleGroup.GroupArrivalDate) & "'" & vbNewLine &
								vbNewLine & mod_RegionalSettingsCode.RM.GetString("The exception was:") & vbNewLine & vbNewLine & excep.Message & vbNewLine & vbNewLine & mod_RegionalSettingsCode.RM.GetString("Please try again."),
						mod_RegionalSettingsCode.RM.GetString("Error Updating Cattle Group"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
		End Try
		oCmd.Dispose()

		'Now update the periods also
		If String.IsNullOrEmpty(CattleGroup.ProgramMode) Then
			' An empty or missing ProgramMode falls back to "Accounting" before the periods are
			' passed on.
			stProgramMode = "Accounting"
		Else
			stProgramMode = CattleGroup.ProgramMode
		End If
		' This block runs whether or not the group UPDATE above succeeded, because the Catch
		' neither exits nor rethrows. Period updates happen only when the caller asks for them.
		If UpdatePeriodsAlso Then
			' Each period is written by its own DBUpdatePeriod call with the same program mode, in
			' the order the Periods collection returns them.
			For Each p As clsPeriods In CattleGroup.Periods
				DBUpdatePeriod(p, stProgramMode)
			Next
		End If
	End Sub

End Module
