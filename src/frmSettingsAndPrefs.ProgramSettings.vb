' Event handlers for the settings dialog's tabs: row and cell indicator colours, opening screen,
' zoom, report text, regional settings and language, the program data folder and its backup, the
' active tab, the recipe definition basis, the feed import envelope method and row height. Most
' handlers first test Setting_Up, so filling the controls during setup does not write settings
' back. A handler stores its value either through Edit_Setting or by assigning My.Settings and
' calling Save. Some then flag other open forms to redraw or reload. The folder handlers share the
' FolderBrowser dialog and copy directories with My.Computer.FileSystem.CopyDirectory.
Imports JALNENEX.Feedlot.modEnums
Imports System.ComponentModel
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.IO

Imports JALNENEX.Feedlot.modMain
Imports JALNENEX.Feedlot.mod_RegionalSettingsCode

Partial Public Class frmSettingsAndPrefs
    Inherits Form

#Region "Fonts And Colors"
    ''' <summary>
    ''' Writes the default row colours to My.Settings and saves them, then also passes them through
    ''' Edit_Setting, so both storage paths hold the same defaults. The sample panels read back from
    ''' My.Settings, and related forms are flagged to redraw rather than reload.
    ''' </summary>
    Private Sub btnRowColorsDefaults_Click(sender As Object, e As EventArgs) Handles btnRowColorsDefaults.Click
        My.Settings.OddRowColor = Color.AliceBlue
        My.Settings.EvenRowColor = Color.White
        My.Settings.Save()

        Edit_Setting("OddRowColor", Color.AliceBlue)
        Edit_Setting("EvenRowColor", Color.White)

        panOddRowColor.BackColor = My.Settings.OddRowColor
        panEvenRowColor.BackColor = My.Settings.EvenRowColor

        SetRelatedFormsRefreshStatus(RefreshWhat.ReDraw)
    End Sub
    ''' <summary>
    ''' The colour dialog opens on the current error colour. Only OK stores the new colour, updates
    ''' the sample panel from My.Settings and flags related forms to redraw; Cancel changes nothing.
    ''' </summary>
    Private Sub btnErrorBackColor_Click(sender As Object, e As EventArgs) Handles btnErrorBackColor.Click
        ColorDialog.Color = My.Settings.CellErrorBackColor

        If ColorDialog.ShowDialog() = DialogResult.OK Then
            Edit_Setting("CellErrorBackColor", ColorDialog.Color)

            panErrorBackColor.BackColor = My.Settings.CellErrorBackColor

            SetRelatedFormsRefreshStatus(RefreshWhat.ReDraw)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the error colour button, but for the colour that marks valid cells.
    ''' </summary>
    Private Sub btnValidBackColor_Click(sender As Object, e As EventArgs) Handles btnValidBackColor.Click
        ColorDialog.Color = My.Settings.CellValidBackColor

        If ColorDialog.ShowDialog() = DialogResult.OK Then
            Edit_Setting("CellValidBackColor", ColorDialog.Color)

            panValidBackColor.BackColor = My.Settings.CellValidBackColor

            SetRelatedFormsRefreshStatus(RefreshWhat.ReDraw)
        End If
    End Sub

    ''' <summary>
    ''' Restores both indicator colours (pink for errors, green for valid), saving through
    ''' My.Settings and Edit_Setting, then refreshes the sample panels and flags related forms to
    ''' redraw.
    ''' </summary>
    Private Sub btnDefaultIndicatorCellBackColors_Click(sender As Object, e As EventArgs) Handles btnDefaultIndicatorCellBackColors.Click
        My.Settings.CellErrorBackColor = Color.LightPink
        My.Settings.CellValidBackColor = Color.LightGreen
        My.Settings.Save()

        Edit_Setting("CellErrorBackColor", Color.LightPink)
        Edit_Setting("CellValidBackColor", Color.LightGreen)

        panErrorBackColor.BackColor = My.Settings.CellErrorBackColor
        panValidBackColor.BackColor = My.Settings.CellValidBackColor

        SetRelatedFormsRefreshStatus(RefreshWhat.ReDraw)
    End Sub

#End Region ' Fonts And Colors

#Region "Program Settings"
    ' General Tab
    Private Sub cboDefaultOpeningScreen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDefaultOpeningScreen.SelectedIndexChanged
        ' Stores the combo's SelectedIndex, not its text, so the saved value depends on the order
        ' of items in the list.
        If Not Setting_Up Then
            My.Settings.Default_Opening_Screen = cboDefaultOpeningScreen.SelectedIndex
            My.Settings.Save()
        End If
    End Sub        ' 26 Feb 2014

    Private Sub cboZoom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboZoom.SelectedIndexChanged
        ' The zoom text is expected to end in one suffix character. For example, "150%" loses its
        ' last character to give "150", and CInt stores 150 as DefaultZoom.
        Dim cbStr As String = cboZoom.Text

        If Not Setting_Up Then Edit_Setting("DefaultZoom", CInt(cbStr.Remove(cbStr.Length - 1, 1)))
    End Sub

    ' Reports Tab
    Private Sub cboHeader_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHeader.SelectedIndexChanged
        ' Both SelectedIndexChanged and TextChanged write ReportHeader, so picking an item and
        ' typing free text are both stored; typing writes once per keystroke.
        If Not Setting_Up Then Edit_Setting("ReportHeader", cboHeader.Text)
    End Sub

    Private Sub cboHeader_TextChanged(sender As Object, e As EventArgs) Handles cboHeader.TextChanged
        If Not Setting_Up Then Edit_Setting("ReportHeader", cboHeader.Text)
    End Sub

    Private Sub cboFooter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFooter.SelectedIndexChanged
        ' Mirrors the header handlers: a picked item or typed text for the footer is written to
        ' ReportFooter.
        If Not Setting_Up Then Edit_Setting("ReportFooter", cboFooter.Text)
    End Sub

    Private Sub cboFooter_TextChanged(sender As Object, e As EventArgs) Handles cboFooter.TextChanged
        If Not Setting_Up Then Edit_Setting("ReportFooter", cboFooter.Text)
    End Sub

    Private Sub chkUseDisclaimer_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseDisclaimer.CheckedChanged
        ' Each checkbox and text box below writes its current value straight to its named setting
        ' unless the form is still being set up.
        If Not Setting_Up Then Edit_Setting("UseDisclaimer", chkUseDisclaimer.Checked)
    End Sub

    Private Sub txtCustomReportTags_TextChanged(sender As Object, e As EventArgs) Handles txtCustomReportTags.TextChanged
        If Not Setting_Up Then Edit_Setting("CustomReportTags", txtCustomReportTags.Text)
    End Sub

    Private Sub chkShowRationResultsReportStatus_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowRationResultsReportStatus.CheckedChanged
        If Not Setting_Up Then Edit_Setting("ShowRationResultsReportStatus", chkShowRationResultsReportStatus.Checked)
    End Sub

    Private Sub chkRationGrid_ShowCostPerHead_CheckedChanged(sender As Object, e As EventArgs) Handles chkRationGrid_ShowCostPerHead.CheckedChanged
        If Not Setting_Up Then Edit_Setting("ShowRationCostPerHead", chkRationGrid_ShowCostPerHead.Checked)

    End Sub

    ' Regional Settings Tab
    Private Sub chkUseRegionalSettings_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseRegionalSettings.CheckedChanged
        ' Saves the regional flag first so SetRegionalData works from the new value. The language
        ' box is then refilled from the saved Language setting and disabled while regional
        ' settings are on. The main menus, toolbars and this form are then rebuilt so their text
        ' matches.
        If Not Setting_Up Then
            My.Settings.UseRegionalSettings = chkUseRegionalSettings.Checked
            My.Settings.Save()
            SetRegionalData()
            cboLanguage.Text = My.Settings.Language

            If My.Settings.UseRegionalSettings = True Then
                cboLanguage.Enabled = False
            Else
                cboLanguage.Enabled = True
            End If

            ' so Toolbars Update correctly
            FormMain.Setup_Menus_and_Toolbars()
            SetUp()

        End If   ' If Not Setting_Up
    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLanguage.SelectedIndexChanged

        If Not Setting_Up Then       ' make sure it is not triggered during the Setup
            ' Saves the language as the string form of CultureNeutralVal applied to the chosen
            ' text. Regional data, the main menus and toolbars, and this form are then rebuilt, in
            ' the same order as the regional checkbox handler.
            My.Settings.Language = CStr(CultureNeutralVal(cboLanguage.Text))
            My.Settings.Save()
            SetRegionalData()

            ' so Toolbars Update correctly
            FormMain.Setup_Menus_and_Toolbars()
            SetUp()

        End If   ' If Not Setting_Up

    End Sub

    ' Files And Backup Tab
    Private Sub btnSet_JALNENEX_Pro_Folder_Click(sender As Object, e As EventArgs) Handles btn_Set_JALNENEX_Pro_Folder.Click
        ' Changes where the program's data folder lives. The saved path is the parent folder, and
        ' the program folder is that path plus "\" plus ProgramNameMedium. OldFeedlotPath keeps
        ' the current value so it can be restored and copied from.
        Dim resp As MsgBoxResult
        Dim msg As String = ""
        Dim OldFeedlotPath As String = My.Settings.JALNENEX_Feedlot_FolderPath
        Dim NewFeedlotPath As String = My.Settings.JALNENEX_Feedlot_FolderPath
        Dim FolderMoved As Boolean = False
        Dim PathHasJALNENEX As Boolean = False

        ' The hint tells the user to pick the parent folder, because the program appends its own
        ' subfolder to whatever path is chosen.
        Dim foldermsg As String = RM.GetString("When setting the") + " " + ProgramNameShort + " " + RM.GetString("folder location, please understand that the program will create a sub folder named") + " '" + ProgramNameMedium + "' " + RM.GetString("underneath the folder you choose.") + vbCrLf + vbCrLf + RM.GetString("For example, if you select the 'Documents' folder, the program will create the sub folder 'Documents\") + ProgramNameMedium + "' " + RM.GetString("for you.")

        Dim hintResult As DialogResult = MessageBox.Show(foldermsg, RM.GetString("Folder Selection Hint"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        With FolderBrowser
            .Description = RM.GetString("Select Location of") + " " + ProgramNameMedium + " " + RM.GetString("Folder")
            .ShowNewFolderButton = True
            .RootFolder = Environment.SpecialFolder.MyComputer
            ' Opens the browser on the parent of the current folder. For example, "D:\Data\" +
            ' ProgramNameMedium becomes "D:\Data". Replace removes every occurrence of the
            ' segment, not only a trailing one.
            If NewFeedlotPath.Contains("\" + ProgramNameMedium) Then
                NewFeedlotPath = NewFeedlotPath.Replace("\" + ProgramNameMedium, "")
            End If
            .SelectedPath = NewFeedlotPath
        End With

        If FolderBrowser.ShowDialog() = DialogResult.OK Then
            ' If the folder user chose has ProgramNameMedium at the end, then the user perhaps has chosen the old folder path 
            ' in error. Error Check this.
            If FolderBrowser.SelectedPath.Contains(ProgramNameMedium) Then
                Dim tmp As String = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Trim(FolderBrowser.SelectedPath), Len(ProgramNameMedium))
                If tmp = ProgramNameMedium Then
                    PathHasJALNENEX = True
                Else
                    msg = RM.GetString("The folder you select should be the one that contains the folder:") + vbCrLf + vbCrLf + _
                        ControlChars.Tab + "'" + ProgramNameMedium + "'" + vbCrLf + vbCrLf + _
                        RM.GetString("It should not BE that folder or be inside of that folder.") + vbCrLf + vbCrLf + vbCrLf + _
                        RM.GetString("Please try again or contact JALNENEX if you have any questions.")
                    MsgBox(msg, vbInformation, RM.GetString("Invalid Folder Selection"))
                    Exit Sub
                End If
            End If

            ' At this point we believe the folder selected is appropriate.
            ' move ahead normally.

            msg = RM.GetString("Are you sure you want to set the location of the folder to") + ":" + vbCrLf + vbCrLf + _
                ControlChars.Tab + FolderBrowser.SelectedPath
            ' Answering No here leaves every setting unchanged. Answering Yes strips a trailing
            ' program folder name and builds the full target folder path.
            resp = MsgBox(msg, vbYesNo + vbInformation, RM.GetString("Confirm Folder Move"))
            If resp = vbYes Then
                If PathHasJALNENEX = True Then
                    FolderBrowser.SelectedPath = FolderBrowser.SelectedPath.Replace("\" + ProgramNameMedium, "")
                End If
                Dim FeedlotExists As Boolean
                Dim JALNENEXFolderPath As String = FolderBrowser.SelectedPath + "\" + ProgramNameMedium
                ' When the target has no program folder yet, the user may copy the old folder
                ' there. A failed copy only shows a message, resets the cursors and falls through,
                ' so the new location is still saved.
                FeedlotExists = My.Computer.FileSystem.DirectoryExists(JALNENEXFolderPath)
                If FeedlotExists = False Then
                    msg = RM.GetString("There is currently no") + " " + ProgramNameMedium + " " + RM.GetString("folder present in the selected location.") + vbCrLf + vbCrLf + _
                    RM.GetString("Would you like to try to copy your current") + " " + ProgramNameShort + " " + RM.GetString("folder there first?") + vbCrLf + vbCrLf + _
                    RM.GetString("If you select Yes, the program will attempt to copy your") + " " + ProgramNameMedium + " " + RM.GetString("folder for you.") + vbCrLf + vbCrLf + _
                    RM.GetString("If you Select No, the program will create the necessary folders for you, but they will be empty.")
                    resp = MsgBox(msg, vbYesNo, RM.GetString("Copy Current") + " " + ProgramNameShort + " " + RM.GetString("Folder?"))

                    If resp = vbYes Then
                        Try
                            Application.UseWaitCursor = True
                            ' The wait cursor is cleared on both the success path and in the Catch
                            ' block, so a failed copy does not leave it showing.
                            Me.Cursor = Cursors.WaitCursor
                            My.Computer.FileSystem.CopyDirectory(OldFeedlotPath, JALNENEXFolderPath)
                            Me.Cursor = Cursors.Default
                            Application.UseWaitCursor = False

                        Catch ex As Exception
                            Me.Cursor = Cursors.Default
                            Application.UseWaitCursor = False

                            msg = RM.GetString("The attempt to copy your current") + " " + ProgramNameMedium + " " + RM.GetString("folder has failed.") + vbCrLf + vbCrLf + _
                            RM.GetString("Default folders will be created instead.") + "  " + _
                            RM.GetString("You can manually copy the current") + " " + ProgramNameShort + " " + RM.GetString("folder to the New location on your own using Windows Explorer.")

                            MsgBox(msg, vbInformation, ProgramNameMedium + " " + RM.GetString("Folder Copy Failed"))
                        End Try

                    End If


                End If

                ' Set the setting. If there is an exception, restore the previous path immediatley.
                Try
                    ' The parent path is saved through Edit_Setting, and FolderMoved is set only
                    ' if that call does not throw. On an exception the old path is written back to
                    ' My.Settings and saved, and Set_Feedlot_Folder_Structure runs again for the
                    ' restored location.
                    Edit_Setting("JALNENEX_Feedlot_FolderPath", FolderBrowser.SelectedPath)
                    FolderMoved = True
                Catch ex As Exception
                    msg = RM.GetString("The following error occured while trying to move the") + " " + ProgramNameMedium + " " + RM.GetString("folder:") + vbCrLf + _
                        vbCrLf + ex.Message + vbCrLf + vbCrLf + _
                        RM.GetString("Thus, the folder move has been canceled.")
                    MsgBox(msg, vbCritical, RM.GetString("Error Moving") + " " + ProgramNameShort + " " + RM.GetString("Folder"))
                    ' restore old folder path because error encountered.
                    My.Settings.JALNENEX_Feedlot_FolderPath = OldFeedlotPath
                    My.Settings.Save()
                    Set_Feedlot_Folder_Structure()
                End Try

                ' The label reads the setting afterwards, so it shows either the new path or the
                ' restored one.
                lblJALNENEXFolder.Text = My.Settings.JALNENEX_Feedlot_FolderPath


            Else
                Exit Sub
            End If

            ' The confirmation message appears only when the setting was stored without an
            ' exception.
            If FolderMoved = True Then
                msg = RM.GetString("Your") + " " + ProgramNameMedium + " " + RM.GetString("folder location has been set to:") + vbCrLf + vbCrLf + _
                    ControlChars.Tab + My.Settings.JALNENEX_Feedlot_FolderPath
                MsgBox(msg, vbInformation, ProgramNameMedium + " " + RM.GetString("Folder Location Moved"))
            End If



        End If

    End Sub

    ''' <summary>
    ''' Copies the whole program folder to ProgramNameMedium under a backup parent folder. Only the
    ''' parent is remembered in JALNENEX_Feedlot_BackupPath, and only after a successful copy.
    ''' </summary>
    Private Sub btn_Backup_JALNENEX_Pro_Folder_Click(sender As Object, e As EventArgs) Handles btn_Backup_JALNENEX_Pro_Folder.Click
        Dim resp As MsgBoxResult
        Dim msg As String = ""
        Dim FeedlotFolderPath As String = My.Settings.JALNENEX_Feedlot_FolderPath
        Dim BackupPath As String = ""
        Dim BackupFolderPath As String
        Dim BackupSelected As Boolean = False
        Dim BackupExists As Boolean = False

        ' Check for Previous Backup Folder and give User chance to use it. ' 27 Jan 2015
        '============================================================================
        If My.Settings.JALNENEX_Feedlot_BackupPath <> "" Then
            Dim BackupFolder = My.Settings.JALNENEX_Feedlot_BackupPath + "\" + ProgramNameMedium
            Dim PrevBackupExists As Boolean = My.Computer.FileSystem.DirectoryExists(BackupFolder)

            If PrevBackupExists = True Then             ' there is a previous backup folder
                msg = RM.GetString("Your previous backup of the") + " " + ProgramNameMedium + " " + RM.GetString("folder was saved in the following location:") + vbCrLf + vbCrLf + _
                    "    " + My.Settings.JALNENEX_Feedlot_BackupPath + vbCrLf + vbCrLf + _
                    RM.GetString("Would you like to save it there again and overwrite the previous backup?")
                resp = MsgBox(msg, vbYesNo, RM.GetString("Overwrite Previous Backup?"))

                If resp = vbYes Then
                    BackupSelected = True
                Else
                    BackupSelected = False
                End If

            Else
                ' Ask if user wishes to Backup Folder in Old Path
                msg = RM.GetString("Your previous backup of the") + " " + ProgramNameMedium + " " + RM.GetString("folder was saved in the following location:") + vbCrLf + vbCrLf + _
                    "    " + My.Settings.JALNENEX_Feedlot_BackupPath + vbCrLf + vbCrLf + _
                    RM.GetString("Would you like to save it there again?")
                resp = MsgBox(msg, vbYesNo, RM.GetString("Backup In Previous Location?"))

                If resp = vbYes Then
                    BackupSelected = True

                Else
                    BackupSelected = False
                End If
            End If
        Else
            BackupSelected = False
        End If
        '================================================================================

        ' Continue with Backup Selection if Previous Backup was declined
        '=================================================================
        If BackupSelected = True Then
            BackupPath = My.Settings.JALNENEX_Feedlot_BackupPath
            BackupFolderPath = BackupPath + "\" + ProgramNameMedium
        Else
            ' Ask User to select Backup Folder Location 
            '===================================================
            msg = RM.GetString("When selecting the") + " " + ProgramNameMedium + " " + RM.GetString("backup folder location, do not choose the main") + " " + _
                ProgramNameShort + " " + RM.GetString("folder location, nor a subfolder of that location.") + " " + RM.GetString("Instead, choose something higher up the folder path.")
            MsgBox(msg, vbInformation, ProgramNameMedium + " " + RM.GetString("Backup Location Hint"))
            With FolderBrowser
                .Description = RM.GetString("Select Location of") + " " + ProgramNameMedium + " " + RM.GetString("Folder Backup")
                .ShowNewFolderButton = True
                .RootFolder = Environment.SpecialFolder.MyComputer
                ' The browser starts at the last backup parent, or at the user's Documents folder
                ' if none is stored.
                If My.Settings.JALNENEX_Feedlot_BackupPath <> "" Then
                    .SelectedPath = My.Settings.JALNENEX_Feedlot_BackupPath
                Else
                    .SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If
            End With
            ' Get and Display Backup Folder Location
            '=================================================================
            If FolderBrowser.ShowDialog() = DialogResult.OK Then
                msg = RM.GetString("Are you sure you want to set the location of the backup to:") + vbCrLf + vbCrLf + _
                      "    " + FolderBrowser.SelectedPath
                resp = MsgBox(msg, vbYesNo + vbInformation, RM.GetString("Confirm Backup Folder Location"))

                ' Any No or Cancel in this chain exits before anything is copied. If a backup
                ' folder already exists at the chosen place, the user must confirm overwriting it.
                If resp = vbYes Then
                    BackupPath = FolderBrowser.SelectedPath
                    BackupFolderPath = FolderBrowser.SelectedPath + "\" + ProgramNameMedium
                    ' check for existing backup folder. If exists, ask to overwrite
                    '--------------------------------------------------------------
                    BackupExists = My.Computer.FileSystem.DirectoryExists(BackupFolderPath)
                    If BackupExists = True Then
                        msg = RM.GetString("There is currently an") + " " + ProgramNameMedium + " " + RM.GetString("folder present in this location.") + vbCrLf + vbCrLf + _
                        RM.GetString("Are you sure you wish to overwrite it?")
                        resp = MsgBox(msg, vbYesNo, RM.GetString("Overwrite Existing Backup Folder?"))
                        If resp = vbNo Then Exit Sub
                    End If

                Else
                    Exit Sub
                End If
            Else
                Exit Sub           ' User Cancelled
            End If
        End If

        ' Copy Directory for Backup
        ' User may have Selected New Backup Path or OverWrite Old Backup Path
        '-------------------------------------------------------------------------
        Try
            Application.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor

            ' do the directory copy
            ' CopyDirectory: source, target, overwrite existing files?
            My.Computer.FileSystem.CopyDirectory(My.Settings.JALNENEX_Feedlot_FolderPath, BackupFolderPath, True)

            ' The success message is shown before the cursors are reset, and the backup parent is
            ' saved only after that message.
            msg = RM.GetString("Your") + " " + ProgramNameMedium + " " + RM.GetString("folder has been successfully backed up...") + vbCrLf + vbCrLf + vbCrLf + vbCrLf + _
                  RM.GetString("FROM:") + vbCrLf + vbCrLf + "    " + My.Settings.JALNENEX_Feedlot_FolderPath + vbCrLf + vbCrLf + vbCrLf + vbCrLf + _
                  RM.GetString("TO:") + vbCrLf + vbCrLf + "    " + BackupFolderPath
            MsgBox(msg, vbInformation, ProgramNameMedium + " " + RM.GetString("Folder Backup Successful"))
            ' 16 Sep 2014 
            Application.UseWaitCursor = False
            Me.Cursor = Cursors.Default
            My.Settings.JALNENEX_Feedlot_BackupPath = BackupPath
            My.Settings.Save()

        Catch ex As Exception
            ' On failure the cursors are reset and both paths are reported. The stored backup path
            ' is left unchanged.
            Application.UseWaitCursor = False
            Me.Cursor = Cursors.Default

            msg = RM.GetString("The attempt to backup your") + " " + ProgramNameMedium + " " + RM.GetString("folder has failed.") + vbCrLf + vbCrLf + vbCrLf + vbCrLf + _
                  RM.GetString("The source location was:") + vbCrLf + vbCrLf + "    " + My.Settings.JALNENEX_Feedlot_FolderPath + vbCrLf + vbCrLf + vbCrLf + vbCrLf + _
                  RM.GetString("The backup location was:") + vbCrLf + vbCrLf + "    " + BackupFolderPath + vbCrLf + vbCrLf + vbCrLf + vbCrLf + _
                  RM.GetString("Please select a different backup folder location and try again.")

            MsgBox(msg, vbInformation, ProgramNameMedium + " " + RM.GetString("Folder Backup Attempt Failed"))
        End Try

    End Sub

    ' Users Tab - moved to frmSettingsAndPrefs_Users.vb
    ' Tabs within .DotNetBar.SuperTabControl
    Private Sub frmProgramSettings_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Each resize stretches the first column of the user info grid to fit, then saves the
        ' form's size, location and window state. These are saved again on closing.
        AppearanceFunctions.ExtendColumn(fpUserInfo, 0, 0)

        My.Settings.frmSettingsAndPrefsSize = Me.Size
        My.Settings.frmSettingsAndPrefsLocation = Me.Location
        My.Settings.frmSettingsAndPrefsState = Me.WindowState
        My.Settings.Save()
    End Sub

    Private Sub frmProgramSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.frmSettingsAndPrefsLocation = Me.Location
        My.Settings.frmSettingsAndPrefsSize = Me.Size
        My.Settings.frmSettingsAndPrefsState = Me.WindowState
        My.Settings.Save()

    End Sub
    Private Sub frmProgramSettings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the FormSettings reference once the window has closed.
        FormSettings = Nothing
    End Sub

#End Region ' Program Settings

#Region "SuperTabControl Handlers"

    ''' <summary>
    ''' The new tab is matched by its displayed text against localized resource strings, so tab
    ''' captions must equal those strings exactly. Only the three listed tabs run a setup routine;
    ''' any other tab does nothing here. Layout is suspended around the setup so controls are not
    ''' laid out repeatedly while being filled.
    ''' </summary>
    Private Sub stcSettings_SelectedTabChanging(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangingEventArgs) Handles stcSettings.SelectedTabChanging

        If Setting_Up = True Then Exit Sub

        Me.SuspendLayout()

        Select Case e.NewValue.ToString
            Case RM.GetString("User And Company Information")
                SetUp_User_and_Company_Settings()

            Case RM.GetString("Program Settings")
                SetUp_Program_Settings()

            Case RM.GetString("Fonts And Colors")
                SetUp_Fonts_and_Colors()

        End Select

        Me.ResumeLayout(True)

    End Sub

#End Region ' Super Tab Control 

#Region "Nutrient Allowance Tab"

    ''' <summary>
    ''' The localized description is mapped to a short code stored in RecipeDefinedBy, and any text
    ''' not matched falls back to "perAF". Afterwards the open recipe and simulation forms get a
    ''' pending refresh level of at least 2. The level is only raised: a form at 0 becomes 2, and a
    ''' form already at 3 stays at 3.
    ''' </summary>
    Private Sub ComboDefinedBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboDefinedBy.SelectedIndexChanged
        ' 30 Jan 2015
        Dim strDefinedBy As String = CStr(ComboDefinedBy.SelectedItem)

        If Not Setting_Up Then
            ' convert description to setting field
            Select Case strDefinedBy
                Case RM.GetString("% Dry Matter")
                    My.Settings.RecipeDefinedBy = "perDM"
                Case RM.GetString("% As-Fed")
                    My.Settings.RecipeDefinedBy = "perAF"
                Case RM.GetString("Amount Dry Matter")
                    My.Settings.RecipeDefinedBy = "AmtDM"
                Case RM.GetString("Amount As-Fed")
                    My.Settings.RecipeDefinedBy = "AmtAF"
                Case Else
                    My.Settings.RecipeDefinedBy = "perAF"
            End Select

            My.Settings.Save()

            ' refreshing the frmRecipe is done to make sure that the DefinedBy setting is up to date there
            Dim iRcpRefresh As String = CStr(2)
            ' Each form is checked for Nothing first, because the recipe or simulation form may
            ' not be open.
            If Not IsNothing(FormRecipe) Then
                If CDbl(iRcpRefresh) > FormRecipe.RefreshWht Then
                    FormRecipe.RefreshWht = CInt(iRcpRefresh)
                End If
            End If
            ' 11 Nov 2013
            Dim iSimRefresh As String = CStr(2)
            If Not IsNothing(FormSimulation) Then
                If CDbl(iSimRefresh) > FormSimulation.RefreshWht Then
                    FormSimulation.RefreshWht = CInt(iSimRefresh)
                End If
            End If
        End If

    End Sub       ' 30 Jan 2015

#End Region

#Region "Feed Import Envelop Options Tab Code"

    ''' <summary>
    ''' Click, rather than CheckedChanged, means only a user click stores the method. The weighted
    ''' average method is stored as 0.
    ''' </summary>
    Private Sub radImportEnvByWtdAvg_Click(sender As Object, e As EventArgs) Handles radImportEnvByWtdAvg.Click

        If Setting_Up = True Then Exit Sub

        If radImportEnvByWtdAvg.Checked = True Then
            My.Settings.EnvTemplateImportMthd = 0
            My.Settings.Save()
        End If

    End Sub

    ''' <summary>
    ''' The linear interpolation method is stored as 1, the counterpart of the weighted average
    ''' button.
    ''' </summary>
    Private Sub radImportEnvByLinearInterp_Click(sender As Object, e As EventArgs) Handles radImportEnvByLinearInterp.Click

        If Setting_Up = True Then Exit Sub

        If radImportEnvByLinearInterp.Checked = True Then
            My.Settings.EnvTemplateImportMthd = 1
            My.Settings.Save()
        End If

    End Sub

#End Region

#Region " Settings Grid Appearance Code "

    ''' <summary>
    ''' Brings the settings window in front of other windows whenever it is entered.
    ''' </summary>
    Private Sub frmSettingsAndPrefs_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' The multiplier is saved when the control loses focus, not on every value change. Related
    ''' forms are then flagged to reload, not just redraw, presumably because row heights change.
    ''' </summary>
    Private Sub nudRowHeightMultiplier_Leave(sender As Object, e As EventArgs) Handles nudRowHeightMultiplier.Leave
        My.Settings.RowHeightMultiplier = nudRowHeightMultiplier.Value
        My.Settings.Save()

        SetRelatedFormsRefreshStatus(RefreshWhat.ReLoad)
    End Sub


#End Region
End Class
