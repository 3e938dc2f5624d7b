' Builds the four-row column header of the fpsvFeeds grid, starting at a caller-chosen column and
' laying out one column per feed attribute in a fixed order. Each attribute gets its label in row
' 2 and its units text in row 3, and ColNum advances by one after each. Key positions are stored
' in fields as the walk passes them. After the walk, those positions size the spanning group
' banners in rows 0 and 1. Units text is read from My.Settings (Metric, EnergyUnits,
' CurrencyUnits) at call time, so the headers reflect the settings in force when this runs.
Option Strict On
Option Explicit On
Imports System.Text
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmFeedPricing
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' ColNum is passed ByVal, so advancing it here never changes the caller's value. The CONTROLS
	''' banner at column 0 spans four columns, so a ColNum below 4 would place feed headers
	''' underneath it.
	''' </summary>
	Private Sub SetupColumnHeaders(ByVal ColNum As Int32)
		With fpsvFeeds.ColumnHeader
			' With AutoText off, the grid adds no automatic column letters or numbers, and only
			' the values set below appear.
			.AutoText = FarPoint.Win.Spread.HeaderAutoText.None
			' Row 0 holds top banners, row 1 holds sub-banners, row 2 holds labels and row 3 holds
			' units. Row 3 keeps the default font.
			.RowCount = 4
			.Rows(0).Font = My.Settings.ProgramFontEmphatic
			.Rows(1).Font = My.Settings.ProgramFontEmphatic
			.Rows(2).Font = My.Settings.ProgramFontEmphatic

			' The word-wrapping renderer is installed as the header default so that long labels
			' and units wrap instead of being clipped.
			Dim HeaderRenderer2 As New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
			HeaderRenderer2.WordWrap = True
			.DefaultStyle.Renderer = HeaderRenderer2

			.Cells(2, ColNum).Value = RM.GetString("Feed Name")
			.Cells(3, ColNum).Value = ""
			' FeedNameColNum becomes the left edge of the INPUTS banner set up at the end.
			FeedNameColNum = ColNum
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Feed Type")
			.Cells(3, ColNum).Value = ""
			ColNum += 1

			'	PRICING
			Dim PriceUnits As String
			' Price is per metric tonne when Metric is set, otherwise per ton. For example, with
			' CurrencyUnits "$" and Metric off this gives " ($/Ton)".
			If My.Settings.Metric Then
				PriceUnits = " (" & My.Settings.CurrencyUnits & "/MT)"
			Else
				PriceUnits = " (" & My.Settings.CurrencyUnits & "/Ton)"
			End If

			.Cells(2, ColNum).Value = RM.GetString("Price")
			.Cells(3, ColNum).Value = PriceUnits
			ColNum += 1

			'	COMPOSITION
			.Cells(2, ColNum).Value = RM.GetString("DM")
			.Cells(3, ColNum).Value = "%"
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Conc")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("CP")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("ADIP")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("NDIP")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("NFC")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("NDF")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Lignin")
			.Cells(3, ColNum).Value = RM.GetString("(%NDF)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Ash")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("EE")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("TFA (EE)")
			.Cells(3, ColNum).Value = RM.GetString("(%EE)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("TFA (DM)")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C12:0")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C140")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C160")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C161")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C180")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C181 Trans")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C181 Cis")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C182")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("C183")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Other Lipid")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			' Units is shared by every energy column below. Any EnergyUnits value other than
			' exactly "Mcal" falls to the MJ branch, so a non-metric setup with "Mcal" shows the
			' looked-up "Mcal/lb" inside parentheses.
			Dim Units As String
			If My.Settings.EnergyUnits = "Mcal" Then
				If My.Settings.Metric Then
					Units = " (" & RM.GetString("Mcal/kg") & ")"
				Else
					Units = " (" & RM.GetString("Mcal/lb") & ")"
				End If
			Else
				If My.Settings.Metric Then
					Units = " (" & RM.GetString("MJ/kg") & ")"
				Else
					Units = " (" & RM.GetString("MJ/lb") & ")"
				End If
			End If

			' INPUT ENERGY_______________________________________________________
			.Cells(2, ColNum).Value = RM.GetString("Input TDN")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1


			.Cells(2, ColNum).Value = RM.GetString("Input NEm")
			.Cells(3, ColNum).Value = Units
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Input NEg")
			.Cells(3, ColNum).Value = Units
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Ca")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("P")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Prt-A ID")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Prot-B1 ID")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Prot-B2 ID")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("PAF")
			.Cells(3, ColNum).Value = RM.GetString("(number)")
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("TDN 1X")
			.Cells(3, ColNum).Value = RM.GetString("(%DM)")
			' The TDN 1X column's position is kept in L1_per_TDN_1XColNum.
			L1_per_TDN_1XColNum = ColNum
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("ME 1X")
			.Cells(3, ColNum).Value = Units
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("NEm 1X")
			.Cells(3, ColNum).Value = Units
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("NEg 1X")
			.Cells(3, ColNum).Value = Units
			ColNum += 1

			' Density is in kg per cubic metre when metric, otherwise in pounds per cubic foot.
			Dim VolumeUnits As String
			If My.Settings.Metric Then
				VolumeUnits = "(" & RM.GetString("kg/cu. m") & ")"
			Else
				VolumeUnits = "(" & RM.GetString("lbs/cu. ft") & ")"
			End If

			.Cells(2, ColNum).Value = RM.GetString("Density")
			.Cells(3, ColNum).Value = VolumeUnits
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("CoProduct")
			.Cells(3, ColNum).Value = ""
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Purchased")
			.Cells(3, ColNum).Value = ""
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("On Farm")
			.Cells(3, ColNum).Value = ""

			' This increment closes the On Farm column like every other block; it is only
			' separated by a blank line.
			ColNum += 1
			.Cells(2, ColNum).Value = RM.GetString("Available")
			.Cells(3, ColNum).Value = ""
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Vary DM")
			.Cells(3, ColNum).Value = ""
			ColNum += 1


			.Cells(2, ColNum).Value = RM.GetString("Edited By")
			.Cells(3, ColNum).Value = ""
			' The positions of the audit and source columns are stored as they are passed:
			' edited-by, last update, price update, source, source ID and mill ID.
			LastEditedByColNum = ColNum
			ColNum += 1

			'  now put up update information
			.Cells(2, ColNum).Value = RM.GetString("Last Update")
			.Cells(3, ColNum).Value = ""
			LastUpdateColNum = ColNum
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Price Updated")
			.Cells(3, ColNum).Value = ""
			PriceLastUpdateColNum = ColNum
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Feed ID")
			.Cells(3, ColNum).Value = ""
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Source")
			.Cells(3, ColNum).Value = ""
			SourceColNum = ColNum
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Source ID")
			.Cells(3, ColNum).Value = ""
			SourceIDColNum = ColNum
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Mill ID")
			.Cells(3, ColNum).Value = ""
			Mill_IDColNum = ColNum
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Data Source")
			.Cells(3, ColNum).Value = ""

			ColNum += 1

			' Every column from FeedNameColNum up to this point is an input. With ColNum starting
			' at 4, the 52 input columns run 4 to 55 and the results start at 56.
			FeedAnalysisStartColNum = ColNum
			' PriceUnits is rebuilt from the same settings as before, so it repeats the earlier
			' text. PriceUnits_DM is the same text with "(DM)" added for the dry-matter result
			' columns.
			Dim PriceUnits_DM As String
			If My.Settings.Metric Then
				PriceUnits = " (" & My.Settings.CurrencyUnits & "/MT)"
				PriceUnits_DM = " (" & My.Settings.CurrencyUnits & "/MT (DM))"
			Else
				PriceUnits = " (" & My.Settings.CurrencyUnits & "/Ton)"
				PriceUnits_DM = " (" & My.Settings.CurrencyUnits & "/Ton (DM))"
			End If

			.Cells(2, ColNum).Value = RM.GetString("Pred. Value (DM)")
			.Cells(3, ColNum).Value = PriceUnits_DM
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Actual Price (DM)")
			.Cells(3, ColNum).Value = PriceUnits_DM
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Pred. Minus Actual (DM)")
			.Cells(3, ColNum).Value = PriceUnits_DM
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Pred. Value")
			.Cells(3, ColNum).Value = PriceUnits
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Actual Price")
			.Cells(3, ColNum).Value = PriceUnits
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Pred. Minus Actual")
			.Cells(3, ColNum).Value = PriceUnits
			ColNum += 1

			.Cells(2, ColNum).Value = RM.GetString("Pred. Over Actual")
			.Cells(3, ColNum).Value = "%"
			ColNum += 1

			' ColNum now points one past the last column written, so subtracting 1 makes
			' FeedColsEnd an inclusive index. In the example above it is 62.
			FeedColsEnd = ColNum - 1

			' CONTROLS covers columns 0 to 3 across all four header rows.
			.Cells(0, 0).Value = RM.GetString("CONTROLS")
			.Cells(0, 0).ColumnSpan = 4
			.Cells(0, 0).RowSpan = 4
			.Cells(0, 0).BackColor = Color.LightGray

			.Cells(0, FeedNameColNum).Value = RM.GetString("INPUTS")
			' The span runs from the feed name column up to, but not including, the first result
			' column. That is 56 - 4 = 52 in the example. RowSpan 2 fills rows 0 and 1, because
			' the inputs have no sub-banner.
			.Cells(0, FeedNameColNum).ColumnSpan = FeedAnalysisStartColNum - FeedNameColNum
			.Cells(0, FeedNameColNum).RowSpan = 2
			.Cells(0, FeedNameColNum).BackColor = Color.LightSeaGreen

			.Cells(0, FeedAnalysisStartColNum).Value = RM.GetString("RESULTS")
			' Seven result columns are written, so the span is (62 - 56) + 1 = 7 in the example.
			' The span follows automatically if result columns are added.
			.Cells(0, FeedAnalysisStartColNum).ColumnSpan = (FeedColsEnd - FeedAnalysisStartColNum) + 1
			.Cells(0, FeedAnalysisStartColNum).BackColor = Color.LightBlue

			.Cells(1, FeedAnalysisStartColNum).Value = RM.GetString("Dry Matter Basis")
			' Dry Matter Basis covers the first three result columns (predicted, actual and their
			' difference on a DM basis).
			.Cells(1, FeedAnalysisStartColNum).ColumnSpan = 3
			.Cells(1, FeedAnalysisStartColNum).BackColor = Color.LightSteelBlue

			' As Fed Basis covers the next four result columns, including the percentage column.
			' Together with the three dry-matter columns these fill the seven-column RESULTS span.
			' Adding or removing a result column means changing these fixed spans and offsets by
			' hand.
			.Cells(1, FeedAnalysisStartColNum + 3).Value = RM.GetString("As Fed Basis")
			.Cells(1, FeedAnalysisStartColNum + 3).ColumnSpan = 4
			.Cells(1, FeedAnalysisStartColNum + 3).BackColor = Color.LightSteelBlue

		End With
	End Sub


End Class
