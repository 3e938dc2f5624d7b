''' <summary>
''' Tools › Settings: the data folder, the User ID and the currency symbol in cells, through the
''' program's own routines and the screen's handlers.
''' </summary>
Public Class SettingsTests

    Private ReadOnly Settings As Global.JALNENEX.Feedlot.My.MySettings = Global.JALNENEX.Feedlot.My.MySettings.Default

    Public Sub New()
        VerboseLogging = False
        If RM Is Nothing Then RM = New clsResMgr("AMTSdotCattle", Path.GetTempPath())
        ' The folder the program's build makes beside the exe for its language files.
        Directory.CreateDirectory(Resources_Folder_Path)
    End Sub

    <Fact>
    Public Sub DataFolderEditMovesTheFolderStructure()
        Dim OldFolder As String = Settings.JALNENEX_Feedlot_FolderPath
        Dim OldTemplate As String = Settings.EmptyDBPathAndName
        Dim OldName As String = ProgramNameMedium
        Dim OldPaths() As String = {Current_Farms_Folder_Path, Backup_Farms_Folder_Path, Feedbanks_Folder_Path, Misc_Folder_Path,
            Temp_Farm_Files_Folder_Path, MonEnv_Templates_Folder_Path, Monthly_Templates_Folder_Path, Output_Files_Folder_Path, errLogPath}
        Dim Parent As String = Path.Combine(Path.GetTempPath(), "DataFolderTest " & Guid.NewGuid().ToString("N"))
        Try
            ProgramNameMedium = "JALNENEX." & ProgramNameShort
            ' What the Settings screen's folder button hands on once the user has picked a folder.
            Edit_Setting("JALNENEX_Feedlot_FolderPath", Parent)
            Assert.Equal(Parent & "\" & ProgramNameMedium, Settings.JALNENEX_Feedlot_FolderPath)
            Assert.Equal(Settings.JALNENEX_Feedlot_FolderPath & "\Current Feedlots", Current_Farms_Folder_Path)
            Assert.True(Directory.Exists(Current_Farms_Folder_Path))
            Assert.True(File.Exists(Settings.EmptyDBPathAndName))
        Finally
            Settings.JALNENEX_Feedlot_FolderPath = OldFolder
            Settings.EmptyDBPathAndName = OldTemplate
            Settings.Save()
            Current_Farms_Folder_Path = OldPaths(0) : Backup_Farms_Folder_Path = OldPaths(1) : Feedbanks_Folder_Path = OldPaths(2)
            Misc_Folder_Path = OldPaths(3) : Temp_Farm_Files_Folder_Path = OldPaths(4) : MonEnv_Templates_Folder_Path = OldPaths(5)
            Monthly_Templates_Folder_Path = OldPaths(6) : Output_Files_Folder_Path = OldPaths(7) : errLogPath = OldPaths(8)
            Try
                Directory.Delete(Parent, True)
            Catch ex As Exception
            End Try
            ProgramNameMedium = OldName
        End Try
    End Sub

    ''' <summary>
    ''' Set User ID on the Settings screen: a refused ID leaves the ID in force in the box; a
    ''' customer's ID hides the staff items of the main menu and a staff ID shows them.
    ''' </summary>
    <Fact>
    Public Sub SetUserIDKeepsTheIDInForceAndTogglesTheStaffMenu()
        Dim OldGlobal As String = UserID
        Try
            Using Kept As New KeptSettings()
                Settings.UserID = ""
                ' As after a start: the program sets the global only when the ID is set or changed.
                UserID = Nothing
                FormMain = New frmMain()
                Using Screen As New frmSettingsAndPrefs()
                    Screen.Show()
                    ' The first ID asked for, then the report.
                    Answering(AddressOf Screen.btnSetUserID.PerformClick, "JSMITH|OK", "OK")
                    Assert.Equal("JSMITH", UserID)
                    ' The ID asked for, then the refusal.
                    Answering(AddressOf Screen.btnSetUserID.PerformClick, "1SMITH|OK", "OK")
                    Assert.Equal("JSMITH", Screen.txtUserID.Text)

                    ' The ID asked for, the change confirmed, then the report.
                    Answering(AddressOf Screen.btnSetUserID.PerformClick, "FARMER1|OK", "OK", "OK")
                    Assert.Equal("FARMER1", Settings.UserID)
                    Assert.False(FormMain.FeedPricingToolStripMenuItem.Available)

                    Answering(AddressOf Screen.btnSetUserID.PerformClick, "JSMITH|OK", "OK", "OK")
                    Assert.True(FormMain.FeedPricingToolStripMenuItem.Available)
                    Assert.True(FormMain.ImportRecipeToolStripMenuItem.Available)
                End Using
            End Using
        Finally
            UserID = OldGlobal
        End Try
    End Sub

    ''' <summary>
    ''' The saved currency symbol in cells applies after a restart and ticks its box on the Settings
    ''' screen, whose language list offers the shipped strings file.
    ''' </summary>
    <Fact>
    Public Sub SavedCurrencySymbolInCellAppliesAtStartAndTicksTheBox()
        Dim OldSetting As Boolean = Settings.ShowCurrencyUnitsInCell
        Dim OldFlag As Boolean = ShowCurrencySymbolInCell
        Try
            Settings.ShowCurrencyUnitsInCell = True
            Settings.Save()
            ' A restart: the program's module values are made anew in a fresh application domain,
            ' whose name keeps it on the same user settings file.
            Dim Restart As AppDomain = AppDomain.CreateDomain(AppDomain.CurrentDomain.FriendlyName, Nothing, AppDomain.CurrentDomain.SetupInformation)
            Try
                Restart.DoCallBack(AddressOf StartCellTypes)
                Assert.True(CBool(Restart.GetData("Symbol shown")))
            Finally
                AppDomain.Unload(Restart)
            End Try

            Using Screen As New frmSettingsAndPrefs()
                Assert.True(Screen.chkShowCurrencySymbolInCell.Checked)
                ' The shipped neutral strings file is offered as English.
                Assert.Equal({"English"}, Screen.cboLanguage.Items.Cast(Of String)())
            End Using
        Finally
            Settings.ShowCurrencyUnitsInCell = OldSetting
            Settings.Save()
            ShowCurrencySymbolInCell = OldFlag
            SetupCellTypes()
        End Try
    End Sub

    ''' <summary>The cell types as Sub Main sets them up; whether a price cell shows the symbol.</summary>
    Private Shared Sub StartCellTypes()
        RM = New clsResMgr("AMTSdotCattle", Path.GetTempPath())
        SetMinMaxDefValues()
        SetupCellTypes()
        AppDomain.CurrentDomain.SetData("Symbol shown", YardageFeeCT.ShowCurrencySymbol)
    End Sub

End Class
