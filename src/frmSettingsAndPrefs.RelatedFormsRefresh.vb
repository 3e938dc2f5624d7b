' Marks other open forms to refresh after a setting changes, and handles the currency-symbol
' option by saving it, rebuilding cell types and redrawing the economics form before marking the
' cattle groups and simulation forms.
Partial Public Class frmSettingsAndPrefs
    Inherits System.Windows.Forms.Form


    ' *******************************************************************************************
    ' *******************************************************************************************
    ' EVENT SUB-ROUTINES
    ' *******************************************************************************************
    ' *******************************************************************************************


#Region "Event Sub-Routines"

    ''' <summary>
    ''' A form's level is only ever raised, so a pending stronger refresh is never downgraded.
    ''' Comparison uses the enum's numeric order, and forms that are Nothing are skipped.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus(Optional ByVal RefrshWhat As modEnums.RefreshWhat = RefreshWhat.ReDraw)
        If Not IsNothing(FormRecipe) Then
            If RefrshWhat > FormRecipe.RefreshWht Then FormRecipe.RefreshWht = RefrshWhat
        End If
        If Not IsNothing(FormCattleGroups) Then
            If RefrshWhat > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = RefrshWhat
        End If
        If Not IsNothing(FormSimulation) Then
            If RefrshWhat > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = RefrshWhat
        End If
        If Not IsNothing(FormDaySteps) Then
            If RefrshWhat > FormDaySteps.RefreshWht Then FormDaySteps.RefreshWht = RefrshWhat
        End If
    End Sub

    Private Sub lblLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLanguage.Click
    End Sub

    Private Sub chkShowCurrencySymbolInCell_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowCurrencySymbolInCell.CheckedChanged
        ' The setting is saved before the global flag changes, because SetupCellTypes reads the
        ' global flag.
        My.Settings.ShowCurrencyUnitsInCell = chkShowCurrencySymbolInCell.Checked
        My.Settings.Save()
        ShowCurrencySymbolInCell = chkShowCurrencySymbolInCell.Checked
        SetupCellTypes()
        ' The null-conditional calls skip forms that are not open.
        FormEconomics?.DrawForm()

        ' Applies the same only-raise rule as SetRelatedFormsRefreshStatus, but only to the cattle
        ' groups and simulation forms.
        Dim RefreshWht As modEnums.RefreshWhat = RefreshWhat.ReDraw
        FormEditFeed?.SetUp()
        RefreshWht = RefreshWhat.ReDraw
        If Not IsNothing(FormCattleGroups) Then
            If RefreshWht > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = RefreshWht
        End If
        RefreshWht = RefreshWhat.ReDraw
        If Not IsNothing(FormSimulation) Then
            If RefreshWht > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = RefreshWht
        End If
    End Sub

#End Region

End Class
