' Opens the program's windows by a string key, and fills module-level minimum, maximum and default
' limits for numeric inputs. OpenFormOfSpecifiedType maps each known key to one module-level form
' variable. On first use it creates the form, makes it a child of FormMain and shows it; on later
' calls it brings the same instance forward. Its Boolean result says whether the key was known and
' the form opened without an exception. SetMinMaxDefValues reads My.Settings.Metric once and picks
' one of two branches: the metric branch uses plain numbers, and the other passes the same figures
' through ConvertValue for price, weight, gain, intake and weather fields. The limits have to be
' set before any code reads them.
Option Explicit On

Partial Module modMain

    ''' <summary>
    ''' Each key keeps at most one tracked instance. For example, two calls with "frmFeeds" create
    ''' the form once and then only activate it. With AlwaysOpenAsNew True, the second call creates
    ''' another frmFeeds and FormFeeds then refers to the newer one, while the first window stays
    ''' open. OpenAsDialog is honoured only by the "frmEditFeed" and "frmDaySteps" keys; every other
    ''' key ignores it.
    ''' </summary>
    Public Function OpenFormOfSpecifiedType(ByVal FormType As String, Optional ByVal OpenAsDialog As Boolean = False, Optional ByVal AlwaysOpenAsNew As Boolean = False) As Boolean

        'returns False if failed to open form, True if successful

        OpenFormOfSpecifiedType = True

        ' Any exception thrown while a form is constructed, parented, shown or activated lands in
        ' the Catch below. The user is told, and the result becomes False instead of the error
        ' reaching the caller.
        Try

            ' Keys are matched against the exact strings below, so the caller must pass these
            ' literals; an unmatched key falls to Case Else.
            Select Case FormType

                ' The key "frmFeedlot" is stored in FormFeedlot but creates an frmFarm, so the
                ' key, the variable and the class name do not all agree.
                Case Is = "frmFeedlot"

                    ' VB's Or evaluates both sides, which is harmless here because both are plain
                    ' Boolean checks. A Nothing variable means no form has been created for this
                    ' key yet.
                    If IsNothing(FormFeedlot) = True Or AlwaysOpenAsNew = True Then
                        ' The new instance replaces whatever FormFeedlot held before, which is how
                        ' AlwaysOpenAsNew stops the earlier window from being tracked.
                        FormFeedlot = New frmFarm
                        ' MdiParent is set before Show so the form opens inside the FormMain
                        ' container instead of as a separate top-level window.
                        FormFeedlot.MdiParent = FormMain
                        FormFeedlot.Show()
                    Else
                        ' Reached only when an instance already exists and a new one was not
                        ' requested; Activate brings it to the front rather than building a second
                        ' copy.
                        FormFeedlot.Activate()
                    End If

                Case Is = "frmEconomics"

                    If IsNothing(FormEconomics) = True Or AlwaysOpenAsNew = True Then
                        FormEconomics = New frmEconomics
                        FormEconomics.MdiParent = FormMain
                        FormEconomics.Show()
                    Else
                        FormEconomics.Activate()
                    End If

                Case Is = "frmMonthlyEnv"

                    If IsNothing(FormMonthlyEnv) = True Or AlwaysOpenAsNew = True Then
                        FormMonthlyEnv = New frmMonthlyEnvironmentalTemplateDesigner
                        FormMonthlyEnv.MdiParent = FormMain
                        FormMonthlyEnv.Show()
                    Else
                        FormMonthlyEnv.Activate()
                    End If

                Case Is = "frmFeeds"

                    If IsNothing(FormFeeds) = True Or AlwaysOpenAsNew = True Then
                        FormFeeds = New frmFeeds
                        FormFeeds.MdiParent = FormMain
                        FormFeeds.Show()
                    Else
                        FormFeeds.Activate()
                    End If

                Case Is = "frmEditFeed"

                    If IsNothing(FormEditFeed) = True Or AlwaysOpenAsNew = True Then
                        FormEditFeed = New frmEditFeed
                        ' The dialog path skips MdiParent because a Windows Forms MDI child cannot
                        ' be shown modally. ShowDialog also blocks this method until the user
                        ' closes the form, so the function returns only after that.
                        If OpenAsDialog = True Then
                            FormEditFeed.ShowDialog()
                        Else
                            ' Without a dialog request the form opens as an ordinary MDI child and
                            ' the method returns at once.
                            FormEditFeed.MdiParent = FormMain
                            FormEditFeed.Show()
                        End If
                    Else
                        FormEditFeed.Activate()
                    End If

                Case Is = "frmRecipe"

                    If IsNothing(FormRecipe) = True Or AlwaysOpenAsNew = True Then
                        FormRecipe = New frmRecipes
                        FormRecipe.MdiParent = FormMain
                        FormRecipe.Show()
                    Else
                        FormRecipe.Activate()
                    End If

                Case Is = "frmCattleGroups"

                    If IsNothing(FormCattleGroups) = True Or AlwaysOpenAsNew = True Then
                        FormCattleGroups = New frmCattleGroupsMultiTabSpread
                        FormCattleGroups.MdiParent = FormMain
                        FormCattleGroups.Show()
                    Else
                        FormCattleGroups.Activate()
                    End If

                Case Is = "frmSimulation"

                    If IsNothing(FormSimulation) = True Or AlwaysOpenAsNew = True Then
                        ' This key builds the same class as "frmRecipesByGroup" but keeps it in
                        ' FormSimulation. The two keys therefore track separate instances, and
                        ' opening one never activates the other.
                        FormSimulation = New frmRecipesbyGroup
                        FormSimulation.MdiParent = FormMain
                        FormSimulation.Show()
                    Else
                        FormSimulation.Activate()
                    End If

                ' This key shares its class with "frmSimulation" and is matched case-sensitively
                ' against this exact spelling.
                Case Is = "frmRecipesByGroup"

                    If IsNothing(FormRecipesByGroup) = True Or AlwaysOpenAsNew = True Then
                        FormRecipesByGroup = New frmRecipesbyGroup
                        FormRecipesByGroup.MdiParent = FormMain
                        FormRecipesByGroup.Show()
                    Else
                        FormRecipesByGroup.Activate()
                    End If

                Case Is = "frmDaySteps"

                    If IsNothing(FormDaySteps) = True Or AlwaysOpenAsNew = True Then
                        FormDaySteps = New frmDaySteps
                        ' The dialog handling here works the same way as for "frmEditFeed": modal
                        ' without a parent, or a non-blocking MDI child.
                        If OpenAsDialog = True Then
                            FormDaySteps.ShowDialog()
                        Else
                            FormDaySteps.MdiParent = FormMain
                            FormDaySteps.Show()
                        End If
                    Else
                        FormDaySteps.Activate()
                    End If

                Case Is = "frmSettingsAndPrefs"

                    If IsNothing(FormSettings) = True Or AlwaysOpenAsNew = True Then
                        FormSettings = New frmSettingsAndPrefs
                        FormSettings.MdiParent = FormMain
                        FormSettings.Show()
                    Else
                        FormSettings.Activate()
                    End If

                ' The splash key is the only one not written as a form name, and its variable
                ' Splash is not prefixed with Form. Callers must pass "Splash" exactly.
                Case Is = "Splash"

                    If IsNothing(Splash) = True Or AlwaysOpenAsNew = True Then
                        Splash = New frmSplashScreen
                        Splash.MdiParent = FormMain
                        Splash.Show()
                    Else
                        Splash.Activate()
                    End If

                Case Is = "frmAbout"

                    If IsNothing(FormAbout) = True Or AlwaysOpenAsNew = True Then
                        FormAbout = New frmAbout
                        FormAbout.MdiParent = FormMain
                        FormAbout.Show()
                    Else
                        FormAbout.Activate()
                    End If

                Case Is = "frmImportFeeds"

                    If IsNothing(FormImportFeeds) = True Or AlwaysOpenAsNew = True Then
                        FormImportFeeds = New frmImportFeeds
                        FormImportFeeds.MdiParent = FormMain
                        FormImportFeeds.Show()
                    Else
                        FormImportFeeds.Activate()
                    End If

                Case Is = "frmFeedPricing"

                    If IsNothing(FormFeedPricing) = True Or AlwaysOpenAsNew = True Then
                        FormFeedPricing = New frmFeedPricing
                        FormFeedPricing.MdiParent = FormMain
                        FormFeedPricing.Show()
                    Else
                        FormFeedPricing.Activate()
                    End If

                Case Is = "frmRecipesImport"

                    If IsNothing(FormRecipesImport) = True Or AlwaysOpenAsNew = True Then
                        FormRecipesImport = New frmRecipesImport
                        FormRecipesImport.MdiParent = FormMain
                        FormRecipesImport.Show()
                    Else
                        FormRecipesImport.Activate()
                    End If

                Case Else

                    ' An unknown key opens nothing and shows no message. The caller learns of the
                    ' failure only through the False result, for example with "frmUnknown".
                    OpenFormOfSpecifiedType = False

            End Select

        Catch ex As Exception

            ' The text joins ProgramNameMedium, the RM.GetString results and the key that failed,
            ' so the user sees which key could not be opened. The button result is not used
            ' afterwards.
            Dim MsgBoxRes As MsgBoxResult = MsgBox(ProgramNameMedium & " " & RM.GetString("failed to open a form of type") & " '" & FormType & "'." _
                    & vbCrLf & vbCrLf _
                    & RM.GetString("Please try again."), MsgBoxStyle.OkOnly, RM.GetString("Error Opening Form"))

            ' False is set after the message, so a caller that checks the result can stop its own
            ' follow-up work once the user has been told.
            OpenFormOfSpecifiedType = False

        End Try

    End Function

    ''' <summary>
    ''' Only one branch runs per call, chosen by the Metric setting at that moment. If the setting
    ''' changes, the method has to be called again for the limits to follow it. Every bare name
    ''' assigned inside the With block is a module-level variable, not a settings member; the With
    ''' serves only the .Metric check.
    ''' </summary>
    Public Sub SetMinMaxDefValues()

        'set min, max and default values
        'these will be used in the gen purpose parent/child input form

        With My.Settings

            ' The metric branch holds the base figures as literals. The other branch passes many
            ' of the same literals through ConvertValue, so a figure changed here must also be
            ' changed in the matching ConvertValue call below.
            If .Metric = True Then

                'currency
                GeneralCurrencyMin = -10000000
                ' The currency range is symmetric about zero, so negative amounts are accepted;
                ' the default of 0 lies inside it.
                GeneralCurrencyMax = 10000000
                GeneralCurrencyDef = 0
                NumPeriodsMin = 1
                NumPeriodsMax = 10000
                NumPeriodsDef = 100
                ' With NumAnimalsPurchasedDef 100, the defaults for sold (95) and died (5) below
                ' add up to the 100 animals purchased.
                NumAnimalsPurchasedMin = 1
                NumAnimalsPurchasedMax = 10000
                NumAnimalsPurchasedDef = 100
                ' In this branch prices are plain literals; the other branch turns the same 10,
                ' 2000 and 500 into its own values with ConvertValue.
                PurchasePriceMin = 10
                PurchasePriceMax = 2000
                PurchasePriceDef = 500
                YardageFeeMin = 0
                YardageFeeMax = 10
                ' Fee and interest defaults are decimals inside whole-number ranges, for example
                ' 0.5 within 0 to 10 and 3.5 within 0 to 15.
                YardageFeeDef = 0.5
                InterestOnAnimalsMin = 0
                InterestOnAnimalsMax = 15
                InterestOnAnimalsDef = 3.5
                InterestOnFeedMin = 0
                InterestOnFeedMax = 15
                InterestOnFeedDef = 3.5
                TruckingInFeeMin = 0
                TruckingInFeeMax = 100
                TruckingInFeeDef = 10
                ProcessingInFeeMin = 0
                ProcessingInFeeMax = 50
                ProcessingInFeeDef = 5
                NumImplantsMin = 0
                NumImplantsMax = 10
                NumImplantsDef = 3
                ImplantCostMin = 0
                ImplantCostMax = 25
                ImplantCostDef = 7.5
                ' SalePercentChoice is a percentage bounded 0 to 100. Its default of 60 does not
                ' depend on units, so both branches use the same numbers.
                SalePercentChoiceMin = 0
                SalePercentChoiceMax = 100
                SalePercentChoiceDef = 60
                SaleSelectPriceMin = 0
                SaleSelectPriceMax = 1000
                SaleSelectPriceDef = 250
                SaleChoicePriceMin = 0
                SaleChoicePriceMax = 1000
                SaleChoicePriceDef = 300
                TruckingOutFeeMin = 0
                TruckingOutFeeMax = 100
                TruckingOutFeeDef = 10
                SalesFeeMin = 0
                SalesFeeMax = 50
                SalesFeeDef = 7.5
                ' The default purchase weight of 225 matches PeriodInWeightDef below, so a new
                ' entry starts from the same weight in both places.
                PurchaseInWeightMin = 20
                PurchaseInWeightMax = 800
                PurchaseInWeightDef = 225
                ' The BCS9 fields run from 1 to 9 in both branches, with purchase defaulting to 5
                ' and sale to 7.
                PurchaseInBCS9Min = 1
                PurchaseInBCS9Max = 9
                PurchaseInBCS9Def = 5
                PurchaseInShrinkMin = 0
                PurchaseInShrinkMax = 20
                PurchaseInShrinkDef = 2
                SaleOutWeightMin = 20
                SaleOutWeightMax = 800
                SaleOutWeightDef = 590
                SaleOutBCS9Min = 1
                SaleOutBCS9Max = 9
                SaleOutBCS9Def = 7
                SaleOutShrinkMin = 0
                SaleOutShrinkMax = 20
                SaleOutShrinkDef = 2
                PurchaseInAgeDaysMin = 0
                PurchaseInAgeDaysMax = 1500
                PurchaseInAgeDaysDef = 300
                ' The sold, died and refed maximums of 100000 are larger than
                ' NumAnimalsPurchasedMax here (10000).
                NumAnimalsSoldMin = 0
                NumAnimalsSoldMax = 100000
                NumAnimalsSoldDef = 95
                NumAnimalsDiedMin = 0
                NumAnimalsDiedMax = 100000
                NumAnimalsDiedDef = 5
                NumAnimalsRefedMin = 0
                NumAnimalsRefedMax = 100000
                NumAnimalsRefedDef = 0

                'period
                'spreadsheet entry
                PeriodDaysMin = 1
                ' A period may be 1 to 365 days long; the default of 2 sits near the bottom of
                ' that range.
                PeriodDaysMax = 365
                PeriodDaysDef = 2
                PeriodInWeightMin = 20
                PeriodInWeightMax = 800
                PeriodInWeightDef = 225
                ' ADG has a negative minimum, so a period can record weight loss; the range runs
                ' from -5 to 5 with a default of 1.5.
                PeriodInputtedADGMin = -5
                PeriodInputtedADGMax = 5
                PeriodInputtedADGDef = 1.5
                PeriodDeathLossPercMin = 0
                PeriodDeathLossPercMax = 25
                PeriodDeathLossPercDef = 2
                PeriodInputtedDMIMin = 0
                PeriodInputtedDMIMax = 40
                PeriodInputtedDMIDef = 12.5
                'spreadsheet calcs
                PeriodStartNumAnimalsMin = 1
                PeriodStartNumAnimalsMax = 100000
                PeriodStartNumAnimalsDef = 100
                ' Both manual adjustments are centred on 0, so the default applies no adjustment
                ' and either direction is allowed up to 50.
                PeriodManualDMIAdjMin = -50
                PeriodManualDMIAdjMax = 50
                PeriodManualDMIAdjDef = 0
                PeriodManualEnvAdjMin = -50
                PeriodManualEnvAdjMax = 50
                PeriodManualEnvAdjDef = 0
                ' Temperature spans -50 to 50 with a default of 25. The other branch runs all
                ' three through ConvertValue.
                PeriodTemperatureMin = -50
                PeriodTemperatureMax = 50
                PeriodTemperatureDef = 25
                PeriodWindSpeedMin = 0
                PeriodWindSpeedMax = 50
                PeriodWindSpeedDef = 5
                PeriodMudDepthMin = 0
                PeriodMudDepthMax = 50
                PeriodMudDepthDef = 5
                PeriodHairDepthMin = 0
                PeriodHairDepthMax = 20
                PeriodHairDepthDef = 1

                'recipe - not localized
                RecipePerDMMin = 0
                ' RecipePerDM is bounded 0 to 100, the same in both branches, and defaults to 0.
                RecipePerDMMax = 100
                RecipePerDMDefault = 0

                'feed - not localized
                FeedNEMin = -3
                ' The feed NE and density limits are literals in both branches rather than
                ' ConvertValue calls. Each branch's numbers must be kept in step by hand.
                FeedNEMax = 9
                FeedNEDefault = 0
                FeedDensityMin = 0
                FeedDensityMax = 1000
                FeedDensityDefault = 0
            Else
                'currency
                GeneralCurrencyMin = -10000000
                ' The currency limits match the metric branch exactly, as the existing note says.
                GeneralCurrencyMax = 10000000
                GeneralCurrencyDef = 0 'not localized so OK
                NumPeriodsMin = 1
                NumPeriodsMax = 10000
                NumPeriodsDef = 100
                NumAnimalsPurchasedMin = 1
                ' The purchased maximum here is 100000, while the metric branch uses 10000.
                NumAnimalsPurchasedMax = 100000
                NumAnimalsPurchasedDef = 100
                ' ConvertValue gets the field key, 1, and the metric figure; its result becomes
                ' the limit in this branch.
                PurchasePriceMin = ConvertValue("PurchasePrice", 1, 10)
                PurchasePriceMax = ConvertValue("PurchasePrice", 1, 2000)
                PurchasePriceDef = ConvertValue("PurchasePrice", 1, 500)
                ' Fees, interest, implants and sale percentage keep the metric numbers unchanged
                ' and do not pass through ConvertValue.
                YardageFeeMin = 0
                YardageFeeMax = 10
                YardageFeeDef = 0.5
                InterestOnAnimalsMin = 0
                InterestOnAnimalsMax = 15
                InterestOnAnimalsDef = 3.5
                InterestOnFeedMin = 0
                InterestOnFeedMax = 15
                InterestOnFeedDef = 3.5
                TruckingInFeeMin = 0
                TruckingInFeeMax = 100
                TruckingInFeeDef = 10
                ProcessingInFeeMin = 0
                ProcessingInFeeMax = 50
                ProcessingInFeeDef = 5
                NumImplantsMin = 0
                NumImplantsMax = 10
                NumImplantsDef = 3
                ImplantCostMin = 0
                ImplantCostMax = 25
                ImplantCostDef = 7.5
                SalePercentChoiceMin = 0
                SalePercentChoiceMax = 100
                SalePercentChoiceDef = 60
                SaleSelectPriceMin = 0
                ' Only the maximum and default go through ConvertValue; the minimum stays a
                ' literal 0 for both the select and choice prices.
                SaleSelectPriceMax = ConvertValue("SaleSelectPrice", 1, 1000)
                SaleSelectPriceDef = ConvertValue("SaleSelectPrice", 1, 250)
                SaleChoicePriceMin = 0
                SaleChoicePriceMax = ConvertValue("SaleChoicePrice", 1, 1000)
                SaleChoicePriceDef = ConvertValue("SaleChoicePrice", 1, 300)
                TruckingOutFeeMin = 0
                TruckingOutFeeMax = 100
                TruckingOutFeeDef = 10
                SalesFeeMin = 0
                SalesFeeMax = 50
                SalesFeeDef = 7.5
                ' Purchase weights use the key "PurchaseInWeight" with the same 20, 800 and 225 as
                ' the metric branch.
                PurchaseInWeightMin = ConvertValue("PurchaseInWeight", 1, 20)
                PurchaseInWeightMax = ConvertValue("PurchaseInWeight", 1, 800)
                PurchaseInWeightDef = ConvertValue("PurchaseInWeight", 1, 225)
                PurchaseInBCS9Min = 1
                PurchaseInBCS9Max = 9
                PurchaseInBCS9Def = 5
                ' Sale weights are converted with their own key, "SaleOutWeight", from the metric
                ' figures 20, 800 and 590.
                SaleOutWeightMin = ConvertValue("SaleOutWeight", 1, 20)
                SaleOutWeightMax = ConvertValue("SaleOutWeight", 1, 800)
                SaleOutWeightDef = ConvertValue("SaleOutWeight", 1, 590)
                SaleOutBCS9Min = 1
                SaleOutBCS9Max = 9
                SaleOutBCS9Def = 7
                ' Age in days and the animal counts keep the metric numbers in this branch too.
                PurchaseInAgeDaysMin = 0
                PurchaseInAgeDaysMax = 1500
                PurchaseInAgeDaysDef = 300
                NumAnimalsSoldMin = 0
                NumAnimalsSoldMax = 100000
                NumAnimalsSoldDef = 95
                NumAnimalsDiedMin = 0
                NumAnimalsDiedMax = 100000
                NumAnimalsDiedDef = 5
                NumAnimalsRefedMin = 0
                NumAnimalsRefedMax = 100000
                NumAnimalsRefedDef = 0

                'period
                'spreadsheet entry
                PeriodDaysMin = 1
                PeriodDaysMax = 365
                PeriodDaysDef = 2
                ' Period weight uses its own ConvertValue key, separate from PurchaseInWeight,
                ' though the input figures are the same.
                PeriodInWeightMin = ConvertValue("PeriodInWeight", 1, 20)
                PeriodInWeightMax = ConvertValue("PeriodInWeight", 1, 800)
                PeriodInWeightDef = ConvertValue("PeriodInWeight", 1, 225)
                ' The negative minimum -5 is passed to ConvertValue as-is, so the limit in this
                ' branch comes from converting -5 itself.
                PeriodInputtedADGMin = ConvertValue("PeriodInputtedADG", 1, -5)
                PeriodInputtedADGMax = ConvertValue("PeriodInputtedADG", 1, 5)
                PeriodInputtedADGDef = ConvertValue("PeriodInputtedADG", 1, 1.5)
                PeriodDeathLossPercMin = 0
                PeriodDeathLossPercMax = 25
                PeriodDeathLossPercDef = 2
                ' DMI limits are converted from 0, 40 and 12.5, including the zero minimum.
                PeriodInputtedDMIMin = ConvertValue("PeriodInputtedDMI", 1, 0)
                PeriodInputtedDMIMax = ConvertValue("PeriodInputtedDMI", 1, 40)
                PeriodInputtedDMIDef = ConvertValue("PeriodInputtedDMI", 1, 12.5)
                'spreadsheet calcs
                PeriodStartNumAnimalsMin = 1
                PeriodStartNumAnimalsMax = 100000
                PeriodStartNumAnimalsDef = 100
                ' PeriodBCS9 is set only in this branch, with a range of 0 to 9 and a default of
                ' 5.
                PeriodBCS9Min = 0
                PeriodBCS9Max = 9
                PeriodBCS9Def = 5
                PeriodManualDMIAdjMin = -50
                PeriodManualDMIAdjMax = 50
                PeriodManualDMIAdjDef = 0
                PeriodManualEnvAdjMin = -50
                PeriodManualEnvAdjMax = 50
                PeriodManualEnvAdjDef = 0
                ' The weather and depth limits each go through ConvertValue under their own field
                ' key, from the same figures as the metric branch.
                PeriodTemperatureMin = ConvertValue("PeriodTemperature", 1, -50)
                PeriodTemperatureMax = ConvertValue("PeriodTemperature", 1, 50)
                PeriodTemperatureDef = ConvertValue("PeriodTemperature", 1, 25)
                PeriodWindSpeedMin = ConvertValue("PeriodWindSpeed", 1, 0)
                PeriodWindSpeedMax = ConvertValue("PeriodWindSpeed", 1, 50)
                PeriodWindSpeedDef = ConvertValue("PeriodWindSpeed", 1, 5)
                PeriodMudDepthMin = ConvertValue("PeriodMudDepth", 1, 0)
                PeriodMudDepthMax = ConvertValue("PeriodMudDepth", 1, 50)
                PeriodMudDepthDef = ConvertValue("PeriodMudDepth", 1, 5)
                PeriodHairDepthMin = ConvertValue("PeriodHairDepth", 1, 0)
                PeriodHairDepthMax = ConvertValue("PeriodHairDepth", 1, 20)
                PeriodHairDepthDef = ConvertValue("PeriodHairDepth", 1, 1)

                'recipe
                RecipePerDMMin = 0
                ' The recipe limits match the metric branch exactly.
                RecipePerDMMax = 100
                RecipePerDMDefault = 0

                'feed
                FeedNEMin = -1.5
                ' The NE limits here (-1.5 to 4.5) differ from the metric branch (-3 to 9), but
                ' both are written as literals.
                FeedNEMax = 4.5
                FeedNEDefault = 0
                FeedDensityMin = 0
                ' The density maximum here is 60, against 1000 in the metric branch; the minimum
                ' and default stay 0.
                FeedDensityMax = 60
                FeedDensityDefault = 0
            End If
        End With

    End Sub

End Module
