''' <summary>
''' Converts values between the metric units they are stored in and the units shown to the user, and
''' supplies matching unit labels. Each Display function maps a stored value to screen units, and
''' its Retrieve partner applies the inverse, so a round trip returns the original apart from Single
''' rounding. Most pairs read My.Settings.Metric on every call, and the energy pair reads
''' My.Settings.EnergyUnits. Changing a setting therefore changes later conversions at once without
''' touching stored data. ConvertValue routes a field by name to the right pair, and the label
''' functions keep captions in step with the numbers shown.
''' </summary>
Module mod_ConversionFunctions
    '                           Standard Units      SI Units
    'Weights                        lbs                 kg
    'Weights/Time                   lbs/day             kg/day
    'Per Weight                     $/cwt               $/kg
    'Ingred Weight                  ton/ft^3            kg/m^3
    'Distance                       ft                  m
    'Small Depth                    in                  cm
    'Big Area                       ac                  ha
    'Temperature                    F                   C
    'Wind Speed                     mph                 kph
    Public Const KGtoLBS As Single = 2.2046225
    ''' <summary>
    ''' MTtoET is multiplied into a tonnage for imperial display, while PerMTtoPerTon is multiplied
    ''' into a price per tonne. The two are near reciprocals, because a price per unit of mass
    ''' shrinks as the mass unit grows.
    ''' </summary>
    Public Const MTtoET As Single = 1.10231
    Public Const PerMTtoPerTon As Single = 0.907186
    Public Const KGpercuMtoLBSpercuFT As Single = 0.0624386
    Public Const MtoFT As Single = 3.2808
    Public Const CMtoIN As Single = 0.393701
    Public Const KPHtoMPH As Single = 0.6213712
    Public Const SQ_M_to_SQ_FT As Single = 10.76391
    Public Const ha_to_ac As Single = 2.471054
    ''' <summary>
    ''' Direction codes for ConvertValue, which tests only for ToDisplayUnits, so any other number
    ''' converts back to stored units.
    ''' </summary>
    Public Const ToDisplayUnits As Integer = 1
    Public Const FromDisplayUnits As Integer = 2


    ''' <summary>
    ''' Stored kilograms become pounds when Metric is off: 100 displays as 220.46.
    ''' </summary>
    Public Function DisplayWeight(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return KGtoLBS * OrgVal
        End If
    End Function
    ''' <summary>
    ''' Inverse of DisplayWeight, used when reading an edited value back: 220.46 entered is stored
    ''' as about 100.
    ''' </summary>
    Public Function RetrieveWeight(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / KGtoLBS
        End If
    End Function
    ''' <summary>
    ''' A value per kilogram becomes a value per pound, so the factor divides rather than
    ''' multiplies: 4.4092 per kg shows as 2.
    ''' </summary>
    Public Function DisplayPerWeight(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / KGtoLBS
        End If
    End Function
    ''' <summary>
    ''' Inverse of DisplayPerWeight; 2 entered in imperial mode is stored as 4.4092.
    ''' </summary>
    Public Function RetrievePerWeight(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal * KGtoLBS
        End If
    End Function
    ''' <summary>
    ''' Stored tonnes are multiplied by MTtoET when Metric is off, so 10 shows as 11.02.
    ''' </summary>
    Public Function DisplayTon(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal * MTtoET
        End If
    End Function
    Public Function RetrieveTon(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / MTtoET
        End If
    End Function
    ''' <summary>
    ''' A price per tonne is scaled by PerMTtoPerTon for imperial display: 100 shows as 90.72.
    ''' </summary>
    Public Function DisplayPerTon(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal * PerMTtoPerTon
        End If
    End Function
    Public Function RetrievePerTon(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / PerMTtoPerTon
        End If
    End Function
    ''' <summary>
    ''' Shows a stored price per tonne as a price per 100 units of mass. Metric divides by 10, since
    ''' a tonne holds ten 100 kg lots. Imperial converts to a per-ton price and then divides by 20,
    ''' the number of 100 lb lots in a 2000 lb ton. For 1000 stored, metric shows 100 and imperial
    ''' shows 1000 × 0.907186 / 20 ≈ 45.36.
    ''' </summary>
    Public Function DisplayPer100(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal / 10.0F
        Else
            Return OrgVal * PerMTtoPerTon / 20.0F
        End If
    End Function
    ''' <summary>
    ''' Undoes DisplayPer100 step by step in reverse; 45.36 entered in imperial mode returns to
    ''' about 1000.
    ''' </summary>
    Public Function RetrievePer100(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal * 10.0F
        Else
            Return OrgVal / PerMTtoPerTon * 20.0F
        End If
    End Function
    ''' <summary>
    ''' Unlike its neighbours, this pair ignores the Metric setting and always applies the same
    ''' factor, so 1 becomes about 45.35 in any unit mode. RetrievePerCWT multiplies by the
    ''' reciprocal to undo it.
    ''' </summary>
    Public Function DisplayPerCWT(ByVal OrgVal As Single) As Single
        Return 45.3514739229 * OrgVal
    End Function
    Public Function RetrievePerCWT(ByVal OrgVal As Single) As Single
        Return 1 / 45.3514739229 * OrgVal
    End Function
    ''' <summary>
    ''' Shows a stored price per tonne per single unit of mass. Metric divides by 1000 to give a
    ''' price per kg. Imperial converts to per ton and divides by 2000 to give a price per lb. So
    ''' 1000 stored shows as 1 or about 0.4536.
    ''' </summary>
    Public Function DisplayPerAF(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal / 1000.0F
        Else
            Return OrgVal * PerMTtoPerTon / 2000.0F
        End If
    End Function
    Public Function RetrievePerAF(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal * 1000.0F
        Else
            Return OrgVal / PerMTtoPerTon * 2000.0F
        End If
    End Function
    ''' <summary>
    ''' Works like DisplayPerAF, then divides by the dry-matter fraction (DM is a percentage) to
    ''' give a price per unit of dry matter. For example, 200 stored at DM 50 gives 0.2 / 0.5 = 0.4
    ''' per kg. A DM of 0 makes the Single division return Infinity, or NaN for a zero price, rather
    ''' than raising an error.
    ''' </summary>
    Public Function DisplayPerDM(ByVal OrgVal As Single, DM As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal / 1000.0F / (DM / 100.0F)
        Else
            Return OrgVal * PerMTtoPerTon / 2000.0F / (DM / 100.0F)
        End If
    End Function
    ''' <summary>
    ''' Multiplies by the DM fraction to undo DisplayPerDM; with DM 0, every entry is retrieved as
    ''' 0.
    ''' </summary>
    Public Function RetrievePerDM(ByVal OrgVal As Single, DM As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal * 1000.0F * (DM / 100.0F)
        Else
            Return OrgVal / PerMTtoPerTon * 2000.0F * (DM / 100.0F)
        End If
    End Function
    ''' <summary>
    ''' Shows density per cubic foot in pounds when Metric is off: 1000 kg/m^3 displays as about
    ''' 62.44.
    ''' </summary>
    Public Function DisplayKGPerCubicMeter(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal * KGpercuMtoLBSpercuFT
        End If
    End Function
    Public Function RetrieveKGPerCubicMeter(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / KGpercuMtoLBSpercuFT
        End If
    End Function
    Public Function DisplayDistance(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return MtoFT * OrgVal
        End If
    End Function
    Public Function RetrieveDistance(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / MtoFT
        End If
    End Function
    ''' <summary>
    ''' Centimetres to inches: 10 shows as 3.94.
    ''' </summary>
    Public Function DisplaySmDepth(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return CMtoIN * OrgVal
        End If
    End Function
    Public Function RetrieveSmDepth(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / CMtoIN
        End If
    End Function
    ''' <summary>
    ''' Celsius to Fahrenheit: 20 shows as 68. The Double literals make the arithmetic run in Double
    ''' before it is narrowed to Single on return.
    ''' </summary>
    Public Function DisplayTemp(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal * (9.0# / 5.0#) + 32.0#
        End If
    End Function
    ''' <summary>
    ''' Subtracts 32 before scaling, the reverse of DisplayTemp's order, so 68 entered gives 20
    ''' back.
    ''' </summary>
    Public Function RetrieveTemp(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return (OrgVal - 32.0F) * (5.0# / 9.0#)
        End If
    End Function
    ''' <summary>
    ''' Multiplies by KPHtoMPH: 100 shows as about 62.14.
    ''' </summary>
    Public Function DisplayWindSpeed(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return KPHtoMPH * OrgVal
        End If
    End Function
    Public Function RetrieveWindSpeed(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / KPHtoMPH
        End If
    End Function
    ''' <summary>
    ''' Keyed on EnergyUnits, not Metric. The value "Mcal" leaves the number alone; any other
    ''' setting multiplies by 4.1868, so 2.5 shows as 10.47.
    ''' </summary>
    Public Function DisplayEnergy(ByVal OrgVal As Single) As Single
        If My.Settings.EnergyUnits = "Mcal" Then
            Return OrgVal
        Else
            Return 4.1868 * OrgVal
        End If
    End Function
    Public Function RetrieveEnergy(ByVal OrgVal As Single) As Single
        If My.Settings.EnergyUnits = "Mcal" Then
            Return OrgVal
        Else
            Return OrgVal / 4.1868
        End If
    End Function
    ''' <summary>
    ''' Square metres to square feet (10 shows as 107.64); the BigArea pair converts hectares to
    ''' acres instead.
    ''' </summary>
    Public Function DisplayArea(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return SQ_M_to_SQ_FT * OrgVal
        End If
    End Function
    Public Function RetrieveArea(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / SQ_M_to_SQ_FT
        End If
    End Function
    Public Function DisplayBigArea(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return ha_to_ac * OrgVal
        End If
    End Function
    Public Function RetrieveBigArea(ByVal OrgVal As Single) As Single
        If My.Settings.Metric = True Then
            Return OrgVal
        Else
            Return OrgVal / ha_to_ac
        End If
    End Function
    ''' <summary>
    ''' Declared without a return type, so these three return Object. Each passes a unit key to
    ''' RM.GetString, choosing by the same setting the matching Display functions test.
    ''' </summary>
    Public Function Get_Energy_Units()
        If My.Settings.EnergyUnits = "Mcal" Then
            Return RM.GetString("Mcal")
        Else
            Return RM.GetString("MJ")
        End If
    End Function
    Public Function Get_Mass_Units()
        If My.Settings.Metric = True Then
            Return RM.GetString("kg")
        Else
            Return RM.GetString("lbs")
        End If
    End Function
    Public Function Get_Mass_per_Day_Units()
        If My.Settings.Metric = True Then
            Return RM.GetString("kg/day")
        Else
            Return RM.GetString("lbs/day")
        End If
    End Function
    ''' <summary>
    ''' Picks the same keys as Get_Mass_Units; kgORlb differs only in passing the singular key for
    ''' imperial.
    ''' </summary>
    Public Function kgORlbs() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("kg")
        Else
            Return RM.GetString("lbs")
        End If
    End Function
    Public Function kgORlb() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("kg")
        Else
            Return RM.GetString("lb")
        End If
    End Function
    ''' <summary>
    ''' Tonnage labels chosen by the same Metric test used by DisplayTon and DisplayPerTon; the
    ''' Spaces variants differ only in the padded key they look up.
    ''' </summary>
    Public Function MTORET() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("MT")
        Else
            Return RM.GetString("ton")
        End If
    End Function
    Public Function perMTORET() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("/MT")
        Else
            Return RM.GetString("/Ton")
        End If
    End Function
    Public Function perMTORETSpaces() As String
        If My.Settings.Metric = True Then
            Return RM.GetString(" / MT")
        Else
            Return RM.GetString(" / ton")
        End If
    End Function
    Public Function perkgORlb() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("/kg")
        Else
            Return RM.GetString("/lb")
        End If
    End Function
    Public Function perkgORlbSpaces() As String
        If My.Settings.Metric = True Then
            Return RM.GetString(" / kg")
        Else
            Return RM.GetString(" / lb")
        End If
    End Function
    Public Function kgORcwt() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("kg")
        Else
            Return RM.GetString("cwt")
        End If
    End Function
    ''' <summary>
    ''' These labels pair 100kg with cwt to match the per-100 output of DisplayPer100, whereas
    ''' kgORcwt pairs plain kg with cwt.
    ''' </summary>
    Public Function per100kgORcwt() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("/100kg")
        Else
            Return RM.GetString("/cwt")
        End If
    End Function
    Public Function per100kgORcwtSpaces() As String
        If My.Settings.Metric = True Then
            Return RM.GetString(" / 100kg")
        Else
            Return RM.GetString(" / cwt")
        End If
    End Function
    Public Function ckgORcwt() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("100kg")
        Else
            Return RM.GetString("cwt")
        End If
    End Function
    Public Function perckgORcwt() As String
        If My.Settings.Metric = True Then
            Return RM.GetString("/ckg")
        Else
            Return RM.GetString("/cwt")
        End If
    End Function
    Public Function perckgORcwtSpaces() As String
        If My.Settings.Metric = True Then
            Return RM.GetString(" / ckg")
        Else
            Return RM.GetString(" / cwt")
        End If
    End Function
    ''' <summary>
    ''' These three return fixed text directly instead of looking the unit up through RM.GetString.
    ''' </summary>
    Public Function CORF() As String
        If My.Settings.Metric = True Then
            Return "C"
        Else
            Return "F"
        End If
    End Function
    Public Function kphORmph() As String
        If My.Settings.Metric = True Then
            Return "kph"
        Else
            Return "mph"
        End If
    End Function
    Public Function cmORin() As String
        If My.Settings.Metric = True Then
            Return "cm"
        Else
            Return "in"
        End If
    End Function
    ''' <summary>
    ''' Converts one field value according to its name. Numeric input goes to the matching Display
    ''' or Retrieve pair and comes back as a boxed Single. Any name not listed, and any value
    ''' IsNumeric rejects, is returned as given, so each new unit-bearing field must be added here.
    ''' </summary>
    Public Function ConvertValue(ByVal VariableName As String, ByVal Direction As Integer, ByVal Value As Object) As Object
        ' Checked first so that the Object-to-Single conversion in the calls below is only reached
        ' with numeric values.
        If IsNumeric(Value) = False Then
            Return Value
        End If
        Select Case VariableName
            Case "PurchaseInWeight", "PeriodInWeight"
                If Direction = ToDisplayUnits Then
                    Return DisplayWeight(Value)
                Else
                    Return RetrieveWeight(Value)
                End If
            Case "PeriodOutWeight", "PeriodInputtedADG", "PeriodInputtedDMI", "SaleOutWeight"
                If Direction = ToDisplayUnits Then
                    Return DisplayWeight(Value)
                Else
                    Return RetrieveWeight(Value)
                End If
            Case "BodyWeight"
                If Direction = ToDisplayUnits Then
                    Return DisplayWeight(Value)
                Else
                    Return RetrieveWeight(Value)
                End If
            Case "PurchasePrice", "SaleSelectPrice", "SaleChoicePrice", "PurchPriceMedian", "SalePriceMedian", "PurchPriceInc", "SalePriceInc"
                If Direction = ToDisplayUnits Then
                    Return DisplayPerWeight(Value)
                Else
                    Return RetrievePerWeight(Value)
                End If
            ' Energy fields go through the per-weight pair, not DisplayEnergy. They therefore
            ' follow the Metric setting and are divided by 2.2046 for imperial display, whatever
            ' EnergyUnits holds.
            Case "NEm", "NEg", "Inputted_NEm", "Inputted_NEg"
                If Direction = ToDisplayUnits Then
                    Return DisplayPerWeight(Value)
                Else
                    Return RetrievePerWeight(Value)
                End If
            Case "PeriodTemperature"
                If Direction = ToDisplayUnits Then
                    Return DisplayTemp(Value)
                Else
                    Return RetrieveTemp(Value)
                End If
            Case "PeriodWindSpeed"
                If Direction = ToDisplayUnits Then
                    Return DisplayWindSpeed(Value)
                Else
                    Return RetrieveWindSpeed(Value)
                End If
            Case "PeriodMudDepth", "PeriodHairDepth"
                If Direction = ToDisplayUnits Then
                    Return DisplaySmDepth(Value)
                Else
                    Return RetrieveSmDepth(Value)
                End If
            Case "Density"
                If Direction = ToDisplayUnits Then
                    Return DisplayKGPerCubicMeter(Value)
                Else
                    Return RetrieveKGPerCubicMeter(Value)
                End If

            ' Ingredient prices are stored per tonne and shown through the PerTon pair: 100 stored
            ' shows as 90.72 in imperial mode.
            Case "WorkingPrice", "KeyIngredPriceMedian", "KeyIngredPriceInc"
                If Direction = ToDisplayUnits Then
                    Return DisplayPerTon(Value)
                Else
                    Return RetrievePerTon(Value)
                End If

            Case Else
                Return Value
        End Select
    End Function
End Module
