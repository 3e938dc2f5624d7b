''' <summary>
''' Rules the screens apply to every value they show or take: the unit conversions between stored
''' (metric, Mcal) and displayed units with their number formats, and a recipe entered by as-fed share.
''' </summary>
Public Class RulesTests

    Private ReadOnly Settings As Global.JALNENEX.Feedlot.My.MySettings = Global.JALNENEX.Feedlot.My.MySettings.Default

    <Fact>
    Public Sub UnitsConvertPricesTemperaturesAndEnergy()
        Dim OldMetric As Boolean = Settings.Metric
        Dim OldEnergyUnits As String = Settings.EnergyUnits
        Try
            Settings.Metric = False
            Settings.EnergyUnits = "MJ"
            ' A price per 100 kg is shown per cwt (100 lb): 100 is 45.36.
            Assert.Equal(45.359, CSng(ConvertValue("PurchasePrice", ToDisplayUnits, 100.0F)), 0.001)
            Assert.Equal(100.0, CSng(ConvertValue("PurchasePrice", FromDisplayUnits, 45.359237F)), 0.001)
            Assert.Equal(68.0, DisplayTemp(20), 0.001)
            Assert.Equal(20.0, RetrieveTemp(68), 0.001)
            Assert.Equal(8.3736, DisplayEnergy(2), 0.001)
            Assert.Equal(2.0, RetrieveEnergy(8.3736F), 0.001)

            Settings.Metric = True
            Settings.EnergyUnits = "Mcal"
            Assert.Equal(100.0F, CSng(ConvertValue("PurchasePrice", ToDisplayUnits, 100.0F)))
            Assert.Equal(20.0F, DisplayTemp(20))
            Assert.Equal(2.0F, DisplayEnergy(2))
            ' A number's format has one place for each decimal it needs.
            Assert.Equal({"0.0", "0.00"}, {Get_Format_String(0.5), Get_Format_String(0.25)})
        Finally
            Settings.Metric = OldMetric
            Settings.EnergyUnits = OldEnergyUnits
        End Try
    End Sub

    <Fact>
    Public Sub EnteringARecipeByAsFedSetsItsDryMatterShares()
        Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", "TESTMILL") With {.DM = 88}
        Dim Silage As New clsFeed("Test Silage", "TESTER", "00002", "TESTMILL") With {.DM = 35}
        Dim Ration As New clsRecipe("Test Ration", New ArrayList From {Corn, Silage}, New List(Of Single) From {60, 40})

        ' Both %AF cells set to 50, each edit handled as RecipeDataChanged handles it.
        For Each Fd As clsFeed In {Corn, Silage}
            Ration.perAsFed(Fd.ID) = 50
            Ration.ReDefine_perDM_from_perAF(100)
        Next

        ' 50 × 0.88 = 44 and 50 × 0.35 = 17.5 of dry matter: 71.5 % and 28.5 %.
        Assert.Equal(71.54, Ration.perDM(Corn.ID), 0.01)
        Assert.Equal(28.46, Ration.perDM(Silage.ID), 0.01)
    End Sub

End Class
