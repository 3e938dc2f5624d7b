Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

#Region "Setup Cattle Group Rows"
    ''' <summary>
    ''' Lays out the purchase detail and projection switch rows: cell types first, then labels, then
    ''' units, then the expand button. The row counts must match PopulateCattleGroupRows.
    ''' </summary>
    Private Sub SetupCattleGroupRowHeaders()
        Dim FirstHeaderCol As Integer = CInt(0)
        fpsvCattleGroups.RowHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Dim RowNum As Integer
        With fpsvCattleGroups
            RowNum = CattleGroupRowsStart
            ' Every block that walks from CattleGroupRowsStart assumes the same row order: here,
            ' the header labels, the units column and PopulateCattleGroupRows. Adding or moving a
            ' row means changing all four in step.
            .Rows(RowNum).CellType = GeneralTextCT
            .Rows(RowNum).Font = My.Settings.ProgramFontEmphatic
            RowNum += 1 'Cattle Group Name Row
            .Rows(RowNum).CellType = GeneralCellAsDateCT
            RowNum += 1 'Arrival Date
            .Rows(RowNum).CellType = NumAnimalsPurchasedCT
            RowNum += 1 'Number Of Animals At Start
            .Rows(RowNum).CellType = PurchaseInWeightCT
            RowNum += 1 'In Weight (Shrunk)
            .Rows(RowNum).CellType = PurchaseInAgeDaysCT
            RowNum += 1 'Age at Start
            .Rows(RowNum).CellType = PurchaseInBCS9CT 'Purchase In BCS
            RowNum += 1 'Purchase In BCS (1 to 9)
            .Rows(RowNum).CellType = PurchaseInShrinkCT 'Shrink In
            RowNum += 1 'Shrink In
            .Rows(RowNum).CellType = NumImplantsCT
            RowNum += 1 'Number of Implants
            ' Sex, Frame Size, Breed Type and Beta Agonist Used get no row cell type here.
            ' PopulateCattleGroupRows gives each of their cells a combo or check box type.
            RowNum += 1 'Sex
            RowNum += 1 'Frame Size
            RowNum += 1 'Breed Type
            RowNum += 1 'Beta Agonist Used
            ' The comment after each RowNum += 1 names the row just moved onto. The cell type set
            ' next belongs to that row, so this line types the Target Finished Weight row.
            .Rows(RowNum).CellType = SaleOutWeightCT 'Target Finished Weight (Full)
            RowNum += 1 'Sale Out BCS (1 to 9)
            .Rows(RowNum).CellType = SaleOutBCS9CT
            RowNum += 1 'Sale Out Shrink
            .Rows(RowNum).CellType = SaleOutShrinkCT
            RowNum += 1 'Sale Percent Choice
            .Rows(RowNum).CellType = SalePercentChoiceCT
            RowNum += 1

            RowNum = ProjectionSwitchesRowsStart
            .Rows(RowNum).CellType = GeneralTextCT
        End With
        With fpsvCattleGroups.RowHeader
            RowNum = CattleGroupRowsStart
            .Cells(RowNum, FirstHeaderCol).Value = RM.GetString("Group Name")
            .Cells(RowNum, FirstHeaderCol).Font = My.Settings.ProgramFontEmphatic
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Arrival Date")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Number of Animals Start")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("In Weight (Shrunk)")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Age at Start")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Purchase In BCS (1 to 9)")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Shrink In")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Number of Implants")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Sex")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Frame Size")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Breed Type")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Beta Agonist Used")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Target Finished Weight (Full)")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Sale Out BCS (1 to 9)")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Sale Out Shrink")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Sale Percent Choice")
            RowNum += 1

            RowNum = ProjectionSwitchesRowsStart
            .Cells(RowNum, FirstHeaderCol).Value = RM.GetString("Projection Settings")
            .Cells(RowNum, FirstHeaderCol).Font = My.Settings.ProgramFontEmphatic
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Auto Adjust DMI?")
            RowNum += 1
            ' AMTSDMIBiasAdjRow is recorded only here. SetupProjSwitchCells and the fill code
            ' assume the environment adjustment row is AMTSDMIBiasAdjRow + 1, so this method must
            ' run before either of them.
            AMTSDMIBiasAdjRow = RowNum
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & "     " & RM.GetString("Use JALNENEX DMI Bias Adj?")
            ' The header lock here reads CurrentCG, so CurrentCG must be assigned before this
            ' runs. It also only reflects the current group, and SetupProjSwitchCells refreshes it
            ' when that group's column is redrawn.
            .Cells(RowNum, FirstHeaderCol).Locked = Not CurrentCG.AdjustDMI
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & "     " & RM.GetString("Adjust DMI for Env?")
            .Cells(RowNum, FirstHeaderCol).Locked = Not CurrentCG.AdjustDMI
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Auto Adjust Maint?")
        End With

        'We can't make this an icon because the icon space is not a standard width cell. If it lines up with the cell no matter what we do in the indent spacing.
        RowNum = CattleGroupRowsStart
        ' The second row header column holds only the unit text for each row, such as kg or lbs,
        ' days, or %. Empty strings keep the rows aligned.
        FirstHeaderCol = FirstHeaderCol + 1
        With fpsvCattleGroups.RowHeader
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Group Name label row."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Purchase Date label row."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Number of animals purchased in the group label row."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & kgORlbs() & ")" '"Weight In (kg/lbs)."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & RM.GetString("days") & ")" '"Number of days old."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Body Condition Score (1 to 9) at purchase."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "%" '"Shrink percent at purchase."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Number of implants at purchase."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Sex (castrate, bull, heifer)."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Frame Size (small, medium, large)"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Breed type (beef, beef-on-dairy, dairy)"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Beta agonist used."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & kgORlbs() & ")" '"Calculated target finished out weight."
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" '"Finished out BCS (1 to 9)"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "%" '"Shrunk total weight at out of feedlot related to out (live weight full.)"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "%" '"Final sales percent choice."
        End With

        ' This is the expand button for the group block. PopulateCattleGroupRows sets it again
        ' after filling.
        fpsvCattleGroups.Cells(CattleGroupRowsStart, 0).CellType = btnExpandGroupsCT
    End Sub


    ''' <summary>
    ''' Refreshes the two dependent DMI check boxes in one group column, and the related row header
    ''' locks when that column is the current group.
    ''' </summary>
    Private Sub SetupProjSwitchCells(CurrentCGColNum As Integer)
        Dim RowNum As Integer
        With fpsvCattleGroups
            If CurrentCGColNum = CurrentCGCol Then
                RowNum = AMTSDMIBiasAdjRow
                .RowHeader.Cells(RowNum, 0).Locked = Not CurrentCG.AdjustDMI
                RowNum += 1
                .RowHeader.Cells(RowNum, 0).Locked = Not CurrentCG.AdjustDMI
            End If
            RowNum = AMTSDMIBiasAdjRow
            Dim ColNum As Integer = CurrentCGColNum
            ' The group index is the column minus CGColsStart. For example, with CGColsStart = 2,
            ' column 4 maps to CattleGroups(2), so the columns must stay in the same order as the
            ' list.
            If CattleGroups(CurrentCGColNum - CGColsStart).AdjustDMI Then
                .Cells(RowNum, ColNum).Locked = False
                .Cells(RowNum, ColNum).Value = CattleGroups(CurrentCGColNum - CGColsStart).JALNENEXIntakeBiasAdjust
            Else
                ' With Auto Adjust DMI off, the cell is locked and shows False. The group's
                ' JALNENEXIntakeBiasAdjust is not changed, so turning the option back on shows the
                ' stored value again.
                .Cells(RowNum, ColNum).Locked = True
                .Cells(RowNum, ColNum).Value = False
            End If
            RowNum += 1
            If CattleGroups(CurrentCGColNum - CGColsStart).AdjustDMI Then
                .Cells(RowNum, ColNum).Locked = False
                .Cells(RowNum, ColNum).Value = CattleGroups(CurrentCGColNum - CGColsStart).AutoAdjustDMIEnv
            Else
                .Cells(RowNum, ColNum).Locked = True
                .Cells(RowNum, ColNum).Value = False
            End If
            ' Row header locks are per row, not per column. They are set only for the current
            ' group's column so that another column cannot overwrite them with that group's
            ' settings.
            If CurrentCGColNum = CurrentCGCol Then
                RowNum = ManualDMIAdjRow
                ' This works in the opposite sense to the rows above. The manual DMI adjustment
                ' header is locked while automatic DMI adjustment is on, and the row after it is
                ' locked while AutoAdjustMaint is on.
                .RowHeader.Cells(RowNum, 0).Locked = CurrentCG.AdjustDMI 'about the row header column
                RowNum += 1
                .RowHeader.Cells(RowNum, 0).Locked = CurrentCG.AutoAdjustMaint 'about the row header column
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills one column per cattle group, in list order, with purchase details and projection
    ''' switches. Values are written in the row order laid down by SetupCattleGroupRowHeaders.
    ''' </summary>
    Private Sub PopulateCattleGroupRows()
        Dim RowNum As Integer
        ' ColNum starts one before CGColsStart, so the first increment inside the loop lands on
        ' CGColsStart.
        Dim ColNum As Integer = CGColsStart - 1
        Dim indx As Integer = -1
        With fpsvCattleGroups
            For Each CG As clsCattleGroup In CattleGroups
                RowNum = CattleGroupRowsStart
                ColNum += 1 'We increment ColNum here to get past the column header.
                indx += 1
                .Cells(RowNum, ColNum).Value = CG.GroupName
                'Selecting the whole column is a handy way to set the locks to the styles.
                'Note if you set the cell type after locking, it will unlock the cells again.
                'It may be necessary to set the cell types and formats for all the cells in the column, if after setting the cell type,
                'mess with the locks and the formats for all the cells in the column.
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.GroupArrivalDate
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.NumAnimalsPurchased
                RowNum += 1
                .Cells(RowNum, ColNum).Value = DisplayWeight(CG.PurchaseInWeight)
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.PurchaseInAgeDays
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.PurchaseInBCS9
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.PurchaseInShrink
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.NumImplants
                RowNum += 1
                ' These four rows have no row-level cell type in SetupCattleGroupRowHeaders, so
                ' the combo and check box types are set per cell here, before the value is
                ' written.
                .Cells(RowNum, ColNum).CellType = comboSexCT
                .Cells(RowNum, ColNum).Value = RM.GetString(CG.Sex)
                RowNum += 1
                .Cells(RowNum, ColNum).CellType = comboFrameSizeCT
                .Cells(RowNum, ColNum).Value = RM.GetString(CG.FrameSize)
                RowNum += 1
                .Cells(RowNum, ColNum).CellType = comboBreedTypeCT
                .Cells(RowNum, ColNum).Value = RM.GetString(CG.BreedType)
                RowNum += 1
                .Cells(RowNum, ColNum).CellType = GeneralCheckBoxCT
                .Cells(RowNum, ColNum).Value = CG.BetaAgonistUsed
                RowNum += 1
                .Cells(RowNum, ColNum).Value = DisplayWeight(CG.SaleOutWeight)
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.SaleOutBCS9
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.SaleOutShrink
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.SalePercentChoice
                RowNum += 1

                ' This skips the Projection Settings header row. The first check box row is Auto
                ' Adjust DMI.
                RowNum = ProjectionSwitchesRowsStart
                RowNum += 1
                .Cells(RowNum, ColNum).CellType = GeneralCheckBoxCT
                .Cells(RowNum, ColNum).Value = CG.AdjustDMI
                RowNum += 1
                .Cells(RowNum, ColNum).CellType = GeneralCheckBoxCT
                ' Left padding indents the two dependent check boxes under Auto Adjust DMI,
                ' matching the extra spaces in their row headers.
                .Cells(RowNum, ColNum).CellPadding.Left = DMIAdjChkBoxLeftPadding
                ' The lock is set after the cell type on the line above. Per the note near the top
                ' of the loop, setting a cell type after locking unlocks the cell again, so this
                ' order must be kept.
                If CG.AdjustDMI Then
                    .Cells(RowNum, ColNum).Locked = False
                    .Cells(RowNum, ColNum).Value = CG.JALNENEXIntakeBiasAdjust
                Else
                    .Cells(RowNum, ColNum).Locked = True
                    .Cells(RowNum, ColNum).Value = False
                End If
                RowNum += 1
                .Cells(RowNum, ColNum).CellType = GeneralCheckBoxCT
                .Cells(RowNum, ColNum).CellPadding.Left = DMIAdjChkBoxLeftPadding
                If CG.AdjustDMI Then
                    .Cells(RowNum, ColNum).Locked = False
                    .Cells(RowNum, ColNum).Value = CG.AutoAdjustDMIEnv
                Else
                    .Cells(RowNum, ColNum).Locked = True
                    .Cells(RowNum, ColNum).Value = False
                End If
                RowNum += 1
                .Cells(RowNum, ColNum).CellType = GeneralCheckBoxCT
                .Cells(RowNum, ColNum).Value = CG.AutoAdjustMaint
            Next
        End With
        ' CGColsEnd is the last group column. If CattleGroups is empty, it stays at CGColsStart -
        ' 1, which is before the first group column.
        CGColsEnd = ColNum
        With fpsvCattleGroups
            .Cells(CattleGroupRowsStart, 0).CellType = btnExpandGroupsCT
            .Cells(ProjectionSwitchesRowsStart, 0).CellType = btnExpandProjectionSwitchesCT
            ' In Accounting mode the projection settings expand button is locked, so those rows,
            ' shown in that mode, cannot be collapsed from it.
            .Cells(ProjectionSwitchesRowsStart, 0).Locked = (My.Settings.ProgramMode = "Accounting")
        End With

    End Sub

    ''' <summary>
    ''' Each economics row is tagged with a fixed name. The order here must match
    ''' SetupEconomicsCellTypes, SetupEconomicsRowHeaders and PopulateEconomicsRows, or tags and
    ''' values will land on the wrong rows.
    ''' </summary>
    Private Sub SetupEconomicsTags()
        Dim RowNum As Integer
        With fpsvCattleGroups
            RowNum = EconomicsRowsStart
            .Rows(RowNum).Tag = "EconName"
            RowNum += 1
            .Rows(RowNum).Tag = "EconDate"
            RowNum += 1
            .Rows(RowNum).Tag = "PurchasePrice"
            RowNum += 1
            .Rows(RowNum).Tag = "YardageFee"
            RowNum += 1
            .Rows(RowNum).Tag = "InterestOnAnimals"
            RowNum += 1
            .Rows(RowNum).Tag = "InterestOnFeed"
            RowNum += 1
            .Rows(RowNum).Tag = "TruckingInFee" 'Trucking In Fee
            RowNum += 1
            .Rows(RowNum).Tag = "ProcessingInFee" 'Processing In Fee
            RowNum += 1
            .Rows(RowNum).Tag = "ImplantCost" 'Implant Costs
            RowNum += 1
            .Rows(RowNum).Tag = "SaleSelectPrice"
            RowNum += 1
            .Rows(RowNum).Tag = "SaleChoicePrice"
            RowNum += 1
            .Rows(RowNum).Tag = "TruckingOutFee" 'Trucking Out Fee
            RowNum += 1
            .Rows(RowNum).Tag = "SalesFee" 'Sales Fee
        End With
    End Sub

#End Region

#Region "Fill Trans Grid Rows"
    ''' <summary>
    ''' Sets the input cell type for each economics row in the same order as the tags and headers.
    ''' The cell types decide how each value is entered and shown.
    ''' </summary>
    Private Sub SetupEconomicsCellTypes()
        Dim RowNum As Integer
        With fpsvCattleGroups
            RowNum = EconomicsRowsStart
            .Rows(RowNum).CellType = GeneralTextCT
            .Rows(RowNum).Font = My.Settings.ProgramFontEmphatic
            RowNum += 1 'EconContractName
            .Rows(RowNum).CellType = GeneralCellAsDateCT
            RowNum += 1 'EconDate
            .Rows(RowNum).CellType = PurchasePriceCT
            RowNum += 1 'Purchase Price
            .Rows(RowNum).CellType = YardageFeeCT
            RowNum += 1 'YardageFee
            .Rows(RowNum).CellType = InterestOnAnimalsCT
            RowNum += 1 'Interest On Animals
            .Rows(RowNum).CellType = InterestOnFeedCT
            RowNum += 1 'InterestOnFeed
            .Rows(RowNum).CellType = TruckingInFeeCT
            RowNum += 1 'Trucking In Fee
            .Rows(RowNum).CellType = ProcessingInFeeCT
            RowNum += 1 'Processing In Fee
            .Rows(RowNum).CellType = ImplantCostCT
            RowNum += 1 'Implant Costs
            .Rows(RowNum).CellType = SaleSelectPriceCT
            RowNum += 1 'Sale Select Price
            .Rows(RowNum).CellType = SaleChoicePriceCT
            RowNum += 1 'Sale Choice Price
            .Rows(RowNum).CellType = TruckingOutFeeCT
            RowNum += 1 'Trucking Out Fee
            .Rows(RowNum).CellType = SalesFeeCT
            RowNum += 1 'SalesFee
        End With
    End Sub

    ''' <summary>
    ''' Writes the economics row labels in the first header column and the units in the second, then
    ''' sets the block's expand button.
    ''' </summary>
    Private Sub SetupEconomicsRowHeaders()
        Dim FirstHeaderCol As Integer
        FirstHeaderCol = CInt(0)
        fpsvCattleGroups.RowHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Dim RowNum As Integer
        With fpsvCattleGroups.RowHeader
            RowNum = EconomicsRowsStart
            .Cells(RowNum, FirstHeaderCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(RowNum, FirstHeaderCol).Value = RM.GetString("Economics")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Economics Date")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Purchase Price")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Yardage Fee")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Interest Rate on Animals")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Int Rate on Feed & Oper Exp")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Trucking In Fee")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Processing In Fee")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Implant Cost")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Sale Select Price")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Sale Choice Price")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Trucking Out Fee")
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Sales Fee")
            RowNum += 1

            RowNum = EconomicsRowsStart
            FirstHeaderCol = FirstHeaderCol + 1
            .Cells(RowNum, FirstHeaderCol).Value = "" & ""
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "" & ""
            RowNum += 1
            ' Price rows show currency per ckgORcwt(), so the unit label changes with the weight
            ' unit setting.
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & RM.GetString("head/day") & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(%" & RM.GetString("APR") & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(%" & RM.GetString("APR") & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & RM.GetString("head") & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & RM.GetString("head") & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & RM.GetString("implant") & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & RM.GetString("head") & ")"
            RowNum += 1
            .Cells(RowNum, FirstHeaderCol).Value = "(" & CurrencySymbol & "/" & RM.GetString("head") & ")"
            RowNum += 1

        End With
        fpsvCattleGroups.Cells(EconomicsRowsStart, 0).CellType = btnExpandEconomicsCT
    End Sub

    ''' <summary>
    ''' Fills one economics column per cattle group, starting at CGColsStart, in the same row order
    ''' as the headers.
    ''' </summary>
    Private Sub PopulateEconomicsRows()
        Dim RowNum As Integer
        Dim ColNum As Integer = CGColsStart - 1
        Dim indx As Integer = -1
        With fpsvCattleGroups
            For Each CG As clsCattleGroup In CattleGroups
                RowNum = EconomicsRowsStart
                ColNum += 1 'We increment ColNum here to get past the column header.
                indx += 1
                .Cells(RowNum, ColNum).Value = CG.EconName
                'Selecting the whole column is a handy way to set the locks to the styles.
                'Note if you set the cell type after locking, it will unlock the cells again.
                'It may be necessary to set the cell types and formats for all the cells in the column, if after setting the cell type,
                'mess with the locks and the formats for all the cells in the column.
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.EconDate
                RowNum += 1
                ' Sale Select and Sale Choice prices below also go through the "PurchasePrice"
                ' conversion, so all three match the price per ckgORcwt() unit shown in their
                ' headers.
                .Cells(RowNum, ColNum).Value = ConvertValue("PurchasePrice", 1, CG.PurchasePrice) 'This is the only script I am aware of that uses ConvertValue by sending (1, ...) or (2, ...) since that dictates whether it is called from the ConvertValue function or the ConvertedValue function.
                RowNum += 1
                ' Fees per head or per day and APR rates are written as stored, without unit
                ' conversion, matching their currency-per-head and percent headers.
                .Cells(RowNum, ColNum).Value = CG.YardageFee 'YardageFeeDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.InterestOnAnimals 'InterestOnAnimalsDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.InterestOnFeed 'InterestOnFeedDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.TruckingInFee 'TruckingInFeeDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.ProcessingInFee 'ProcessingInFeeDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.ImplantCost 'ImplantCostDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = ConvertValue("PurchasePrice", 1, CG.SaleSelectPrice) 'SaleSelectPriceDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = ConvertValue("PurchasePrice", 1, CG.SaleChoicePrice) 'SaleChoicePriceDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.TruckingOutFee 'TruckingOutFeeDisplay
                RowNum += 1
                .Cells(RowNum, ColNum).Value = CG.SalesFee 'SalesFeeDisplay
                RowNum += 1
            Next
        End With
        fpsvCattleGroups.Cells(EconomicsRowsStart, 0).CellType = btnExpandEconomicsCT
    End Sub

#End Region

#Region "Setup Period Rows"
    ''' <summary>
    ''' Tags each period row by name from PeriodRowsStart. Only the rows named here carry a tag.
    ''' </summary>
    Private Sub SetupPeriodTags()
        Dim RowNum As Integer
        With fpsvCattleGroups
            RowNum = PeriodRowsStart
            .Rows(RowNum).Tag = "PeriodName"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodStartDate"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodStartNumAnimals"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodInWeight"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodDays"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodDeathLossPerc"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodInputtedADG"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodProjectedADG"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodInputtedDMI"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodProjectedDMI"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodRecipeName"
            ' The four skipped rows (a header, a total and two spacers) get no tag. Inserting a
            ' period row above here shifts every tag after it.
            RowNum += 4 'Add a header row, the total row, and two spacer rows
            .Rows(RowNum).Tag = "PeriodBCS9"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodManualDMIAdj"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodManualEnvAdj"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodClosed"
            ' Three untagged rows come before the environment rows: the mud header, a spacer and
            ' the flags space.
            RowNum += 3 'Add Mud Header, Spacer, and flags blank space before these on the grid.
            .Rows(RowNum).Tag = "PeriodTemperature"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodWindSpeed"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodMudDepth"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodCoatCondition"
            RowNum += 1
            .Rows(RowNum).Tag = "PeriodHairDepth"
        End With
    End Sub

#End Region

#Region "Setup Period Desired Weight Row"
    ''' <summary>
    ''' Only the row after DesiredWeightRowsStart is tagged, and its index is kept in
    ''' DesiredWeightRowB.
    ''' </summary>
    Private Sub SetupDesiredWeightTags()
        Dim RowNum As Integer
        With fpsvCattleGroups
            RowNum = DesiredWeightRowsStart
            RowNum += 1
            .Rows(RowNum).Tag = "SaleOutWeight"
            ' DesiredWeightRowB is kept in a field so that other methods can reach the
            ' SaleOutWeight row without recounting from DesiredWeightRowsStart.
            DesiredWeightRowB = RowNum
        End With
    End Sub
#End Region

End Class
