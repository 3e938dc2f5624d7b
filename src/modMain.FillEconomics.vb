' Reads rows from the SQLite Economics table into a list of clsEconomics objects, one per row.
' FillEconomics opens the connection with OpenSQLConnectionWithPW, builds a SELECT whose ORDER BY
' comes from the sort choice, and fills a DataTable through a SQLiteDataAdapter on SQLConn. It
' then copies each column into a new object, replacing database nulls with zero, an empty string,
' False or DefaultDate. A SQLite error shows a message and returns a list holding one blank
' object.
Imports System.Math
Imports system.IO
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports JALNENEX.modReports
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Newtonsoft.Json

Partial Module modMain

#Region "FillTable Methods"
    ''' <summary>
    ''' An empty list means nothing matched, while a list holding a single blank entry follows a
    ''' SQLite error.
    ''' </summary>
    Public Function FillEconomics(ByVal EconID As Long, ByVal EconName As String, ByVal EconDate As String, ByVal GetWhichRows As DBGetWhichRows, Optional ByVal SortOrder As DBSortOrder = DBSortOrder.None) As List(Of clsEconomics)
        Dim dbAdapter As SQLiteDataAdapter
        Dim dataTable As New DataTable
        Dim tabRows, ndx, whichItem As Integer
        Dim dbRow As DataRow
        Dim dbCommandText As String
        Dim Economics_ As New List(Of clsEconomics)
        Dim sortPhrase As String = ""

        OpenSQLConnectionWithPW("", "")

        ' Every branch ends the statement with a semicolon, and any value not listed falls back to
        ' no ordering.
        Select Case SortOrder
            Case DBSortOrder.DateAscending : sortPhrase = " ORDER BY EconDate;"
            Case DBSortOrder.DateDescending : sortPhrase = " ORDER BY EconDate DESC;"
            Case DBSortOrder.NameAscending : sortPhrase = " ORDER BY EconName;"
            Case DBSortOrder.NameDescending : sortPhrase = " ORDER BY EconName DESC;"
            Case DBSortOrder.LastUpdateAscending : sortPhrase = " ORDER BY LastUpdateDate;"
            Case DBSortOrder.LastUpdateDescending : sortPhrase = " ORDER BY LastUpdateDate DESC;"
            Case DBSortOrder.None : sortPhrase = ";"
            Case Else : sortPhrase = ";"
        End Select

        Try
            Select Case GetWhichRows
                Case DBGetWhichRows.OneRow
                    ' With OneRow, a positive EconID selects by key. An EconID of zero or below,
                    ' for example 0, instead matches on name and date. Wrapping the stored value
                    ' in SQLite's date() compares only its calendar-day part against the parameter
                    ' built by SQLDateStr.
                    If EconID > 0 Then dbCommandText = "SELECT * FROM Economics" & " WHERE EconID=" & EconID & sortPhrase _
                    Else dbCommandText = "SELECT * FROM Economics" & " WHERE EconName=@EconName AND date(EconDate)=@EconDate" & sortPhrase
                Case DBGetWhichRows.AllRows : dbCommandText = "SELECT * FROM Economics" & sortPhrase
                Case Else : dbCommandText = "SELECT * FROM Economics" & sortPhrase
            End Select
            dbAdapter = New SQLiteDataAdapter(dbCommandText, SQLConn)
            ' This test must mirror the branch above, because the two parameters exist only in the
            ' name-and-date statement.
            If GetWhichRows = DBGetWhichRows.OneRow AndAlso EconID <= 0 Then
                ' A Nothing name is bound as an empty string, so the query still runs.
                dbAdapter.SelectCommand.Parameters.AddWithValue("@EconName", If(EconName, ""))
                dbAdapter.SelectCommand.Parameters.AddWithValue("@EconDate", SQLDateStr(EconDate))
            End If
            dbAdapter.Fill(dataTable)
            tabRows = dataTable.Rows.Count

            ' With no rows the list is returned empty, not with a blank placeholder.
            If tabRows < 1 Then Return Economics_

            For ndx = 0 To tabRows - 1
                ' The list starts empty and gains one item per pass, so Economics_(ndx) is always
                ' the object just added for row ndx.
                Economics_.Add(New clsEconomics("", DefaultDate))
                With Economics_(ndx)
                    dbRow = dataTable.Rows(ndx)
                    ' Columns are read by name, so a missing column raises an ArgumentException,
                    ' which the SQLiteException handler below does not catch.
                    .EconID = If(IsDBNull(dbRow.Item("EconID")), 0, dbRow.Item("EconID"))
                    .EconName = If(IsDBNull(dbRow.Item("EconName")), "", dbRow.Item("EconName"))
                    .EconDate = If(IsDBNull(dbRow.Item("EconDate")), DefaultDate, dbRow.Item("EconDate"))
                    .EconIndex = If(IsDBNull(dbRow.Item("EconIndex")), 0, dbRow.Item("EconIndex"))
                    .LastUpdateDate = If(IsDBNull(dbRow.Item("LastUpdateDate")), DefaultDate, dbRow.Item("LastUpdateDate"))
                    .Notes = If(IsDBNull(dbRow.Item("Notes")), "", dbRow.Item("Notes"))
                    .PurchasePrice = If(IsDBNull(dbRow.Item("PurchasePrice")), 0, dbRow.Item("PurchasePrice"))
                    .YardageFee = If(IsDBNull(dbRow.Item("YardageFee")), 0, dbRow.Item("YardageFee"))
                    .InterestOnAnimals = If(IsDBNull(dbRow.Item("InterestOnAnimals")), 0, dbRow.Item("InterestOnAnimals"))
                    .InterestOnFeed = If(IsDBNull(dbRow.Item("InterestOnFeed")), 0, dbRow.Item("InterestOnFeed"))
                    .TruckingInFee = If(IsDBNull(dbRow.Item("TruckingInFee")), 0, dbRow.Item("TruckingInFee"))
                    .ProcessingInFee = If(IsDBNull(dbRow.Item("ProcessingInFee")), 0, dbRow.Item("ProcessingInFee"))
                    .NumImplants = If(IsDBNull(dbRow.Item("NumImplants")), 0, dbRow.Item("NumImplants"))
                    .ImplantCost = If(IsDBNull(dbRow.Item("ImplantCost")), 0, dbRow.Item("ImplantCost"))
                    .BetaAgonistUsed = If(IsDBNull(dbRow.Item("BetaAgonistUsed")), False, dbRow.Item("BetaAgonistUsed"))
                    .SalePercentChoice = If(IsDBNull(dbRow.Item("SalePercentChoice")), 0, dbRow.Item("SalePercentChoice"))
                    .SaleSelectPrice = If(IsDBNull(dbRow.Item("SaleSelectPrice")), 0, dbRow.Item("SaleSelectPrice"))
                    .SaleChoicePrice = If(IsDBNull(dbRow.Item("SaleChoicePrice")), 0, dbRow.Item("SaleChoicePrice"))
                    .TruckingOutFee = If(IsDBNull(dbRow.Item("TruckingOutFee")), 0, dbRow.Item("TruckingOutFee"))
                    .SalesFee = If(IsDBNull(dbRow.Item("SalesFee")), 0, dbRow.Item("SalesFee"))
                End With
            Next
        Catch ex As SQLiteException
            whichItem = MessageBox.Show(RM.GetString("An error occurred when retrieving an Economics Template from the database.") & vbCrLf & vbCrLf & _
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & _
                            RM.GetString("Please try again."), "Error Retrieving Template from Database", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ' Rows copied before the failure are discarded, so callers never receive a partly
            ' filled result.
            Economics_.Clear()
            Economics_.Add(New clsEconomics("", DefaultDate))
            Return Economics_
        End Try

        ' Reached only when every row has been copied without a SQLite error.
        Return Economics_
    End Function

#End Region

End Module
