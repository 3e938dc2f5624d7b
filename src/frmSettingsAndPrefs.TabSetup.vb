' Loads the settings form's tabs from My.Settings and saves the user's changes back through
' Edit_Setting. Each SetUp routine sets Setting_Up to True while it fills controls, and the change
' handlers do nothing while it is True, so loading values does not write them back. The user info
' grid saves a cell's old value in UI_holdVal when editing starts, checks the new value with
' UI_Input_Check when editing ends, and restores the old value if the check fails. Recipe display
' changes raise FormRecipe.RefreshWht to at least ReLoad, and font and colour changes call
' SetRelatedFormsRefreshStatus with ReDraw. The decimal format combos and the two index/pattern
' mapping functions share one seven-entry order.
Imports FarPoint.Win.Spread

Imports System.Globalization
Imports System.Text
Imports System.Windows.Forms
Imports JALNENEX.Feedlot.modComboBoxes

Partial Public Class frmSettingsAndPrefs
    Inherits Form

    ''' <summary>
    ''' Counts the data rows above the first "Last Row" marker in column 0 and pads the grid with
    ''' blank, locked rows until it has NumRowsToFit rows. Example: 5 data rows and a target of 12
    ''' cuts the sheet to 5 rows, raises it to 12, and fills rows 5 to 11 with " ". If there are
    ''' already enough rows, the row count is not changed.
    ''' </summary>
    Public Sub SetUp_UserInfo_Excess_Rows()
        'To make sure that there are enough rows (for the user to add a note and/or 
        '   for having duplicate rows to fix a small part of the reporting problem of a variable
        '   number of rows on a report)
        'Must have at least NumRowsToFit rows
        Dim NumRows_toFit As Integer = NumRowsToFit(Me.fpUserInfo)

        If Me.fpUserInfo.ActiveSheet.Rows.Count > 0 Then
            Dim NumRows As Integer = 0
            ' The count stops at the marker row. If there is no marker, NumRows equals the full
            ' row count.
            For r As Integer = 0 To Me.fpUserInfo.ActiveSheet.Rows.Count - 1
                If Trim(Me.fpUserInfo.ActiveSheet.Cells(r, 0).Text) <> "Last Row" Then
                    NumRows += 1
                Else
                    Exit For
                End If
            Next
            If NumRows < NumRows_toFit Then
                'not enough rows presently to fit the space
                Me.fpUserInfo.ActiveSheet.Rows.Count = NumRows
                Me.fpUserInfo.ActiveSheet.Rows.Count = NumRows_toFit
                For i As Integer = NumRows To NumRows_toFit - 1
                    ' A single space is written and the cell is locked, so the user cannot type
                    ' into the filler rows.
                    Me.fpUserInfo.ActiveSheet.Cells(i, 0).Text = " "
                    Me.fpUserInfo.ActiveSheet.Cells(i, 0).Locked = True
                Next
                ' A padded grid shows the vertical scrollbar at all times. A grid that already
                ' fills the space shows it only when needed.
                Me.fpUserInfo.VerticalScrollBarPolicy = ScrollBarPolicy.Always
            Else
                Me.fpUserInfo.VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
            End If
        Else
            ' An empty sheet is built entirely from filler rows, starting at row 0.
            Me.fpUserInfo.ActiveSheet.Rows.Count = 0
            Me.fpUserInfo.ActiveSheet.Rows.Count = NumRows_toFit
            For i As Integer = 0 To NumRows_toFit - 1
                Me.fpUserInfo.ActiveSheet.Cells(i, 0).Text = " "
                Me.fpUserInfo.ActiveSheet.Cells(i, 0).Locked = True
            Next
            Me.fpUserInfo.VerticalScrollBarPolicy = ScrollBarPolicy.Always
        End If
    End Sub

    ''' <summary>
    ''' cboUnits items are added in a fixed order, Metric at index 0 and English at index 1.
    ''' cboUnits_SelectedIndexChanged depends on this order when it saves the Metric flag.
    ''' </summary>
    Public Sub SetUp_Program_Settings()
        ' Setting_Up stays True until the end of this routine, so the SelectedIndex, Text and
        ' Checked assignments below do not trigger saves.
        Setting_Up = True
        With Me.cboUnits.Items
            .Clear()
            .Add(RM.GetString("Metric"))
            .Add(RM.GetString("English"))
        End With
        If My.Settings.Metric Then Me.cboUnits.SelectedIndex = 0 Else Me.cboUnits.SelectedIndex = 1
        Me.cboEnergyUnits.Text = My.Settings.EnergyUnits

        Me.txtCurrencyUnits.Text = My.Settings.CurrencyUnits
        Me.txtMinorCurrencyUnits.Text = My.Settings.MinorCurrencyUnits
        Me.chkShowCurrencySymbolInCell.Checked = My.Settings.ShowCurrencyUnitsInCell
        ' Only refills the four decimal combos. No entry in them is selected here.
        Format_Decimal_Formats()
        Me.chkShowDMJalnenex.Checked = My.Settings.Show_Recipes_Amt_DM
        Me.chkShowAFJalnenex.Checked = My.Settings.Show_Recipes_Amt_AF
        Me.chkShowDMPers.Checked = My.Settings.Show_Recipes_Per_DM
        Me.chkShowAFPers.Checked = My.Settings.Show_Recipes_Per_AF

        '''''Startup Forms'''''''''''''
        With Me.cboDefaultOpeningScreen.Items
            ' Default_Opening_Screen is stored as an index into this list, so reordering the items
            ' changes which screen a saved value opens.
            .Clear()
            .Add(RM.GetString("None"))
            .Add(RM.GetString("Feedlot"))
            .Add(RM.GetString("Economic Template"))
            .Add(RM.GetString("Environmental Template"))
            .Add(RM.GetString("Feeds"))
            .Add(RM.GetString("Recipes"))
            .Add(RM.GetString("Cattle Groups"))
            .Add(RM.GetString("Simulations"))
            .Add(RM.GetString("Day Steps"))
        End With
        ' The saved value is used directly as SelectedIndex, so it must lie between 0 and 8. The
        ' ComboBox throws an ArgumentOutOfRangeException for any other value.
        Me.cboDefaultOpeningScreen.SelectedIndex = My.Settings.Default_Opening_Screen

        '''''Program Folder'''''''''''''''''''''''''''
        Me.lblJALNENEXFolder.Text = My.Settings.JALNENEX_Feedlot_FolderPath

        Setting_Up = False
    End Sub

    ''' <summary>
    ''' Fills each of the four combos with zero formatted to 0 through 6 decimal places, so an
    ''' entry's position equals its number of decimals. Get_Decimal_Format_Index and
    ''' Get_Decimal_Format use the same order. Format uses the current culture, so the separator
    ''' shown may be a comma, e.g. "0,00".
    ''' </summary>
    Public Sub Format_Decimal_Formats()
        Dim Format_Info As New NumberFormatInfo
        Me.cboForageDecFormat.Items.Clear()
        Me.cboConcDecFormat.Items.Clear()
        Me.cboMinDecFormat.Items.Clear()
        Me.cboCompDecFormat.Items.Clear()

        Me.cboForageDecFormat.Items.Add(Format(0, "0"))
        Me.cboForageDecFormat.Items.Add(Format(0, "0.0"))
        Me.cboForageDecFormat.Items.Add(Format(0, "0.00"))
        Me.cboForageDecFormat.Items.Add(Format(0, "0.000"))
        Me.cboForageDecFormat.Items.Add(Format(0, "0.0000"))
        Me.cboForageDecFormat.Items.Add(Format(0, "0.00000"))
        Me.cboForageDecFormat.Items.Add(Format(0, "0.000000"))

        Me.cboConcDecFormat.Items.Add(Format(0, "0"))
        Me.cboConcDecFormat.Items.Add(Format(0, "0.0"))
        Me.cboConcDecFormat.Items.Add(Format(0, "0.00"))
        Me.cboConcDecFormat.Items.Add(Format(0, "0.000"))
        Me.cboConcDecFormat.Items.Add(Format(0, "0.0000"))
        Me.cboConcDecFormat.Items.Add(Format(0, "0.00000"))
        Me.cboConcDecFormat.Items.Add(Format(0, "0.000000"))

        Me.cboMinDecFormat.Items.Add(Format(0, "0"))
        Me.cboMinDecFormat.Items.Add(Format(0, "0.0"))
        Me.cboMinDecFormat.Items.Add(Format(0, "0.00"))
        Me.cboMinDecFormat.Items.Add(Format(0, "0.000"))
        Me.cboMinDecFormat.Items.Add(Format(0, "0.0000"))
        Me.cboMinDecFormat.Items.Add(Format(0, "0.00000"))
        Me.cboMinDecFormat.Items.Add(Format(0, "0.000000"))

        Me.cboCompDecFormat.Items.Add(Format(0, "0"))
        Me.cboCompDecFormat.Items.Add(Format(0, "0.0"))
        Me.cboCompDecFormat.Items.Add(Format(0, "0.00"))
        Me.cboCompDecFormat.Items.Add(Format(0, "0.000"))
        Me.cboCompDecFormat.Items.Add(Format(0, "0.0000"))
        Me.cboCompDecFormat.Items.Add(Format(0, "0.00000"))
        Me.cboCompDecFormat.Items.Add(Format(0, "0.000000"))
    End Sub

    ''' <summary>
    ''' Converts a format pattern to its combo index, e.g. "0.0000" gives 4. Any pattern not in the
    ''' list, such as "#.##", falls back to 0.
    ''' </summary>
    Public Function Get_Decimal_Format_Index(DecimalStr As String) As Integer
        Select Case DecimalStr
            Case "0" : Return 0
            Case "0.0" : Return 1
            Case "0.00" : Return 2
            Case "0.000" : Return 3
            Case "0.0000" : Return 4
            Case "0.00000" : Return 5
            Case "0.000000" : Return 6
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>
    ''' The inverse of Get_Decimal_Format_Index, e.g. 3 gives "0.000". Any index outside 0 to 6
    ''' gives "0", so converting a pattern to an index and back returns the same pattern only for
    ''' the seven listed patterns.
    ''' </summary>
    Public Function Get_Decimal_Format(Decimal_Index As Integer) As String
        Select Case Decimal_Index
            Case 0 : Return "0"
            Case 1 : Return "0.0"
            Case 2 : Return "0.00"
            Case 3 : Return "0.000"
            Case 4 : Return "0.0000"
            Case 5 : Return "0.00000"
            Case 6 : Return "0.000000"
            Case Else : Return "0"
        End Select
    End Function


    ''' <summary>
    ''' Each font box shows the font in its own face, with a caption made of the name, " - ", the
    ''' size and the localized "pt" suffix. The row colour panels show the saved odd and even
    ''' colours.
    ''' </summary>
    Public Sub SetUp_Fonts_and_Colors()
        Setting_Up = True
        Me.txtProgramFont.Font = My.Settings.ProgramFont
        Me.txtProgramFont.Text = My.Settings.ProgramFont.Name & " - " & My.Settings.ProgramFont.Size & RM.GetString("pt")
        Me.txtProgramFontEmphatic.Font = My.Settings.ProgramFontEmphatic
        Me.txtProgramFontEmphatic.Text = My.Settings.ProgramFontEmphatic.Name & " - " & My.Settings.ProgramFontEmphatic.Size & RM.GetString("pt")
        Me.panOddRowColor.BackColor = My.Settings.OddRowColor
        Me.panEvenRowColor.BackColor = My.Settings.EvenRowColor
        Setting_Up = False
    End Sub
    Public Sub SetUp_Recipes_Settings()
        Setting_Up = True
        ' Fills ComboDefinedBy and selects the saved RecipeDefinedBy value. Setting_Up is raised
        ' around the call so that selecting the value does not trigger a save.
        PopulateRecipeDefinedByCombo(Me.ComboDefinedBy, My.Settings.RecipeDefinedBy)
        Setting_Up = False
    End Sub

    Public Sub SetUp_Advanced_Settings_Tab()
        Setting_Up = True
        Me.lblLanguage.Text = RM.GetString("Language")
        Me.chkUseRegionalSettings.Text = RM.GetString("Select Language Based on Windows Regional Settings")
        ' The language combo is cleared and rebuilt from Get_Available_Languages each time the tab
        ' is set up. An empty list leaves the combo with no items.
        Dim Language_List As List(Of String) = Get_Available_Languages()
        Me.cboLanguage.Items.Clear()
        If Language_List.Count > 0 Then
            For i As Integer = 0 To Language_List.Count - 1
                Me.cboLanguage.Items.Add(Language_List(i))
            Next
        End If
        ' While regional settings are in use, the language combo is disabled and the language
        ' cannot be picked by hand.
        If My.Settings.UseRegionalSettings Then
            Me.chkUseRegionalSettings.Checked = True
            Me.cboLanguage.Enabled = False
        Else
            Me.cboLanguage.Enabled = True
        End If
        ' The displayed language is the resource string looked up for CultureNeutralVal of the
        ' saved Language setting, not the saved value itself.
        Me.cboLanguage.Text = RM.GetString(CultureNeutralVal(My.Settings.Language))
        Setting_Up = False
    End Sub

    ''' <summary>
    ''' The title font is 1.25 times the program font size and the subtitle font is 1.1 times, both
    ''' underlined. For example, a 8pt program font gives a 10pt title and an 8.8pt subtitle.
    ''' </summary>
    Public Sub SetUp_Calculation_Settings()
        Dim FntSize1 As Single = My.Settings.ProgramFont.Size * 1.25
        Dim FntSize2 As Single = My.Settings.ProgramFont.Size * 1.1
        Dim fntTitle As New Font(My.Settings.ProgramFont.Name, FntSize1, FontStyle.Underline)
        Dim fntSubTitle As New Font(My.Settings.ProgramFont.Name, FntSize2, FontStyle.Underline)

        Setting_Up = True
        Me.lblCalculationSettings.Text = RM.GetString("Calculation Settings")
        Me.lblCalculationSettings.Font = fntTitle
        Me.grpEnvTempImportSettings.Text = RM.GetString("Environmental Template Import Settings")
        Me.grpEnvTempImportSettings.Font = fntSubTitle
        Me.lblEnvTempImportSettingExplanation.Text = RM.GetString("How do you want to import the Environmental Template values into the Periods of a Cattle Group?")
        Me.lblEnvTempImportSettingExplanation.Font = My.Settings.ProgramFont
        Me.radImportEnvByWtdAvg.Text = RM.GetString("Import as Stair Step")
        Me.radImportEnvByWtdAvg.Font = My.Settings.ProgramFont
        Me.radImportEnvByLinearInterp.Text = RM.GetString("Import as Straight Line")
        Me.radImportEnvByLinearInterp.Font = My.Settings.ProgramFont

        ' A saved method of 0 selects the "Stair Step" option. Any other value selects "Straight
        ' Line".
        If My.Settings.EnvTemplateImportMthd = 0 Then
            Me.radImportEnvByWtdAvg.Checked = True
        Else
            Me.radImportEnvByLinearInterp.Checked = True
        End If

        Setting_Up = False
    End Sub

    Private Sub btnSetUserID_Click(sender As Object, e As EventArgs) Handles btnSetUserID.Click
        Dim HoldUserID As String = My.Settings.UserID
        ' SetUserID is called with an empty string, and the text box then shows whatever UserID
        ' setting that call leaves behind.
        SetUserID("")
        Me.txtUserID.Text = My.Settings.UserID
        ' Any exception thrown while updating the main form's visibilities is discarded, so the
        ' click still finishes.
        Try
            FormMain.SetJALNENEXUserVisibilities()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After the company ID dialog runs, the button caption reads "Set Company ID" when no ID
    ''' remains and "Reset Company ID" otherwise. The logo and the user and company settings are
    ''' then reloaded.
    ''' </summary>
    Private Sub btnSetSecondaryCompanyID_Click(sender As Object, e As EventArgs) Handles btnSetSecondaryCompanyID.Click
        SetRemoveCompanyID(False)
        Me.txtSecondaryCompanyID.Text = SecondaryCompanyID
        If SecondaryCompanyID = "" Then
            Me.btnSetSecondaryCompanyID.Text = RM.GetString("Set Company ID")
        Else
            Me.btnSetSecondaryCompanyID.Text = RM.GetString("Reset Company ID")
        End If
        Me.picSecondaryCompanyLogo.Image = SecondaryProgramLogo
        SetUp_User_and_Company_Settings()
    End Sub

    Private Sub btnSetAccessCompanyID_Click(sender As Object, e As EventArgs) Handles btnSetAccessCompanyID.Click
    End Sub

    Private Sub fpUserInfo_EditModeOn(sender As Object, e As EventArgs) Handles fpUserInfo.EditModeOn
        ' Keeps the cell's value from before the edit, so that EditModeOff can put it back if the
        ' new value is rejected.
        UI_holdVal = Me.fpUserInfo.ActiveSheet.ActiveCell.Value
    End Sub
    Private Sub fpUserInfo_EditModeOff(sender As Object, e As EventArgs) Handles fpUserInfo.EditModeOff
        Dim CheckResult As String = "OK"
        ' When the current screen is not "Settings", the edit is not checked or saved and the held
        ' value is cleared.
        If curScreen <> "Settings" Then
            UI_holdVal = Nothing
            Exit Sub
        End If

        CheckResult = UI_Input_Check(Me.fpUserInfo.ActiveSheet.ActiveCell)
        ' "EXIT" and "CANCEL" restore the old value without a message. Any other result other than
        ' "OK" is treated as an error text: the old value is restored and the text is shown to the
        ' user.
        If CheckResult <> "OK" Then
            If CheckResult = "EXIT" Or CheckResult = "CANCEL" Then
                Me.fpUserInfo.ActiveSheet.ActiveCell.Value = UI_holdVal
            Else
                Me.fpUserInfo.ActiveSheet.ActiveCell.Value = UI_holdVal
                MsgBox(CheckResult, MsgBoxStyle.Information, RM.GetString("Invalid Entry"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' The row's Tag names the setting being edited. An unchanged value returns "OK" without
    ''' saving. A value containing a single or double quotation mark is refused with a message.
    ''' Otherwise the value is saved through Edit_Setting.
    ''' </summary>
    Private Function UI_Input_Check(ByVal UIcell As Cell) As String
        Dim SettingName As String = fpUserInfo.Sheets(0).Rows(UIcell.Row.Index).Tag
        Dim NewVal As String = UIcell.Value
        Dim EditResult As String = ""
        If NewVal = CStr(UI_holdVal) Then Return "OK"
        If Not IsNothing(NewVal) Then
            If NewVal.Contains("'") Or NewVal.Contains(Chr(34)) Then Return (RM.GetString("Entry cannot contain quotation marks.") & "  " & RM.GetString("Please try again."))
        End If
        ' Every listed tag maps to itself except "Last Row". Any tag not listed is passed on
        ' unchanged.
        Select Case SettingName
            Case "User Name" : SettingName = "User Name"
            Case "Address" : SettingName = "Address"
            Case "Address-2" : SettingName = "Address-2"
            Case "City" : SettingName = "City"
            Case "State" : SettingName = "State"
            Case "Zip" : SettingName = "Zip"
            Case "Country" : SettingName = "Country"
            Case "Phone" : SettingName = "Phone"
            Case "Fax" : SettingName = "Fax"
            Case "E-Mail" : SettingName = "E-Mail"
            Case "Company Name" : SettingName = "Company Name"
            Case "Company Phone" : SettingName = "Company Phone"
            ' The row tagged "Last Row" holds the company fax number, so its edits are saved under
            ' "Company Fax".
            Case "Last Row" : SettingName = "Company Fax"
        End Select

        Try
            Edit_Setting(SettingName, NewVal)
        Catch ex As Exception
            ' The exception's message becomes the error text that EditModeOff shows in a message
            ' box.
            Return ex.Message
        End Try

        Return "OK"
    End Function

    Private Sub cboUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUnits.SelectedIndexChanged
        If Setting_Up = True Then Exit Sub
        ' Index 0 is Metric, which follows the item order set in SetUp_Program_Settings.
        If Me.cboUnits.SelectedIndex = 0 Then
            Edit_Setting("Metric", True)
        Else
            Edit_Setting("Metric", False)
        End If
        If Not FormSettings Is Nothing Then FormSettings.BringToFront()
    End Sub

    Private Sub cboEnergyUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEnergyUnits.SelectedIndexChanged
        If Setting_Up = False Then
            Edit_Setting("EnergyUnits", Me.cboEnergyUnits.Text)
        End If
    End Sub

    Private Sub txtCurrencyUnits_TextChanged(sender As Object, e As EventArgs) Handles txtCurrencyUnits.TextChanged
        If Setting_Up = False Then
            ' Text that is empty or only spaces is not saved, and the previous value stays in
            ' place. A save happens on every keystroke.
            If Trim(Me.txtCurrencyUnits.Text).Length > 0 Then
                Edit_Setting("CurrencyUnits", Trim(Me.txtCurrencyUnits.Text))
                CurrencySymbol = My.Settings.CurrencyUnits
                ' Refreshes the shared currency values from the saved setting. For example, "$"
                ' gives a CurrencySymbol of "$" and CurrencyUnits of "($)". FeedPriceCT's symbol
                ' is updated too when it exists.
                CurrencyUnits = "(" & My.Settings.CurrencyUnits & ")"
                If Not IsNothing(FeedPriceCT) Then FeedPriceCT.CurrencySymbol = My.Settings.CurrencyUnits
            End If
        End If
    End Sub
    Private Sub txtMinorCurrencyUnits_TextChanged(sender As Object, e As EventArgs) Handles txtMinorCurrencyUnits.TextChanged
        If Setting_Up = False Then
            ' Uses the same rule as the main currency text: blank text is not saved.
            If Trim(Me.txtMinorCurrencyUnits.Text).Length > 0 Then
                Edit_Setting("MinorCurrencyUnits", Trim(Me.txtMinorCurrencyUnits.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' At least one of the dry matter and as-fed amount options stays checked. Unchecking this box
    ''' while the as-fed box is also unchecked checks the as-fed box again, which runs that box's
    ''' handler and saves it.
    ''' </summary>
    Private Sub chkShowDMJalnenex_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowDMJalnenex.CheckedChanged
        If Setting_Up = False Then
            Edit_Setting("Show_Recipes_Amt_DM", Me.chkShowDMJalnenex.Checked)
            If Me.chkShowDMJalnenex.Checked = False Then
                If chkShowAFJalnenex.Checked = False Then Me.chkShowAFJalnenex.Checked = True
            End If
            Dim NewRefreshWhat As RefreshWhat = RefreshWhat.ReLoad
            If Not IsNothing(FormRecipe) Then
                ' RefreshWht is only raised, never lowered, so a larger refresh level that is
                ' already pending on the recipe form is kept.
                If CInt(NewRefreshWhat) > FormRecipe.RefreshWht Then
                    FormRecipe.RefreshWht = CInt(NewRefreshWhat)
                End If
            End If
        End If

    End Sub

    Private Sub chkShowAFJalnenex_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowAFJalnenex.CheckedChanged
        If Setting_Up = False Then
            Edit_Setting("Show_Recipes_Amt_AF", Me.chkShowAFJalnenex.Checked)
            ' Mirrors the dry matter handler. Unchecking as-fed while dry matter is unchecked
            ' checks dry matter again.
            If Me.chkShowAFJalnenex.Checked = False Then
                If chkShowDMJalnenex.Checked = False Then Me.chkShowDMJalnenex.Checked = True
            End If
            Dim NewRefreshWhat As RefreshWhat = RefreshWhat.ReLoad
            If Not IsNothing(FormRecipe) Then
                If CInt(NewRefreshWhat) > FormRecipe.RefreshWht Then
                    FormRecipe.RefreshWht = CInt(NewRefreshWhat)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike the amount options, the percentage options have no pairing rule, so both can be
    ''' unchecked together.
    ''' </summary>
    Private Sub chkShowDMPers_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowDMPers.CheckedChanged
        If Setting_Up = False Then
            Edit_Setting("Show_Recipes_Per_DM", Me.chkShowDMPers.Checked)
            Dim NewRefreshWhat As RefreshWhat = RefreshWhat.ReLoad
            If Not IsNothing(FormRecipe) Then
                If CInt(NewRefreshWhat) > FormRecipe.RefreshWht Then
                    FormRecipe.RefreshWht = CInt(NewRefreshWhat)
                End If
            End If
        End If

    End Sub

    Private Sub chkShowAFPers_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowAFPers.CheckedChanged
        If Setting_Up = False Then
            ' Saves the option and raises the recipe form's pending refresh to ReLoad, in the same
            ' way as the other recipe display options.
            Edit_Setting("Show_Recipes_Per_AF", Me.chkShowAFPers.Checked)
            Dim NewRefreshWhat As RefreshWhat = RefreshWhat.ReLoad
            If Not IsNothing(FormRecipe) Then
                If CInt(NewRefreshWhat) > FormRecipe.RefreshWht Then
                    FormRecipe.RefreshWht = CInt(NewRefreshWhat)
                End If
            End If
        End If
    End Sub

    Private Sub btnProgramFont_Click(sender As Object, e As EventArgs) Handles btnProgramFont.Click
        ' The dialog opens on the current font. Cancelling changes nothing. Choosing OK saves the
        ' font, updates the preview box and marks related forms for a redraw.
        Me.FontDialog.Font = My.Settings.ProgramFont
        If Me.FontDialog.ShowDialog() = DialogResult.OK Then
            Edit_Setting("ProgramFont", Me.FontDialog.Font)
            Me.txtProgramFont.Font = My.Settings.ProgramFont
            Me.txtProgramFont.Text = My.Settings.ProgramFont.Name & " - " & My.Settings.ProgramFont.Size & RM.GetString("pt")
            SetRelatedFormsRefreshStatus(RefreshWhat.ReDraw)
        End If
    End Sub

    Private Sub btnProgramFontEmphatic_Click(sender As Object, e As EventArgs) Handles btnProgramFontEmphatic.Click
        ' Follows the same flow as the program font, but for the emphatic font.
        Me.FontDialog.Font = My.Settings.ProgramFontEmphatic
        If Me.FontDialog.ShowDialog() = DialogResult.OK Then
            Edit_Setting("ProgramFontEmphatic", Me.FontDialog.Font)
            Me.txtProgramFontEmphatic.Font = My.Settings.ProgramFontEmphatic
            Me.txtProgramFontEmphatic.Text = My.Settings.ProgramFontEmphatic.Name & " - " & My.Settings.ProgramFontEmphatic.Size & RM.GetString("pt")
            SetRelatedFormsRefreshStatus(RefreshWhat.ReDraw)
        End If
    End Sub

    Private Sub btnOddRowColor_Click(sender As Object, e As EventArgs) Handles btnOddRowColor.Click
        ' The colour dialog opens on the saved colour. The new colour is saved and shown only when
        ' the user confirms with OK, and related forms are then marked for a redraw.
        Me.ColorDialog.Color = My.Settings.OddRowColor
        If Me.ColorDialog.ShowDialog() = DialogResult.OK Then
            Edit_Setting("OddRowColor", Me.ColorDialog.Color)
            Me.panOddRowColor.BackColor = My.Settings.OddRowColor
            SetRelatedFormsRefreshStatus(RefreshWhat.ReDraw)
        End If
    End Sub

    Private Sub btnEvenRowColor_Click(sender As Object, e As EventArgs) Handles btnEvenRowColor.Click
        ' Follows the same flow as the odd row colour, but for even rows.
        Me.ColorDialog.Color = My.Settings.EvenRowColor
        If Me.ColorDialog.ShowDialog() = DialogResult.OK Then
            Edit_Setting("EvenRowColor", Me.ColorDialog.Color)
            Me.panEvenRowColor.BackColor = My.Settings.EvenRowColor
            SetRelatedFormsRefreshStatus(RefreshWhat.ReDraw)
        End If
    End Sub

End Class
