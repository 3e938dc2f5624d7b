Option Explicit On

Module modLevel1Functions

    Public Function BasalNEmReq(ByVal FBW As Single, ByVal BreedType As String) As Single

        BasalNEmReq = 0
        Dim Metabolic_FBW As Single = 0
        Dim Ratio_Bas_Maint As Single = 0

        If FBW > 0 Then
            ' Metabolic weight, e.g. 400 kg gives 89.44, and with the beef ratio about 6.89 Mcal.
            Metabolic_FBW = FBW ^ 0.75
        Else
            ' Zero or negative weight returns 0, which makes the intake level default to 1.
            Exit Function
        End If

        Select Case BreedType
            Case "Dairy" : Ratio_Bas_Maint = 0.086
            Case "Dairy x Beef" : Ratio_Bas_Maint = 0.0815
            Case "Beef" : Ratio_Bas_Maint = 0.077
            ' Breed match is exact and case-sensitive; any other string uses the beef ratio.
            Case Else : Ratio_Bas_Maint = 0.077
        End Select

        BasalNEmReq = Metabolic_FBW * Ratio_Bas_Maint

    End Function
    Public Function L1IntakeLevel(ByVal L1_NEm_1X_Total As Single, ByVal BasalNEmReq As Single) As Single

        If BasalNEmReq > 0 Then
            L1IntakeLevel = L1_NEm_1X_Total / BasalNEmReq
        Else
            L1IntakeLevel = 1  'Default, if minimum animal info is unavailable.
        End If

    End Function
    Public Function L1DiscountFactor(ByVal L1_Intake_Level As Single, ByVal L1_per_TDN_1X As Single, ByVal NDF As Single) As Single

        ' Factor is a percent discount. At intake level 1 every term but the constant is zero,
        ' giving 0.073 percent.
        L1DiscountFactor = 0.073 + -4.051 * (L1_Intake_Level - 1) + 0.05 * L1_per_TDN_1X * (L1_Intake_Level - 1) + 0.093 * NDF * (L1_Intake_Level - 1) + -0.0002 * L1_per_TDN_1X * NDF * (L1_Intake_Level - 1)

    End Function
    Public Function L1TDNDiscConc(ByVal L1_Discount_Factor As Single, ByVal L1_per_TDN_1X As Single) As Single

        ' E.g. 70 percent TDN with a 5 percent discount gives 66.5.
        L1TDNDiscConc = Math.Max(L1_per_TDN_1X * ((100 - L1_Discount_Factor) / 100), 0)

    End Function
    Public Function L1MEngDiscConc(ByVal L1_Discount_Factor As Single, ByVal L1_per_TDN_1X As Single) As Single

        ' E.g. 70 percent TDN with no discount gives 0.70 * 4.409 * 0.82 = 2.53 Mcal/kg.
        L1MEngDiscConc = Math.Max(((100 - L1_Discount_Factor) / 100) * (L1_per_TDN_1X / 100) * 4.409 * 0.82, 0) 'Units Mcal/Kg

    End Function
    Public Function L1NEmDiscConc(ByVal L1_MEng_Disc_Conc As Single) As Single

        L1NEmDiscConc = Math.Max(1.37 * L1_MEng_Disc_Conc - 0.138 * L1_MEng_Disc_Conc ^ 2 + 0.0105 * L1_MEng_Disc_Conc ^ 3 - 1.12, 0) 'Mcal/Kg

    End Function
    Public Function L1NEgDiscConc(ByVal L1_MEng_Disc_Conc As Single) As Single

        L1NEgDiscConc = Math.Max(1.42 * L1_MEng_Disc_Conc - 0.174 * L1_MEng_Disc_Conc ^ 2 + 0.0122 * L1_MEng_Disc_Conc ^ 3 - 1.65, 0) 'Mcal/Kg

    End Function
    Public Sub CalcL1NEConcs(ByVal Fd As clsFeed, ByVal NEmConc As Single, ByVal DMI As Single, ByVal FBW As Single, ByVal BreedType As String, ByVal L1_per_TDN_1X As Single, ByVal NDF As Single, ByRef L1TDNDisc_Conc As Single, ByRef L1MEngDisc_Conc As Single, ByRef L1NEmDisc_Conc As Single, ByRef L1NEgDisc_Conc As Single)
        'The following code handles situations where the nutrition levels are populated that were inputed by the user. Most situations neccessitates 
        'the inputing of animal specifics, dry matter intake, and other feed specifics to make the calculation of L1 intake. If animal specifics aren't
        'known, this bit of code has the code above place holder code to correct the feed delivery nutrition concentrations. To do so, either a NEm
        'value is assumed or an animal is assumed, both which don't require a dry matter intake level to be inputed.

        Dim L1_NEm_1X_Total As Single = 0
        Dim BasalReq As Single = 0
        Dim IntakeLevel As Single = 0
        Dim DiscountFactor As Single = 0

        ' User values are used only when TDN, NEm and NEg are all nonzero; any zero falls back to
        ' the regressed values.
        If Fd.Inputted_TDN = 0 Or Fd.Inputted_NEm = 0 Or Fd.Inputted_NEg = 0 Then
            If NEmConc = 0 Then
                Dim Delta As Single = 1000000
                Dim NextFeedL1_NEm_1X_Conc As Single = Fd.L1_NEm_1X_Conc
                ' Repeats until the discounted NEm changes by no more than 0.001 Mcal/kg between
                ' passes, since intake level depends on the NEm it produces. Delta starts large so
                ' at least one pass always runs.
                Do While Delta > 0.001
                    L1_NEm_1X_Total = DMI * NextFeedL1_NEm_1X_Conc
                    BasalReq = BasalNEmReq(FBW, BreedType)
                    IntakeLevel = L1IntakeLevel(L1_NEm_1X_Total, BasalReq)
                    DiscountFactor = L1DiscountFactor(IntakeLevel, L1_per_TDN_1X, NDF)
                    L1TDNDisc_Conc = L1TDNDiscConc(DiscountFactor, L1_per_TDN_1X)
                    L1MEngDisc_Conc = L1MEngDiscConc(DiscountFactor, L1_per_TDN_1X)
                    L1NEmDisc_Conc = L1NEmDiscConc(L1MEngDisc_Conc)
                    L1NEgDisc_Conc = L1NEgDiscConc(L1MEngDisc_Conc)
                    Delta = Math.Abs(L1NEmDisc_Conc - NextFeedL1_NEm_1X_Conc)
                    NextFeedL1_NEm_1X_Conc = L1NEmDisc_Conc
                Loop
            Else  'In situations where the animal info and DMI aren't known, but a placeholder energy value is provided. This situations is common in entering a Calf, to allow it to graze
                ' The given NEm sets intake in one pass, without iteration.
                L1_NEm_1X_Total = DMI * NEmConc
                BasalReq = BasalNEmReq(FBW, BreedType)
                IntakeLevel = L1IntakeLevel(L1_NEm_1X_Total, BasalReq)
                DiscountFactor = L1DiscountFactor(IntakeLevel, L1_per_TDN_1X, NDF)
                L1TDNDisc_Conc = L1TDNDiscConc(DiscountFactor, L1_per_TDN_1X)
                L1MEngDisc_Conc = L1MEngDiscConc(DiscountFactor, L1_per_TDN_1X)
                L1NEmDisc_Conc = L1NEmDiscConc(L1MEngDisc_Conc)
                L1NEgDisc_Conc = L1NEgDiscConc(L1MEngDisc_Conc)
            End If
        Else  'In situations where the increasing L1 intake doesn't matter for diet planning purposes, and the user inputs their own nutrition levels, these levels take hold over the regressed levels.
            ' Zero discount leaves ME as the plain conversion of the inputted TDN.
            DiscountFactor = 0 'No discount is applied to a user inputted value. But this is inplanted in the give values calculations, so that it works for them as well.
            L1TDNDisc_Conc = Fd.Inputted_TDN
            L1MEngDisc_Conc = L1MEngDiscConc(DiscountFactor, Fd.Inputted_TDN)
            L1NEmDisc_Conc = Fd.Inputted_NEm
            L1NEgDisc_Conc = Fd.Inputted_NEg
        End If

    End Sub

End Module
