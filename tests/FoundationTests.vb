''' <summary>
''' Checks that strings from a resource folder that does not exist fall back to their key (or empty
''' for Nothing), that a saved setting returns after Reload, and that the licence check moves from a
''' 30-day trial to expired to a set-back clock.
''' </summary>
Public Class FoundationTests

    Private ReadOnly Settings As Global.JALNENEX.Feedlot.My.MySettings = Global.JALNENEX.Feedlot.My.MySettings.Default

    <Fact>
    Public Sub StringsFallBackToTheirKeyAndSettingsSurviveAReload()
        Dim Strings As New clsResMgr("AMTSdotCattle", Path.Combine(Path.GetTempPath(), "no such folder"))
        Assert.Equal(" / cwt", Strings.GetString(" / cwt"))
        Assert.Equal("", Strings.GetString(Nothing))

        Settings.CurrencyUnits = "€"
        Settings.Save()
        Settings.CurrencyUnits = "$"
        Settings.Reload()
        Assert.Equal("€", Settings.CurrencyUnits)
        ' Puts "$" back and saves it, so the stored setting is not left as "€".
        Settings.CurrencyUnits = "$"
        Settings.Save()
    End Sub

    <Fact>
    Public Sub TrialStartsAtThirtyDaysAndEndsExpired()
        Settings.Machine_ID = ""
        Assert.Equal("30", Evaluate_License_Data())
        Assert.InRange(CInt(Evaluate_License_Data()), 29, 31)

        Set_Expiration_Data(-1, False)
        Assert.Equal("LICENSE EXPIRED", Evaluate_License_Data())

        ' A last-opened time two days ahead of now is reported over the expiry set just before.
        Set_Last_Opened_Data(Now.AddDays(2), False)
        Assert.Equal("SYSTEM CLOCK SET BACK", Evaluate_License_Data())
    End Sub

End Class
