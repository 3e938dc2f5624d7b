''' <summary>
''' Day-by-day projection of intake, maintenance energy and gain for a cattle group, plus the
''' accounting-mode search that uses entered gains instead. Results are written onto the group and
''' its periods.
''' </summary>
Module modProjectionFunctions

    ''The following class module code is used to calculate the intake, DMI, ADG, NEm, NEg and other related factors
    ''of a Cattle Group, for each Period until all Periods are completed.

    ''Written using A Mechanistic 2012 Model for Dry Matter Intake of Feedlot Cattle, by Greenwood et al. 2014,
    ''A Model of the Relationship between Feed Intake and Gain in Feedlot Cattle, by Hironaka et al, 1996,
    ''Alberta Beef Cattle Handbook, Table 10.1 - Factorial Estimate of Feed Requirements for Gain: Calves.
    ''Direct Excerpts From the Above Publications are listed in their respective Functions below.

    Public DayStepsExportFilePath As String = Misc_Folder_Path & "\Maintenance Calcs.csv"
    ''' <summary>
    ''' DayStepsExportFormat is the format string for every exported number.
    ''' </summary>
    Public DayStepsExportHeader, DayStepsExportRow, DayStepsExportAllRows, DayStepsExportFormat As String
    ''' <summary>
    ''' A single double-quote character used to wrap CSV fields.
    ''' </summary>
    Const QM As String = """"
    ''' <summary>
    ''' When False, PredNEmColdNRC84 builds no export row.
    ''' </summary>
    Public DayStepsExport As Boolean = False
    Public AppendDayStepsExport As Boolean = False


    ''' <summary>
    ''' Predicted basal DMI from FBW^0.75 and a quadratic in diet NEm, scaled by a frame-size
    ''' adjustment. It returns 0 for non-positive inputs or a negative result.
    ''' </summary>
    Public Function PredBasalDMINRC84(ByVal FBW As Single, ByVal NEmConc As Single, ByVal Sex As String, ByVal FrameSize As String, ByVal AgeInDays As Integer) As Single

        ''DMC = QNdc3 * NEd * (2.407 – 0.0272 * Ah0) for breeding females
        ''DMC = QNdc3 * NEd * (2.2754 – 0.0234 * Ah0) for steers
        ''where:
        ''DMC = Predicted basal DM intake
        ''QNdc3 = Metabolic body weight (MBW), calculated as Wdc0.75, kg
        ''Wdc = diet Final Body Weight (FBW), which was calculated based on the assumption that empty BW = FBW * 0.96
        ''NEd = diet NEm concentration (Mcal/kg)
        ''Ah0 = age, month

        ''I1I26 = I25 * (0.1493 * I24 - 0.046 * I24 ^ 2 - 0.0196) For Breeding Females
        ''I1I26 = I25 * (0.1462 * I24 - 0.0517 * I24 ^ 2 - 0.0074) For Steers, Bulls, Possibly Heifers
        ''Where:
        ''I1I26 = Predicted basal DM intake
        ''I25   = Metabolic Body Weight, in this model MBW is calculated as FBW/2.2046 to the power of 0.75
        ''I24   = NEm concentration of the diet

        ''+0.0518 * FBW - 0.0001374 * FBW ^ 2 + 0.0105 * AgeDays For Breeding Females
        ''+0.0283 * FBW - 0.0000672 * FBW ^ 2 + 0.01775 * AgeDays for Steers, Bulls, Possibly Heifers
        ''Where:
        ''FBW is the bodyweight we are using in our calculations
        ''AgeDays is the Age of the animals in our group at the time of the prediction.


        ''This does not appear to apply when NEmConc is 0.00


        If FBW <= 0 Or NEmConc <= 0 Or AgeInDays <= 0 Then Return 0 ' Assure that no divide by zero error happens in PredActualDMINRC84.

        Dim MBW As Single = FBW ^ 0.75F
        Dim BasalDMINRC84 As Single
        ' Outside the Breeding Female branch, the quadratic goes negative for NEm below about 0.14
        ' or above about 3.11, and the result is then clamped to 0. Example: FBW 400 (MBW 89.44)
        ' at NEm 2.0 gives 89.44 × 0.095 ≈ 8.50.
        If Sex = "Breeding Female" Then
            BasalDMINRC84 = MBW * (0.1462 * NEmConc - 0.0517 * NEmConc ^ 2 - 0.0074)
        Else
            BasalDMINRC84 = MBW * (0.1493 * NEmConc - 0.046 * NEmConc ^ 2 - 0.0196)
        End If
        Dim FrameSizeAdj As Single = 0

        ' Only the combinations listed change intake. Every other sex and frame pairing keeps an
        ' adjustment of 0.
        Select Case Sex
            Case "Heifer" ' Need to develop data to accommodate adjusting for Heifers.
                If FrameSize = "Medium" Then FrameSizeAdj = -0.1F
            Case "Bull"
                If FrameSize = "Large" Then FrameSizeAdj = 0.05F ' Kansas State 2020 Bull Growth Study.
            Case "Steer"
                If FrameSize = "Large" Then
                    FrameSizeAdj = 0.1F ' Kansas State 2020 Steer Growth Study.
                ElseIf FrameSize = "Medium" Then
                    If AgeInDays >= 365 Then FrameSizeAdj = 0.1F
                End If
        End Select
        ' Example: 8.50 for a large-frame steer × 1.10 ≈ 9.35.
        Dim ActualDMINRC84 As Single = BasalDMINRC84 * (1.0F + FrameSizeAdj)
        If ActualDMINRC84 < 0 Then Return 0
        Return ActualDMINRC84

    End Function

    Public Function BiasAdjustedDMI(ByVal BasalDMINRC84 As Single, ByVal AdjustDMI As Boolean,
                                    ByVal JALNENEXIntakeBiasAdjust As Boolean, ByVal PeriodManualDMIAdj As Single) As Single

        ' Math.Log of 0 is minus infinity and of a negative is NaN, so such intake must not reach
        ' the log.
        If BasalDMINRC84 <= 0 Then Return 0 ' Assure that no divide by zero error happens.

        Dim BiasAdjDMI As Single = BasalDMINRC84

        ' ''Use this function to recover the LD value of DMI before it is entered into the above relation to predict basal DM intake.
        ''In below, x = DMI before the adjustment, and y = DMI after the adjustment
        ' ''y = 1.2249Ln(x) – 1.3554 + x

        If AdjustDMI = True And JALNENEXIntakeBiasAdjust = True Then
            ' Applied only when both flags are set. Example: x = 8.5 gives 1.2249 × 2.140 - 1.3554
            ' + 8.5 ≈ 9.77. Small x, such as 0.5, goes negative and returns 0.
            BiasAdjDMI = 1.2249 * Math.Log(BasalDMINRC84) - 1.3554 + BasalDMINRC84
        End If
        If BiasAdjDMI <= 0 Then Return 0
        Return BiasAdjDMI
    End Function

    Public Function EnvironAdjDMI(ByVal IncomingDMI As Single, ByVal AdjustDMI As Boolean,
                                  ByVal AutoAdjustDMIEnv As Single, ByVal PeriodManualDMIEnvAdj As Single,
                                  ByVal Temp As Single, ByVal MudDepth As Single) As Single

        'In below, x = DMI before the adjustment, and y = DMI after the adjustment

        ' Mud Depth is recorded in whole inches; each inch of mud reduces the intake by one percent.
        Dim EnvironAdjFactor As Single = 1.0F
        Dim DMI As Single = IncomingDMI
        ' Mud and temperature are applied only when both switches are on; otherwise intake passes
        ' through unchanged.
        If AdjustDMI = True And AutoAdjustDMIEnv = True Then ' Adjust for the Environment
            If MudDepth > 0 Then
                ' Example: 5 inches gives 0.95. 100 inches or more gives 0 or less, and the result
                ' is then returned as 0.
                EnvironAdjFactor = CSng(1.0 - (0.01 * MudDepth))
            End If
            'In below, x = IncomingDMI before the temperature adjustment, and y = DMI after the temperature adjustment

            '      IF  TEMP  < -20 then  y = x * 1.16
            If Temp < -20 Then
                DMI = CSng(IncomingDMI * EnvironAdjFactor * 1.16)
            ElseIf Temp < 13 Then
                ' Example: -10 °C gives 1.0433 + 0.044 + 0.01 = 1.0973. At 0 °C it is 1.0433, and
                ' near 13 °C it is about 1.003.
                DMI = CSng(IncomingDMI * EnvironAdjFactor * (1.0433 - 0.0044 * Temp + 0.0001 * Temp ^ 2))
            Else
                DMI = CSng(IncomingDMI * EnvironAdjFactor)
            End If
        End If
        If DMI <= 0 Then Return 0
        Return DMI

    End Function

    Public Function GetUsedDMI(ByVal IncomingDMI As Single, ByVal AdjustDMI As Boolean, ByVal PeriodManualDMIAdj As Single) As Single

        Dim UsedDMI As Single = IncomingDMI
        ' The manual percentage applies only when automatic adjustment is off. Example: -5 gives ×
        ' 0.95, and -100 or less returns 0.
        If AdjustDMI = False Then UsedDMI = CSng(IncomingDMI * (1.0F + PeriodManualDMIAdj / 100.0F))
        If UsedDMI <= 0 Then Return 0
        Return UsedDMI

    End Function

    Public Function PredMaintReqNRC84(ByVal BasalNEmReq As Single,
                                      ByVal AutoAdjustMaint As Boolean,
                                      ByVal PeriodManualEnvAdj As Single,
                                      ByVal NEmReqCold As Single) As Single

        Dim MaintReqNRC84 As Single
        ' In auto mode the cold NEm is added. In manual mode the cold NEm is ignored and the basal
        ' requirement is scaled by the percentage instead. Example: 6.887 at +10% gives 7.58.
        If AutoAdjustMaint = True Then
            MaintReqNRC84 = BasalNEmReq + NEmReqCold
        Else
            MaintReqNRC84 = CSng(BasalNEmReq * (1.0F + PeriodManualEnvAdj / 100.0F))
        End If
        If MaintReqNRC84 <= 0 Then Return 0
        Return MaintReqNRC84

    End Function

    Public Function PredADGNRC84(ByVal FBW As Single, ByVal NEgAvail As Single, ByVal Sex As String,
                                 ByVal FrameSize As String, ByVal AgeInDays As Integer,
                                 ByVal PeriodBCS9 As Single) As Single
        '(3.66)	ADG = 13.91 * NEGAvail ^ 0.9116 * Wdc ^ -0.6837
        '• The ADG Equation (3.66) is fit from equatoins (3.37) and (3.45).
        '• The coefficient for steers (13.91) correponds to the masuline condition.
        '• (Females: coefficient is 10.96; castrates: coefficeint is 12.21)
        ' Kansas State 2020 Study on Heifers, Bulls, Steers and Calves.

        '10.96 = Heifers:  Medium Frame
        '13.91 = Steers:  *24.6% coefficient increase from Heifers to Steers.
        '15.54 = Bulls:  *39.4% coefficient increase from Heifers to Bulls.

        '12.21 = Heifers:  Large Frame
        '15.54 = Steers:  *27.3% coefficient increase from Heifers to Steers.
        '17.35 = Bulls:  *42.1% Coefficient increase from Heifers to Bulls.

        '2020 Kansas State University study on Bulls - ADG = Coefficient x NEg ^ 0.9116 x WT ^ -0.6837
        '2020 Kansas State University study on Heifers - ADG = Coefficient x NEg ^ 0.8936 x WT ^ -0.6702

        'The exponent in equation (3.66) is the optimum Wdc exponent for finishing steers. 
        'Equation (3.68) shows that this value depends on sex. 

        ' NEmConc <.63 diet too low in concentrate and cattle are not gaining - equation 3.78.

        If FBW <= 0 Or NEgAvail <= 0 Then Return 0 ' Assure that no divide by zero error happens in ADGNRC84.

        Dim GainCoefNEm As Single
        Dim GainCoefNEg As Single
        Dim GainCoefBW As Single

        GetADGNRC84Coefficients(Sex, FrameSize, AgeInDays, PeriodBCS9, GainCoefNEm, GainCoefNEg, GainCoefBW)

        ' Example: a medium steer under 365 days with FBW 400 and NEgAvail 2.0 gives 13.91 × 1.881
        ' × 0.01664 ≈ 0.435 per day.
        Dim NRC84ADG As Single = CSng(GainCoefNEm * NEgAvail ^ GainCoefNEg * FBW ^ GainCoefBW)
        Return NRC84ADG

    End Function

    Public Sub GetADGNRC84Coefficients(ByVal Sex As String, ByVal FrameSize As String, ByVal AgeInDays As Integer,
                                       ByVal PeriodBCS9 As Single, ByRef GainCoef1 As Single,
                                       ByRef GainCoef2 As Single, ByRef GainCoef3 As Single)

        ' These defaults remain for every case not matched below. That includes medium heifers
        ' aged 365 or more, large bulls aged 365 or more, and steers aged 365 or more with BCS9 of
        ' 3 or above.
        GainCoef1 = 13.91F
        GainCoef2 = 0.9116F
        GainCoef3 = -0.6837F
        ' Only heifers change the two exponents; all other cases change only the leading
        ' coefficient.
        Select Case Sex
            Case "Heifer"
                Select Case FrameSize
                    Case "Medium"
                        If AgeInDays < 365 Then
                            GainCoef1 = 10.96F
                            GainCoef2 = 0.8936F
                            GainCoef3 = -0.6702F
                        End If
                    Case "Large"
                        GainCoef1 = 12.21F
                        GainCoef2 = 0.8936F
                        GainCoef3 = -0.6702F
                End Select
            Case "Bull"
                Select Case FrameSize
                    Case "Medium"
                        GainCoef1 = 15.54F
                        GainCoef2 = 0.9116F
                        GainCoef3 = -0.6837F
                    Case "Large"
                        If AgeInDays < 365 Then
                            GainCoef1 = 17.35F
                            GainCoef2 = 0.9116F
                            GainCoef3 = -0.6837F
                        End If
                End Select
            Case "Steer"
                Select Case FrameSize
                    Case "Medium"
                        If AgeInDays < 365 Then
                            GainCoef1 = 13.91F
                            GainCoef2 = 0.9116F
                            GainCoef3 = -0.6837F
                        ElseIf AgeInDays >= 365 Then
                            If PeriodBCS9 < 3 Then
                                GainCoef1 = 15.54F
                                GainCoef2 = 0.9116F
                                GainCoef3 = -0.6837F
                            End If
                        End If
                    Case "Large"
                        If AgeInDays < 365 Then
                            GainCoef1 = 15.54F
                            GainCoef2 = 0.9116F
                            GainCoef3 = -0.6837F
                        ElseIf AgeInDays >= 365 Then
                            If PeriodBCS9 < 3 Then
                                GainCoef1 = 17.35F
                                GainCoef2 = 0.9116F
                                GainCoef3 = -0.6837F
                            End If
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Estimates the lower critical temperature and the cold-stress energy for one day. It also
    ''' returns the basal maintenance NEm (q × FBW^0.75) used by PredMaintReqNRC84.
    ''' </summary>
    Public Sub PredNEmColdNRC84(ByVal DietNEmConc As Single, ByVal DietNEgConc As Single,
                                ByVal FBW As Single, ByVal BreedType As String, ByVal UsedDMI As Single,
                                ByVal Sex As String, ByVal FrameSize As String, ByVal AgeInDays As Integer,
                                ByVal WindSpeed As Single, ByVal HairDepth As Single,
                                ByVal CoatCondition As String, ByVal Temp As Single, ByVal PeriodBCS9 As Single,
                                ByRef BasalNEmReq As Single, ByRef LCT As Single,
                                ByRef MEColdReq As Single, ByRef NEmColdReq As Single)

        ' Common calculations for code that prints day calculations, and code that daily in-feeds cattle groups.

        LCT = -999 : MEColdReq = 0.0F : NEmColdReq = 0.0F ' Assure that these values are initiated without a value.
        If FBW <= 0 Or DietNEmConc <= 0 Or DietNEgConc <= 0 Or UsedDMI <= 0 Then Return ' Assure that no divide by zero error happens.

        ' Example: NEm 2.0 Mcal/kg gives ME 2.985 Mcal/kg.
        Dim DietMEConc As Single = CSng(DietNEmConc / 0.67)

        'Cold stress initiation temperature is the intersection of this equation and the 
        'Actual incurred heat production equation, with all terms inserted in place.
        'Solving for causes a lot of the variables to be canceled out, leaving a much simpler equation
        Dim q As Single
        Select Case BreedType
            Case "Dairy"
                q = 0.086F
            Case "Dairy x Beef"
                q = 0.0815F
            Case "Beef"
                q = 0.077F
            Case Else
                q = 0.077F
        End Select

        Dim MW As Single
        If FBW > 0 Then
            MW = CSng(FBW ^ 0.75F) ' Calculates the metabolic body weight at this step.
        Else
            Return
        End If


        'LCT = 39 - MW * ((HP + Req1 - MEi) / SA)
        '* Where: ME1 = 0.086 * FBW0.75
        '* For parts of the year that have a 24 hour average temperature above 10 °C *
        '* one would need to subtract from ME1 the MEi associated with that temperature,*
        '*  MEi = ME1 – Maintenance ME
        '* One would first use the feed NEm concentration and assume the animal is at ME 
        '* maintenance on the feed,
        '* And then solve for feed intake. Diet NEm Conc / 0.67 = MEConc
        '* MEi = DMI * MEConc(LD)
        '* Where: DMI = DM intake (kg / d),
        '* MEConc LD = the LD level ME concentration of the diet (Mcal / kg)
        '* Specifically, the BasalNEmReq (ME1) equation is: MEIntakeConsumed = ME1 = 0.086 * FBW0.75
        '* One would gradually reduce the BasalNEmReq until HP + Req1 – MEi = 0.
        '* This might mean subtracting the MEi from the BasalNEmReq and iterating
        '* Where BasalNEmReq = 0.086 * FBW0.75 until the net result is zero.
        '* At this time of an NEm equation of zero, this is considered to be maintenance.
        '* Any further calculaton of reduction is fuel for cold calculation
        BasalNEmReq = MW * q
        ' Despite the name, this is the feed needed for maintenance (Mcal / Mcal per kg). Example:
        ' FBW 400 with beef q 0.077 gives 89.44 × 0.077 = 6.887, and at NEm 2.0 that is 3.44.
        Dim MaintMEConc As Single = BasalNEmReq / DietNEmConc
        ' Intake left over after maintenance. It goes negative when intake is below maintenance,
        ' and MaintADG is then 0.
        Dim MaintFeedDMI As Single = UsedDMI - MaintMEConc
        Dim MaintNEgAvail As Single = MaintFeedDMI * DietNEgConc
        Dim MaintADG As Single = PredADGNRC84(FBW, MaintNEgAvail, Sex, FrameSize, AgeInDays, PeriodBCS9)
        Dim HPLevel2 As Single = CSng(0.0635 * MW * (0.956 * MaintADG) ^ 1.097)
        ' The caller's BasalNEmReq is not reset above, so the returns above leave its previous
        ' value in place. LCT then stays -999 and both cold requirements stay 0.
        Dim METotal As Single = DietMEConc * UsedDMI
        Dim METotalLessHP2 As Single = METotal - HPLevel2
        ' Example: FBW 400 gives 0.14 × 400^0.57 ≈ 4.26. The export header labels this column
        ' SurfaceArea.
        Dim AsymMetabolicBW As Single = CSng(0.14 * FBW ^ 0.57)
        Dim AsymMetaFFM As Single = METotalLessHP2 / AsymMetabolicBW
        ' Clamped at 0 so a negative energy balance cannot push LCT above 39.
        AsymMetaFFM = Math.Max(AsymMetaFFM, 0)

        ' Wind Induced Tissue Insulation:
        Dim WindInsul As Single = CSng(Math.Max(0.296 * WindSpeed, 0))

        ' Hair Insulation:
        Dim HairInsul As Single = CSng(Math.Max(2.55 * HairDepth, 0))

        Dim CoatConditionFactor As Single ' Factor is larger, the better the insulation.
        Select Case CoatCondition
            Case "Clean and Dry"
                CoatConditionFactor = 1.0F
            Case "Mud on Legs"
                CoatConditionFactor = 0.8F
            Case "Mud on Body"
                CoatConditionFactor = 0.6F
            Case "Heavily Covered"
                CoatConditionFactor = 0.2F
            Case Else
                CoatConditionFactor = 1.0F
        End Select

        Dim HideThicknessFactor As Single
        Select Case BreedType
            Case "Dairy"
                HideThicknessFactor = 0.8F
            Case "Dairy x Beef"
                HideThicknessFactor = 0.9F
            Case "Beef"
                HideThicknessFactor = 1.0F
            Case Else
                HideThicknessFactor = 1.0F
        End Select
        ' Gives 0.8 for beef, 0.78 for dairy x beef and 0.76 for dairy. Example: wind 5, hair 1,
        ' clean and dry beef gives (7.36 - 1.48 + 2.55) × 1.0 × 0.8 = 6.744.
        Dim HideThickness As Single = CSng(0.6 + 0.2 * HideThicknessFactor)

        ' The wind term is not capped, so strong wind can make this negative. With hair depth 0,
        ' that happens above a wind speed of about 24.9. TotalInsul can then be 0 or less, which
        ' the cold branch below excludes.
        Dim ExtInsulAnimal As Single = CSng((7.36 - WindInsul + HairInsul) * CoatConditionFactor * HideThickness)

        ' Tissue Insulation:
        Dim TissueInsul As Single
        ' Bands are fixed by age: under 31 days, 31–183, and 184–363. Day 364 and later use the
        ' last branch.
        If AgeInDays < 31 Then ' Equation from 1996 NRC.
            TissueInsul = 2.5F
        ElseIf AgeInDays < 184 Then
            TissueInsul = 6.5F
        ElseIf AgeInDays < 364 Then
            ' Example: BCS 5 gives 6.75 in this band and 9.0 in the next.
            TissueInsul = 5.1875 + 0.3125 * PeriodBCS9 ' Tissue insulation over the rest of the year.
        Else ' At Age 365 to final weight, age has relatively no effect on Tissue Insulation.
            TissueInsul = 5.25 + 0.75 * PeriodBCS9
        End If

        Dim TotalInsul As Single = ExtInsulAnimal + TissueInsul
        ' Example: TotalInsul 15.744 and AsymMetaFFM 5 give 39 - 15.744 × 4.25 ≈ -27.9. With
        ' AsymMetaFFM 0, LCT is 39.
        LCT = CSng(39 - (TotalInsul * (AsymMetaFFM * 0.85)))

        ' MEColdReq is the Metabolizable Energy required by the animals, on a daily basis.
        'MaintMECold = (SA * (LCT – TAMB)) / TotalInsul
        If Temp < LCT And TotalInsul > 0 Then
            ' Example: LCT -27.9 at -35 °C gives 4.26 × 7.1 / 15.744 ≈ 1.92 ME, which × 0.67 is
            ' about 1.29 NEm.
            MEColdReq = AsymMetabolicBW * (LCT - Temp) / TotalInsul
        Else
            MEColdReq = 0.0F
        End If

        ' NEmColdReq is the Net Energy for Maintenance required by the animals, on a daily basis.
        NEmColdReq = MEColdReq * 0.67

        ' Each call replaces the previous row; nothing is written to a file here.
        If DayStepsExport Then

            ' Fields are quoted so a comma in a formatted number cannot split a column. The 22
            ' columns match ExportDayStepsExportHeaderToCSV by position only. For example, the
            ' header's FeedForMaint column holds MaintMEConc here.
            DayStepsExportRow = QM & Format(DietMEConc, DayStepsExportFormat) & QM & "," & QM & Format(UsedDMI, DayStepsExportFormat) & QM & "," & QM _
                   & Format(BasalNEmReq, DayStepsExportFormat) & QM & "," & QM & Format(MaintMEConc, DayStepsExportFormat) & QM & "," & QM _
                   & Format(MaintFeedDMI, DayStepsExportFormat) & QM & "," & QM & Format(MaintNEgAvail, DayStepsExportFormat) & QM & "," & QM _
                   & Format(MaintADG, DayStepsExportFormat) & QM & "," & QM & Format(HPLevel2, DayStepsExportFormat) & QM & "," & QM _
                   & Format(METotal, DayStepsExportFormat) & QM & "," & QM & Format(METotalLessHP2, DayStepsExportFormat) & QM & "," & QM _
                   & Format(AsymMetabolicBW, DayStepsExportFormat) & QM & "," & QM & Format(AsymMetaFFM, DayStepsExportFormat) & QM & "," & QM _
                   & Format(WindInsul, DayStepsExportFormat) & QM & "," & QM & Format(HairInsul, DayStepsExportFormat) & QM & "," & QM _
                   & Format(CoatConditionFactor, DayStepsExportFormat) & QM & "," & QM & Format(HideThickness, DayStepsExportFormat) & QM & "," & QM _
                   & Format(ExtInsulAnimal, DayStepsExportFormat) & QM & "," & QM & Format(TissueInsul, DayStepsExportFormat) & QM & "," & QM _
                   & Format(TotalInsul, DayStepsExportFormat) & QM & "," & QM & Format(LCT, DayStepsExportFormat) & QM & "," & QM _
                   & Format(MEColdReq, DayStepsExportFormat) & QM & "," & QM & Format(NEmColdReq, DayStepsExportFormat) & QM & vbCrLf

        End If

    End Sub

    ''' <summary>
    ''' Writes or appends the 22-column header. The local names shadow the module fields, so the
    ''' module's DayStepsExportHeader is left unchanged.
    ''' </summary>
    Public Sub ExportDayStepsExportHeaderToCSV(FilePath As String, Optional Append As Boolean = False)

        Dim DayStepsExportHeader As String
        Dim QM As String = """"
        Try
            DayStepsExportHeader = QM & "DietMEConc" & QM & "," & QM & "UsedDMI" & QM & "," & QM & "BasalNEmReq" & QM & "," & QM _
                   & "FeedForMaint" & QM & "," & QM & "FeedForGain" & QM & "," & QM & "NEgAvail" & QM & "," & QM _
                   & "ADG" & QM & "," & QM & "RetainedEnergy" & QM & "," & QM & "MEIntake" & QM & "," & QM _
                   & "HeatProduction" & QM & "," & QM & "SurfaceArea" & QM & "," & QM & "HeatProductionPerSqMeter" & QM & "," & QM _
                   & "ExtInsulWind" & QM & "," & QM & "ExtInsulHairDepth" & QM & "," & QM & "ExtInsulCoatCond" & QM & "," & QM _
                   & "ExtInsulHideThickness" & QM & "," & QM & "TotalExtInsul" & QM & "," & QM & "TissueInsul" & QM & "," & QM _
                   & "TotalInsul" & QM & "," & QM & "LCT" & QM & "," & QM & "MEColdReq" & QM & "," & QM & "NEmColdReq" & QM & vbCrLf
            ' Append False replaces any existing file.
            My.Computer.FileSystem.WriteAllText(FilePath, DayStepsExportHeader, Append)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole group period by period and day by day. Body weight, age and the day count
    ''' carry over from one period into the next. It stores per-period averages and the
    ''' intake-weighted group NEm and NEg, then hands the group to the database update.
    ''' </summary>
    Public Sub CalculateProjections(ByRef CG As clsCattleGroup, ByVal PeriodManualDMIEnvAdj As Single)

        Dim ProjectionTotalDays As Integer = CG.CalcTtlDaysInPeriods
        Dim BodyWeight As Single
        Dim GroupTotTtlDaysFed As Integer
        Dim GroupTotTtlDMIFedLbs As Single = 0, GroupAvgTtlDMIFedLbs As Single = 0
        Dim AdjDailyGain As Single
        Dim DailyGain As Single
        Dim NEmDietNRC84 As Single, UsedDMI As Single
        Dim BasalDMINRC84 As Single, BiasAdjDMI As Single, EnvAdjDMI As Single
        Dim DietNEmTotal As Single, DietNEgTotal As Single
        Dim BasalNEmReq As Single
        Dim MaintReqNRC84 As Single, FeedForMaint As Single
        Dim FeedForGain As Single, NEgAvail As Single
        Dim GroupTotADG As Single = 0, GroupAvgADG As Single = 0
        Dim ThisDate As DateTime = DateAdd(DateInterval.Day, -1, CG.GroupArrivalDate)
        Dim AgeInDays As Integer = CG.PurchaseInAgeDays
        Dim PeriodDays As Integer
        Dim PeriodIndex As Integer
        Dim PeriodTemp, PeriodWindSpeed, PeriodMudDepth, PeriodBCS9 As Single, PeriodCoatCondition As String, PeriodHairDepth As Single
        Dim PeriodTotalDMIFed As Single, PeriodTotalGain As Single
        Dim PeriodAvgDMIFed As Single, PeriodAvgADG As Single
        Dim PeriodManualDMIAdj, PeriodManualEnvAdj As Single
        Dim PeriodAvgNEm As Single, PeriodAvgNEg As Single
        Dim PeriodTotalNEm As Single, PeriodTotalNEg As Single
        Dim GroupTotalNEm As Single = 0.0F, GroupTotalNEg As Single = 0.0F
        Dim GroupAvgNEm As Single = 0.0F, GroupAvgNEg As Single = 0.0F
        Dim PrevPeriodNEm As Single, PrevUsedDMI As Single
        Dim Diff1 As Single, Limit1 As Single = 0.001F ' This limit is the convergence level of NEm discounting
        Dim Diff2 As Single, Limit2 As Single = 0.001F
        Dim LCT As Single, MEColdReq As Single, NEmColdReq As Single

        If CG.Periods.Count = 0 Or CG.CalcTtlDaysInPeriods <= 0 Then Exit Sub

        GroupTotTtlDMIFedLbs = 0.0F
        GroupAvgTtlDMIFedLbs = 0.0F
        GroupTotADG = 0.0F
        GroupAvgADG = 0.0F
        GroupTotalNEm = 0.0F
        GroupAvgNEm = 0.0F
        GroupTotalNEg = 0.0F
        GroupAvgNEg = 0.0F
        GroupTotTtlDaysFed = 0

        ' Find the Purchase In Weight, convert it to Float.
        BodyWeight = CG.Periods.First.PeriodInWeight
        ' Find the index of Age in Days for the group at time of purchase.
        AgeInDays = CG.PurchaseInAgeDays - 1

        PeriodIndex = -1

        ' -1 and DefaultDate mark "sale weight not reached"; they stay that way if no day reaches
        ' it.
        CG.CalcTtlDaysToDesiredWeight = -1
        CG.CalcAgeAtDesiredWeight = -1
        CG.CalcPeriodIndexOfDesiredWeight = -1
        CG.CalcDateOfDesiredWeight = DefaultDate

        For Each P In CG.Periods

            PeriodIndex += 1
            PeriodDays = P.PeriodDays

            If PeriodIndex = 0 Then
                P.PeriodStartDate = CG.GroupArrivalDate
                P.PeriodStartNumAnimals = CG.NumAnimalsPurchased
                P.PurchaseInAgeDays = CG.PurchaseInAgeDays
                P.PeriodInWeight = CG.PurchaseInWeight
            Else
                ' GroupTotTtlDaysFed still holds only the earlier periods' days here, so the start
                ' date is arrival plus the days already fed.
                P.PeriodStartDate = DateAdd(DateInterval.Day, GroupTotTtlDaysFed, CG.GroupArrivalDate)
                ' Head count carries forward from the previous period's start count, floored after
                ' its death loss. For example, 100 head at 2.5% gives 97.5, which floors to 97.
                P.PeriodStartNumAnimals = CLng(Math.Floor(CG.Periods(PeriodIndex - 1).PeriodStartNumAnimals * (1.0F - CG.Periods(PeriodIndex - 1).PeriodDeathLossPerc / 100)))
                P.PurchaseInAgeDays = CG.PurchaseInAgeDays
                P.PeriodInWeight = BodyWeight
            End If

            If IsNothing(P.PeriodRecipe) Then
                MsgBox(RM.GetString("An Error occurred calculating the projections For Cattle Group") _
                        & " '" & CG.GroupName & "'. " & vbNewLine & vbNewLine _
                        & RM.GetString("Period") & " '" & P.PeriodName & "' " _
                        & RM.GetString("does not have a valid Recipe.") _
                        & vbNewLine & vbNewLine & RM.GetString("Please try again."),
                        MsgBoxStyle.OkOnly, RM.GetString("Error Calculating Projections"))

                ' Leaving here skips the database update. Periods already processed keep their new
                ' dates, counts and averages in memory only.
                Exit Sub
            End If

            If String.IsNullOrEmpty(P.PeriodRecipe.Name) Then
                MsgBox(RM.GetString("An error occurred calculating the projections for Cattle Group") _
                        & " '" & CG.GroupName & "'. " & vbNewLine & vbNewLine _
                        & RM.GetString("Period") & " '" & P.PeriodName & "' " _
                        & RM.GetString("does not have a valid Recipe.") _
                        & vbNewLine & vbNewLine & RM.GetString("Please try again."),
                        MsgBoxStyle.OkOnly, RM.GetString("Error Calculating Projections"))

                Exit Sub
            End If

            P.PeriodRecipe.BuildWtdAvgNutrientValues() '[NEm_Conc]

            ' The value NEmDietNRC84 is the Net Energy for Maintenance Concentration in Mcal / kg.
            NEmDietNRC84 = P.PeriodRecipe.NEm
            ' NEgDietNRC84 = The Net Energy for Gain concentration of the diet in MCal/kg.
            Dim NEgDietNRC84 As Single = P.PeriodRecipe.NEg
            PeriodTemp = P.PeriodTemperature
            PeriodWindSpeed = P.PeriodWindSpeed
            PeriodMudDepth = P.PeriodMudDepth
            PeriodCoatCondition = P.PeriodCoatCondition
            PeriodHairDepth = P.PeriodHairDepth
            PeriodBCS9 = P.PeriodBCS9
            PeriodManualDMIAdj = P.PeriodManualDMIAdj
            PeriodManualEnvAdj = P.PeriodManualEnvAdj

            PeriodTotalDMIFed = 0.0F
            PeriodTotalGain = 0.0F
            PeriodTotalNEm = 0.0F
            PeriodTotalNEg = 0.0F

            DayStepsExportHeader = QM & "Actual Day DayIndex" & QM & "," & QM & "Internal Day Nothing" & QM & "," & QM & "Diet P.PeriodRecipe.Name" & QM & "," & QM _
                   & "Diet Num Nothing" & QM & "," & QM & "Age AgeDays" & QM & "," & QM & "Bodyweight BodyWeight" & QM & "," & QM _
                   & "Diet NEm DailyDietNEmConc" & QM & "," & QM & "Diet NEg DailyDietNEgConc" & QM & "," & QM & "MBW Nothing" & QM & "," & QM _
                   & "Frame Size Adjust Nothing" & QM & "," & QM & "Basal DMI BasalDMINRC84" & QM & "," & QM & "Bias Adjusted DMI BiasAdjDMI" & QM & "," & QM _
                   & "DMI Used UsedDMI" & QM & "," & QM & "Total NEm DietNEmTotal" & QM & "," & QM & "Total NEg DietNEgTotal" & QM & "," & QM & "Maint MaintReqNRC84" & QM & "," & QM _
                   & "FFM FeedForMaint" & QM & "," & QM & "FFG FeedForGain" & QM & "," & QM & "NEg Avail NEgAvail" & QM & "," & QM _
                   & "Nothing Nothing" & QM & "," & QM & "DietMEConc" & QM & "," & QM & "UsedDMI" & QM & "," & QM _
                   & "BasalNEmReq" & QM & "," & QM & "FeedForMaint" & QM & "," & QM & "FeedForGain" & QM & "," & QM & "NEgAvail" & QM & "," & QM _
                   & "ADG" & QM & "," & QM & "RetainedEnergy" & QM & "," & QM & "MEIntake" & QM & "," & QM _
                   & "HeatProduction" & QM & "," & QM & "SurfaceArea" & QM & "," & QM & "HeatProductionPerSqMeter" & QM & "," & QM _
                   & "ExtInsulWind" & QM & "," & QM & "ExtInsulHairDepth" & QM & "," & QM & "ExtInsulCoatCond" & QM & "," & QM _
                   & "ExtInsulHideThickness" & QM & "," & QM & "TotalExtInsul" & QM & "," & QM & "TissueInsul" & QM & "," & QM _
                   & "TotalInsul" & QM & "," & QM & "LCT" & QM & "," & QM & "MEColdReq" & QM & "," & QM & "NEmColdReq" & QM & vbCrLf

            For i = 0 To PeriodDays - 1

                GroupTotTtlDaysFed = GroupTotTtlDaysFed + 1
                AgeInDays = AgeInDays + 1

                If i = 0 Then
                    ' No Need for delay days or satiation adjustments in Initial Period Attributes
                    P.PeriodRecipe.BuildWtdAvgNutrientValues(clsRecipe.WhichNutrients.StaticLibraryValues, 0.0F, 0.0F, "") ' With no dynamic variables, only return the fixed variables
                    NEmDietNRC84 = P.PeriodRecipe.NEm
                    NEgDietNRC84 = P.PeriodRecipe.NEg

                    BasalDMINRC84 = PredBasalDMINRC84(BodyWeight, NEmDietNRC84, CG.Sex, CG.FrameSize, AgeInDays)
                    BiasAdjDMI = BiasAdjustedDMI(BasalDMINRC84, CG.AdjustDMI, CG.JALNENEXIntakeBiasAdjust, P.PeriodManualDMIAdj)
                    EnvAdjDMI = EnvironAdjDMI(BiasAdjDMI, CG.AdjustDMI, CG.AutoAdjustDMIEnv, PeriodManualDMIEnvAdj, PeriodTemp, PeriodMudDepth)
                    UsedDMI = GetUsedDMI(EnvAdjDMI, CG.AdjustDMI, PeriodManualDMIAdj)

                    ' Initialize for iterations
                    P.PeriodRecipe.SetAllPrevL1NEmDiscConc(0.0F) ' Set all prev NEm values to be zero, so it can truly iterate.
                    PrevPeriodNEm = NEmDietNRC84
                    PrevUsedDMI = UsedDMI
                    Diff1 = 1000000 ' This allows the loop to activate.
                    Diff2 = 1000000
                    ' Intake depends on diet NEm, and the discounted NEm depends on intake and
                    ' body weight. So on the first day of each period the two are recomputed until
                    ' NEm changes by no more than Limit1 between passes.
                    While Diff1 > Limit1 And Diff2 > Limit2
                        P.PeriodRecipe.BuildWtdAvgNutrientValues(clsRecipe.WhichNutrients.DynamicLevel1Values, UsedDMI, BodyWeight, CG.BreedType)
                        NEmDietNRC84 = P.PeriodRecipe.L1_NEm_Disc_Conc
                        NEgDietNRC84 = P.PeriodRecipe.L1_NEg_Disc_Conc
                        BasalDMINRC84 = PredBasalDMINRC84(BodyWeight, NEmDietNRC84, CG.Sex, CG.FrameSize, AgeInDays)
                        BiasAdjDMI = BiasAdjustedDMI(BasalDMINRC84, CG.AdjustDMI, CG.JALNENEXIntakeBiasAdjust, P.PeriodManualDMIAdj)
                        EnvAdjDMI = EnvironAdjDMI(BiasAdjDMI, CG.AdjustDMI, CG.AutoAdjustDMIEnv, PeriodManualDMIEnvAdj, PeriodTemp, PeriodMudDepth)
                        UsedDMI = GetUsedDMI(EnvAdjDMI, CG.AdjustDMI, PeriodManualDMIAdj)

                        Diff1 = Math.Abs(NEmDietNRC84 - PrevPeriodNEm)
                        Diff2 = Math.Abs(NEmDietNRC84 - PrevPeriodNEm)
                        PrevPeriodNEm = NEmDietNRC84
                        PrevUsedDMI = UsedDMI
                    End While
                End If

                ' Every day, including the first, recomputes once with yesterday's UsedDMI and
                ' today's body weight. From the second day on there is no iteration, so the
                ' discount lags intake by one day.
                P.PeriodRecipe.BuildWtdAvgNutrientValues(clsRecipe.WhichNutrients.DynamicLevel1Values, UsedDMI, BodyWeight, CG.BreedType)
                NEmDietNRC84 = P.PeriodRecipe.L1_NEm_Disc_Conc
                NEgDietNRC84 = P.PeriodRecipe.L1_NEg_Disc_Conc
                BasalDMINRC84 = PredBasalDMINRC84(BodyWeight, NEmDietNRC84, CG.Sex, CG.FrameSize, AgeInDays)
                BiasAdjDMI = BiasAdjustedDMI(BasalDMINRC84, CG.AdjustDMI, CG.JALNENEXIntakeBiasAdjust, P.PeriodManualDMIAdj)
                EnvAdjDMI = EnvironAdjDMI(BiasAdjDMI, CG.AdjustDMI, CG.AutoAdjustDMIEnv, PeriodManualDMIEnvAdj, PeriodTemp, PeriodMudDepth)
                UsedDMI = GetUsedDMI(EnvAdjDMI, CG.AdjustDMI, PeriodManualDMIAdj)

                DietNEmTotal = UsedDMI * NEmDietNRC84
                DietNEgTotal = UsedDMI * NEgDietNRC84

                ' HP, NEM, MaintADG, MW, SA, ET, WindSpeed in m/s, HairDepth in cm, Temp in Celsius
                PredNEmColdNRC84(NEmDietNRC84, NEgDietNRC84, BodyWeight,
                                 CG.BreedType, UsedDMI, CG.Sex, CG.FrameSize, AgeInDays,
                                 PeriodWindSpeed, PeriodHairDepth, PeriodCoatCondition,
                                 PeriodTemp, PeriodBCS9, BasalNEmReq, LCT, MEColdReq, NEmColdReq)

                MaintReqNRC84 = PredMaintReqNRC84(BasalNEmReq, CG.AutoAdjustMaint, PeriodManualEnvAdj, NEmColdReq)
                ' Example: maintenance 6.887 + cold 1.287 = 8.174 Mcal at NEm 2.0 gives
                ' FeedForMaint 4.087. With UsedDMI 9.0, FeedForGain is 4.913, and at NEg 1.3,
                ' NEgAvail is about 6.39.
                If (NEmDietNRC84 = 0.0F) Then FeedForMaint = 0.0F Else FeedForMaint = MaintReqNRC84 / NEmDietNRC84
                FeedForGain = UsedDMI - FeedForMaint
                NEgAvail = FeedForGain * NEgDietNRC84
                ' A non-positive NEgAvail (intake below maintenance) gives a gain of 0. Otherwise
                ' the power formula is positive, so projected body weight never decreases.
                DailyGain = PredADGNRC84(BodyWeight, NEgAvail, CG.Sex, CG.FrameSize, AgeInDays, PeriodBCS9)
                AdjDailyGain = DailyGain

                BodyWeight = BodyWeight + AdjDailyGain

                ' Only the first day that reaches SaleOutWeight is recorded, because later days
                ' see the field is no longer -1. A SaleOutWeight of 0 or less disables the search.
                If BodyWeight >= CG.SaleOutWeight And CG.CalcTtlDaysToDesiredWeight = -1 And CG.SaleOutWeight > 0 Then
                    CG.CalcTtlDaysToDesiredWeight = GroupTotTtlDaysFed
                    ' AgeInDays started at purchase age - 1, so adding 1 here gives purchase age +
                    ' days fed. For example, purchase age 200 reached on day 150 gives 350, the
                    ' same as the accounting search.
                    CG.CalcAgeAtDesiredWeight = AgeInDays + 1 ' Added 1 to better represent today's age
                    CG.CalcPeriodIndexOfDesiredWeight = PeriodIndex
                    CG.CalcDateOfDesiredWeight = DateAdd(DateInterval.Day, GroupTotTtlDaysFed, CG.GroupArrivalDate)
                End If

                ' Summary statistics during the day run.  
                PeriodTotalDMIFed = PeriodTotalDMIFed + UsedDMI
                PeriodTotalGain = PeriodTotalGain + AdjDailyGain
                PeriodTotalNEm = PeriodTotalNEm + DietNEmTotal
                PeriodTotalNEg = PeriodTotalNEg + DietNEgTotal

            Next


            ' Summary statistics when the period has completely ran.
            If PeriodDays > 0 Then
                PeriodAvgDMIFed = PeriodTotalDMIFed / P.PeriodDays
                PeriodAvgADG = PeriodTotalGain / P.PeriodDays
            Else ' Avoid divide by zero error.
                PeriodAvgDMIFed = 0.0F
                PeriodAvgADG = 0.0F
            End If

            If PeriodTotalDMIFed <= 0 Then ' Avoid divide by zero error.
                PeriodAvgNEm = 0
                PeriodAvgNEg = 0
            Else
                ' NEm and NEg averages are weighted by intake (total Mcal / total DMI), not
                ' averaged per day. DMI and ADG are plain per-day means.
                PeriodAvgNEm = PeriodTotalNEm / PeriodTotalDMIFed
                PeriodAvgNEg = PeriodTotalNEg / PeriodTotalDMIFed
            End If

            GroupTotTtlDMIFedLbs = GroupTotTtlDMIFedLbs + PeriodTotalDMIFed
            GroupTotADG = GroupTotADG + PeriodTotalGain
            GroupTotalNEm = GroupTotalNEm + PeriodTotalNEm
            GroupTotalNEg = GroupTotalNEg + PeriodTotalNEg

            CG.Periods(PeriodIndex).PeriodProjectedDMI = PeriodAvgDMIFed
            CG.Periods(PeriodIndex).PeriodProjectedADG = PeriodAvgADG
            CG.Periods(PeriodIndex).PeriodAvgNEm = PeriodAvgNEm
            CG.Periods(PeriodIndex).PeriodAvgNEg = PeriodAvgNEg

        Next

        ' Summary statistics when the life of the group calculations have been completed.
        GroupAvgTtlDMIFedLbs = GroupTotTtlDMIFedLbs / GroupTotTtlDaysFed
        GroupAvgADG = GroupTotADG / GroupTotTtlDaysFed
        ' Group NEm and NEg use the same intake weighting across all periods.
        If GroupTotTtlDMIFedLbs <= 0 Then
            GroupAvgNEm = 0.0F
            GroupAvgNEg = 0.0F
        Else
            GroupAvgNEm = GroupTotalNEm / GroupTotTtlDMIFedLbs
            GroupAvgNEg = GroupTotalNEg / GroupTotTtlDMIFedLbs
        End If
        CG.GroupAvgNEm = GroupAvgNEm
        CG.GroupAvgNEg = GroupAvgNEg

        modDBFunctions.DBUpdateCattleGroup(CG, True)

    End Sub

    ''' <summary>
    ''' Reprojects one period, found by name with the first match winning. It starts from that
    ''' period's stored in-weight and in-age, so earlier periods must already have been run.
    ''' </summary>
    Public Sub CalculateProjections(ByRef CG As clsCattleGroup, ByRef PeriodName As String, ByVal PeriodManualDMIEnvAdj As Single)

        Dim ProjectionTotalDays As Integer = CG.CalcTtlDaysInPeriods
        Dim ThisDate As DateTime = DateAdd(DateInterval.Day, -1, CG.GroupArrivalDate)
        Dim AgeInDays As Integer = CG.PurchaseInAgeDays
        If CG.Periods.Count = 0 Or CG.CalcTtlDaysInPeriods <= 0 Then Exit Sub
        Dim PeriodIndex As Integer = 0

        For Each P In CG.Periods

            If P.PeriodName = PeriodName Then Exit For
            PeriodIndex += 1

        Next

        Dim FocusPeriod As clsPeriods = CG.Periods(PeriodIndex)

        Dim PeriodDayCount As Integer = 0
        Dim BodyWeight As Single = FocusPeriod.PeriodInWeight
        FocusPeriod.PurchaseInAgeDays = CG.PurchaseInAgeDays
        ' Find the index of Age in Days for the group at the start of the period.
        AgeInDays = FocusPeriod.PeriodInAgeDays - 1
        Dim PeriodDays As Integer = FocusPeriod.PeriodDays

        ' Keeps running totals for each period.

        Dim PeriodAdjDailyGain As Single, PeriodActualDMI As Single
        Dim PeriodDailyGain As Single

        Dim PeriodBasalDMINRC84 As Single, PeriodBiasAdjDMI As Single, PeriodEnvAdjDMI As Single
        Dim PeriodDietNEmTotal As Single, PeriodDietNEgTotal As Single
        Dim PeriodBasalNEmReq As Single
        Dim PeriodMaintReqNRC84 As Single, PeriodFeedForMaint As Single
        Dim PeriodFeedForGain As Single, PeriodNEgAvail As Single
        Dim PeriodTemp, PeriodWindSpeed, PeriodMudDepth, PeriodBCS9 As Single, PeriodCoatCondition As String, PeriodHairDepth As Single
        Dim PeriodTotalDMIFed As Single, PeriodTotalGain As Single
        Dim PeriodAvgDMIFed As Single, PeriodAvgADG As Single
        Dim PeriodManualDMIAdj, PeriodManualEnvAdj As Single
        Dim LCT As Single, MEColdReq As Single, NEmColdReq As Single

        If IsNothing(FocusPeriod.PeriodRecipe) Then
            MsgBox(RM.GetString("An error occurred calculating the projections.") _
                    & vbNewLine & vbNewLine & RM.GetString("Period") & " '" & FocusPeriod.PeriodName _
                    & "' " & RM.GetString("has no Recipe.") & vbNewLine & vbNewLine _
                    & RM.GetString("Please try again."),
                    MsgBoxStyle.OkOnly, RM.GetString("Error Calculating Projections"))

            Exit Sub
        End If

        If String.IsNullOrEmpty(FocusPeriod.PeriodRecipe.Name) Then
            MsgBox(RM.GetString("An error occurred calculating the projections.") _
                    & vbNewLine & vbNewLine & RM.GetString("Period") & " '" & FocusPeriod.PeriodName _
                    & "' " & RM.GetString("has no Recipe.") & vbNewLine & vbNewLine _
                    & RM.GetString("Please try again."),
                    MsgBoxStyle.OkOnly, RM.GetString("Error Calculating Projections"))

            Exit Sub
        End If

        FocusPeriod.PeriodRecipe.BuildWtdAvgNutrientValues() '[NEm_Conc]

        ' The value NEmDietNRC84 is the Net Energy for Maintenance in Mcal / kg.
        Dim NEmDietNRC84 As Single = FocusPeriod.PeriodRecipe.NEm
        ' NEgDietNRC84 = The Net Energy for Gain concentration of the diet in MCal/kg.
        Dim NEgDietNRC84 As Single = FocusPeriod.PeriodRecipe.NEg
        PeriodTemp = FocusPeriod.PeriodTemperature
        PeriodWindSpeed = FocusPeriod.PeriodWindSpeed
        PeriodMudDepth = FocusPeriod.PeriodMudDepth
        PeriodCoatCondition = FocusPeriod.PeriodCoatCondition
        PeriodHairDepth = FocusPeriod.PeriodHairDepth
        PeriodBCS9 = FocusPeriod.PeriodBCS9
        PeriodManualDMIAdj = FocusPeriod.PeriodManualDMIAdj
        PeriodManualEnvAdj = FocusPeriod.PeriodManualEnvAdj

        ' Period summary statistics set to zero to begin the period run.

        PeriodTotalDMIFed = 0.0F
        PeriodTotalGain = 0.0F

        ' This path uses only the static diet NEm and NEg built above, without the dynamic
        ' discount iteration.
        For i = 0 To PeriodDays - 1

            PeriodDayCount = PeriodDayCount + 1
            AgeInDays = AgeInDays + 1

            ' No Need for delay days or satiation adjustments in Initial Period Attributes
            PeriodBasalDMINRC84 = PredBasalDMINRC84(BodyWeight, NEmDietNRC84, CG.Sex, CG.FrameSize, AgeInDays)
            PeriodBiasAdjDMI = BiasAdjustedDMI(PeriodBasalDMINRC84, CG.AdjustDMI, CG.JALNENEXIntakeBiasAdjust, FocusPeriod.PeriodManualDMIAdj)
            PeriodEnvAdjDMI = EnvironAdjDMI(PeriodBiasAdjDMI, CG.AdjustDMI, CG.AutoAdjustDMIEnv, PeriodManualDMIEnvAdj, PeriodTemp, PeriodMudDepth)
            PeriodActualDMI = GetUsedDMI(PeriodEnvAdjDMI, CG.AdjustDMI, PeriodManualDMIAdj)

            PeriodDietNEmTotal = PeriodActualDMI * NEmDietNRC84
            PeriodDietNEgTotal = PeriodActualDMI * NEgDietNRC84

            PredNEmColdNRC84(NEmDietNRC84, NEgDietNRC84, BodyWeight,
                             CG.BreedType, PeriodActualDMI, CG.Sex, CG.FrameSize, AgeInDays,
                             PeriodWindSpeed, PeriodHairDepth, PeriodCoatCondition,
                             PeriodTemp, PeriodBCS9, PeriodBasalNEmReq, LCT, MEColdReq, NEmColdReq)
            PeriodMaintReqNRC84 = PredMaintReqNRC84(PeriodBasalNEmReq, CG.AutoAdjustMaint, PeriodManualEnvAdj, NEmColdReq)
            PeriodFeedForMaint = PeriodMaintReqNRC84 / NEmDietNRC84
            PeriodFeedForGain = PeriodActualDMI - PeriodFeedForMaint
            PeriodNEgAvail = PeriodFeedForGain * NEgDietNRC84
            PeriodDailyGain = PredADGNRC84(BodyWeight, PeriodNEgAvail, CG.Sex, CG.FrameSize, AgeInDays, PeriodBCS9)
            PeriodAdjDailyGain = PeriodDailyGain

            BodyWeight = BodyWeight + PeriodAdjDailyGain

            ' The desired-weight fields are not reset here, so they are filled only if no earlier
            ' run set them. Days are counted from arrival to the period start, plus days into this
            ' period.
            If BodyWeight >= CG.SaleOutWeight And CG.CalcTtlDaysToDesiredWeight = -1 And CG.SaleOutWeight > 0 Then
                CG.CalcTtlDaysToDesiredWeight = CInt(DateDiff(DateInterval.Day, CG.GroupArrivalDate, FocusPeriod.PeriodStartDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + PeriodDayCount)
                CG.CalcAgeAtDesiredWeight = AgeInDays ' Deleted + 1. is already one more due to being indexed.
                CG.CalcPeriodIndexOfDesiredWeight = PeriodIndex
                CG.CalcDateOfDesiredWeight = DateAdd(DateInterval.Day, PeriodDayCount, FocusPeriod.PeriodStartDate)
            End If

            PeriodTotalDMIFed = PeriodTotalDMIFed + PeriodActualDMI
            PeriodTotalGain = PeriodTotalGain + PeriodAdjDailyGain

        Next

        ' Summary statistics when the period has completely ran.

        If PeriodDays > 0 Then
            PeriodAvgDMIFed = CSng(PeriodTotalDMIFed / FocusPeriod.PeriodDays)
            PeriodAvgADG = CSng(PeriodTotalGain / FocusPeriod.PeriodDays)
        Else ' Avoid divide by zero error.
            PeriodAvgDMIFed = 0.0F
            PeriodAvgADG = 0.0F
        End If

        ' A closed period keeps its stored averages; the daily run still updates the next period's
        ' in-weight.
        If Not FocusPeriod.PeriodClosed Then
            FocusPeriod.PeriodUsedDMI = PeriodAvgDMIFed
            FocusPeriod.PeriodUsedADG = PeriodAvgADG
            FocusPeriod.PeriodProjectedDMI = PeriodAvgDMIFed
            FocusPeriod.PeriodProjectedADG = PeriodAvgADG

        End If

        Try
            ' Passes the final weight on, so the next period's run starts where this one ended.
            ' Periods therefore need to be run in order.
            If PeriodIndex < CG.Periods.Count - 1 Then CG.Periods(PeriodIndex + 1).PeriodInWeight = BodyWeight
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The arrays are indexed by period position and need at least one entry per period. Each
    ''' average is written as both the projected and the used value.
    ''' </summary>
    Public Sub SaveProjResultsToCGAndPeriods(ByRef CG As clsCattleGroup, ByVal GroupAvgNEm As Single, ByVal GroupAvgNEg As Single,
                                             ByVal PeriodAvgDMFed() As Single, ByVal PeriodAvgGain() As Single,
                                             ByVal PeriodAvgNEm() As Single, ByVal PeriodAvgNEg() As Single)

        CG.GroupAvgNEm = GroupAvgNEm
        CG.GroupAvgNEg = GroupAvgNEg

        Dim x As Integer = 0

        For Each P In CG.Periods

            P.PeriodProjectedDMI = PeriodAvgDMFed(x)
            P.PeriodProjectedADG = PeriodAvgGain(x)

            P.PeriodUsedDMI = PeriodAvgDMFed(x)
            P.PeriodUsedADG = PeriodAvgGain(x)

            P.PeriodAvgNEm = PeriodAvgNEm(x)
            P.PeriodAvgNEg = PeriodAvgNEg(x)

            x += 1

        Next

        modDBFunctions.DBUpdateCattleGroup(CG, True)

    End Sub


    ''' <summary>
    ''' Convenience function to return the abbreviation "Acct" or "Proj"
    ''' </summary>
    Function AcctOrProj() As String

        ' Any ProgramMode other than exactly "Accounting" yields the projection wording; the same
        ' holds for the three helpers below.
        If My.Settings.ProgramMode = "Accounting" Then
            Return RM.GetString("Acct")
        Else
            Return RM.GetString("Proj")
        End If

    End Function

    ''' <summary>
    ''' Convenience function to return the word "Accounting" or "Projection"
    ''' </summary>
    Function AccountingOrProjection() As String

        If My.Settings.ProgramMode = "Accounting" Then
            Return RM.GetString("Accounting")
        Else
            Return RM.GetString("Projection")
        End If

    End Function

    ''' <summary>
    ''' Convenience function to return the word "Input"/"Proj"
    ''' </summary>
    Function InputOrProj() As String

        If My.Settings.ProgramMode = "Accounting" Then
            Return RM.GetString("Input")
        Else
            Return RM.GetString("Proj")
        End If

    End Function

    ''' <summary>
    ''' Convenience function to return the word "Inputted" or "Projected"
    ''' </summary>
    Function InputtedOrProjected() As String

        If My.Settings.ProgramMode = "Accounting" Then
            Return RM.GetString("Inputted")
        Else
            Return RM.GetString("Projected")
        End If

    End Function

    ''' <summary>
    ''' Accounting-mode search that adds each period's inputted ADG once per day. Example: in-weight
    ''' 300, ADG 1.5 and sale weight 600 are reached on day 200.
    ''' </summary>
    Sub SearchForDesiredWeightAcct(ByRef CG As clsCattleGroup)

        CG.CalcTtlDaysToDesiredWeight = -1
        CG.CalcAgeAtDesiredWeight = -1
        CG.CalcPeriodIndexOfDesiredWeight = -1
        CG.CalcDateOfDesiredWeight = DefaultDate

        'Goes through all reported periods and calculates number of days until the historical data puts animals
        'at desired weight.

        Dim InputedADG As Single = CG.Periods.First.PeriodInputtedADG
        ' CG.Periods must hold at least one period, or First above throws.
        Dim PeriodIndex As Integer = -1
        Dim Day As Integer = 0

        Dim GroupInWt As Single = CG.PurchaseInWeight
        Dim AgeInDays As Integer = CG.PurchaseInAgeDays

        For Each P In CG.Periods

            PeriodIndex = PeriodIndex + 1
            Dim NumDaysInPeriod As Integer = P.PeriodDays
            InputedADG = P.PeriodInputtedADG

            For i As Integer = 0 To NumDaysInPeriod - 1
                Day = Day + 1
                AgeInDays = AgeInDays + 1

                GroupInWt = GroupInWt + InputedADG

                ' The search stops at the first day at or above SaleOutWeight.
                If GroupInWt >= CG.SaleOutWeight And CG.CalcTtlDaysToDesiredWeight = -1 And CG.SaleOutWeight > 0 Then
                    CG.CalcTtlDaysToDesiredWeight = Day
                    CG.CalcAgeAtDesiredWeight = AgeInDays
                    CG.CalcPeriodIndexOfDesiredWeight = PeriodIndex
                    CG.CalcDateOfDesiredWeight = DateAdd(DateInterval.Day, Day, CG.GroupArrivalDate)
                    Exit Sub
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Like SearchForDesiredWeightAcct, but it also sets each period's start date, head count, age
    ''' and in-weight from the inputted gains.
    ''' </summary>
    Public Sub CalculateAccounting(ByRef CG As clsCattleGroup)

        CG.CalcTtlDaysToDesiredWeight = -1
        CG.CalcAgeAtDesiredWeight = -1
        CG.CalcPeriodIndexOfDesiredWeight = -1
        CG.CalcDateOfDesiredWeight = DefaultDate

        'Goes through all reported periods and calculates number of days until the historical data puts animals
        'at desired weight.
        Dim InputedADG As Single = CG.Periods.First.PeriodInputtedADG
        Dim PeriodIndex As Integer = -1
        Dim Day As Integer = 0

        Dim GroupInWt As Single = CG.PurchaseInWeight
        Dim AgeInDays As Integer = CG.PurchaseInAgeDays

        For Each P In CG.Periods

            PeriodIndex = PeriodIndex + 1
            Dim NumDaysInPeriod As Integer = P.PeriodDays
            InputedADG = P.PeriodInputtedADG

            If PeriodIndex = 0 Then
                P.PeriodStartDate = CG.GroupArrivalDate
                P.PeriodStartNumAnimals = CG.NumAnimalsPurchased
                P.PurchaseInAgeDays = CG.PurchaseInAgeDays
                P.PeriodInWeight = CG.PurchaseInWeight
            Else
                P.PeriodStartDate = DateAdd(DateInterval.Day, Day, CG.GroupArrivalDate)
                ' Same floored death-loss carry-over as the projection run.
                P.PeriodStartNumAnimals = CLng(Math.Floor(CG.Periods(PeriodIndex - 1).PeriodStartNumAnimals * (1.0F - CG.Periods(PeriodIndex - 1).PeriodDeathLossPerc / 100)))
                P.PurchaseInAgeDays = CG.PurchaseInAgeDays
                P.PeriodInWeight = GroupInWt
            End If

            For i As Integer = 0 To NumDaysInPeriod - 1
                Day = Day + 1
                AgeInDays = AgeInDays + 1

                GroupInWt = GroupInWt + InputedADG

                If GroupInWt >= CG.SaleOutWeight And CG.CalcTtlDaysToDesiredWeight = -1 And CG.SaleOutWeight > 0 Then
                    CG.CalcTtlDaysToDesiredWeight = Day
                    CG.CalcAgeAtDesiredWeight = AgeInDays
                    CG.CalcPeriodIndexOfDesiredWeight = PeriodIndex
                    CG.CalcDateOfDesiredWeight = DateAdd(DateInterval.Day, Day, CG.GroupArrivalDate)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Any mode other than "Accounting" is rewritten on the group as "Projection" and run with no
    ''' manual environmental DMI adjustment.
    ''' </summary>
    Public Sub CalculateAcctOrProj(ByRef CG As clsCattleGroup)

        If CG.ProgramMode = "Accounting" Then
            CalculateAccounting(CG)
        Else
            CG.ProgramMode = "Projection"
            CalculateProjections(CG, 0.0F)
        End If

    End Sub

End Module
