' Runs the program's start-up sequence and holds the module-wide state it sets up: shared Spread
' renderers and number cell types, licence fields and folder paths. Main_Pro checks connectivity
' and the licence, then repairs or upgrades the per-user settings file and fills in a default data
' folder. It then builds the folder tree, loads templates and sets up cell formatting, with each
' step in its own handler so a failure is logged or shown without stopping the rest. A failed
' licence check, the corrupt-settings prompt, or a failure inside Set_Feedlot_Folder_Structure
' ends the process. The other helpers validate feed names, derive program names, and pick logos
' and a signature image from settings.
Imports System.IO
Imports System.Globalization
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Module mod_Main

    ''' <summary>
    ''' Shared renderers that Main_Pro configures once: a white gray area, and no word wrap in
    ''' column or row headers.
    ''' </summary>
    Public ei As New EnhancedInterfaceRenderer
    Public ecr As New EnhancedColumnHeaderRenderer
    Public erhr As New EnhancedRowHeaderRenderer
    ''' <summary>
    ''' A white focus indicator with zero thickness.
    ''' </summary>
    Public noFocus As New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(Color.White, 0)
    ''' <summary>
    ''' One number cell type per precision, all set up by SetUpCellFormatting; because each is a
    ''' single shared instance, a change to one shows wherever that instance is assigned.
    ''' </summary>
    Public Decimal0Cell As New FarPoint.Win.Spread.CellType.NumberCellType
    Public Decimal1Cell As New FarPoint.Win.Spread.CellType.NumberCellType
    Public Decimal2Cell As New FarPoint.Win.Spread.CellType.NumberCellType
    Public Decimal3Cell As New FarPoint.Win.Spread.CellType.NumberCellType
    Public Decimal4Cell As New FarPoint.Win.Spread.CellType.NumberCellType
    Public Decimal5Cell As New FarPoint.Win.Spread.CellType.NumberCellType
    Public Decimal6Cell As New FarPoint.Win.Spread.CellType.NumberCellType
    Public IOFCCell As New FarPoint.Win.Spread.CellType.NumberCellType

    Public VersionType As String = "Standard Version"
    Public MaxNumInstances As Integer = 1
    Public NumLicDaysRemaining As Integer = 0


    Public Version_Creation_Date As DateTime = New DateTime(2019, 8, 29)
    Public SpecVer_StartDate As DateTime
    Public SpecVer_KillDate As DateTime

    Public DefaultMillID As String = "JALNENEX"

    Public currentFarm_TempFile As String = ""

    Public Loading_Farm As Boolean = False

    ''' <summary>
    ''' Set once at the start of Main_Pro from mod_Licensing.HaveInternetConnection and False until
    ''' then.
    ''' </summary>
    Public Internet_Connection_Present As Boolean = False

    Public Sub Main_Pro()
        ' Recorded before any other step, so the flag is already set when the licence check runs.
        Internet_Connection_Present = mod_Licensing.HaveInternetConnection()

        Try
            ' Each step has its own Try, so one failure does not stop later steps. The first Catch
            ' runs Log_Message as a filter; the second Catch runs only when Log_Message returns
            ' False. A failed licence check ends the program (after offering the reset of a corrupt
            ' user settings file, which Check_License reads first).
            Check_License()
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
            Check_Settings_Integrity()
            MsgBox("The license check failed:  " & ex.Message, MsgBoxStyle.Critical, "License Error")
            End
        End Try

        Try
            ' Manually_Upgrade_Settings searches the user settings tree for a folder whose path
            ' contains this version string, and returns without changes when nothing matches.
            Manually_Upgrade_Settings("0.8.9.3")
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
        End Try

        Try
            ' Reading a setting here loads the user settings file; if it is corrupt, the user is
            ' prompted and the process is terminated either way.
            Check_Settings_Integrity()
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
        End Try

        Try
            ' Clearing and saving the flag right after Upgrade means the upgrade runs only once
            ' for a given settings file, not on every start.
            If My.Settings.CallUpgrade Then
                My.Settings.Upgrade()
                My.Settings.CallUpgrade = False
                My.Settings.Save()
            End If
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
        End Try

        ' This must come before Set_Feedlot_Folder_Structure, which builds every data path from
        ' this setting; the default is Documents, then a company folder, then ProgramNameMedium,
        ' so ProgramNameMedium must already be set.
        If My.Settings.JALNENEX_Feedlot_FolderPath = "" Then
            My.Settings.JALNENEX_Feedlot_FolderPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\JALNENEX\" & ProgramNameMedium
            My.Settings.Save()
        End If

        ei.GrayAreaColor = Color.White

        ecr.WordWrap = False
        erhr.WordWrap = False

        Try
            SetRegionalData()
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
            MsgBox(ErrMsg(ex, "Error Setting Up Regional Data"), MsgBoxStyle.Critical, "Error")
        End Try

        Try

            Set_Feedlot_Folder_Structure()

        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
            Dim msg As String = RM.GetString("An exception occurred when trying to set up the folder structure.") & vbCrLf & vbCrLf _
            & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & "." & vbCrLf & vbCrLf

            MsgBox(msg, MsgBoxStyle.Critical, RM.GetString("Error Setting Folder Structure"))

        End Try

        Try
            Load_Monthly_Environmental_Templates()
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
        End Try


        Try
            SetUpCellFormatting()
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
            MsgBox(ErrMsg(ex, "Error Setting Up Cell Formatting"), MsgBoxStyle.Critical, RM.GetString("Error"))
        End Try


        Try
            Application.EnableVisualStyles()
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
            MsgBox(ErrMsg(ex, "Error Enabling Application Visual Styles"), MsgBoxStyle.Critical, RM.GetString("Error"))
        End Try

        Try
            ' Saved as a short date string in the current culture, so its format follows the
            ' machine's regional settings at save time.
            My.Settings.LastOpened = Now.ToShortDateString
            My.Settings.Save()
        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
            MsgBox(ErrMsg(ex, "Error Saving 'Last Opened' Setting"), MsgBoxStyle.Critical, RM.GetString("Error"))
        End Try

    End Sub


    ''' <summary>
    ''' Finds a user settings folder from an earlier version whose path contains
    ''' Previous_Version_Number. If it sits under a different application folder, it is copied
    ''' beside the current version's folder and My.Settings.Upgrade is run, which looks for earlier
    ''' versions in that same application folder.
    ''' </summary>
    Public Sub Manually_Upgrade_Settings(ByVal Previous_Version_Number As String)

        'Used when my.settings.upgrade is not preserving some changed settings, for some reason.

        Dim config As System.Configuration.Configuration
        config = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal)

        Dim UserConfigFileNameAndPath As String = config.FilePath

        Dim CurrentUserConfigFolderNameAndPath As String = Path.GetDirectoryName(UserConfigFileNameAndPath)

        Dim CurrentVersionUserConfigFolderPath = Path.GetDirectoryName(CurrentUserConfigFolderNameAndPath)

        Dim TopUserSettingsFolder As String = Path.GetDirectoryName(CurrentVersionUserConfigFolderPath)

        Dim PreviousVersionFolderPath As String = ""
        Dim PreviousVersionSuperFolderPath As String = ""

        Dim PreviousVersionFolders As New ArrayList

        Dim PreviousVersionChildFolders As String()
        Dim SubArray As String()

        ' Lists every application folder under the top folder, including the current one, so a
        ' match inside the current application folder is possible.
        SubArray = IO.Directory.GetDirectories(TopUserSettingsFolder)
        PreviousVersionFolders.AddRange(SubArray)

        Dim PreviousFolderFound As Boolean = False

        ' With no application folders at all, there is nothing to migrate.
        If Not PreviousVersionFolders.Count > 0 Then Exit Sub

        For n = 0 To PreviousVersionFolders.Count - 1

            If Not PreviousFolderFound Then

                PreviousVersionChildFolders = Directory.GetDirectories(PreviousVersionFolders(n))

                If PreviousVersionChildFolders.Count > 0 Then

                    For m = 0 To PreviousVersionChildFolders.Count - 1

                        ' This is a substring test on the full path, and the first match in
                        ' enumeration order wins; the outer loop's Else then exits on the next
                        ' pass.
                        If PreviousVersionChildFolders(m).Contains(Previous_Version_Number) Then

                            PreviousVersionFolderPath = PreviousVersionChildFolders(m)
                            PreviousFolderFound = True
                            Exit For

                        End If

                    Next

                End If

            Else

                Exit For

            End If

        Next

        If PreviousFolderFound Then

            PreviousVersionSuperFolderPath = Path.GetDirectoryName(PreviousVersionFolderPath)

            ' A match already under the current application folder needs no copy, because Upgrade
            ' can find it there as it is.
            If PreviousVersionSuperFolderPath <> CurrentVersionUserConfigFolderPath Then

                Try
                    ' The copy is named after the version string, so it sits as a sibling of the
                    ' current version folder; any failure here is logged or ignored, and start-up
                    ' continues.
                    My.Computer.FileSystem.CopyDirectory(PreviousVersionFolderPath, CurrentVersionUserConfigFolderPath & "\" & Previous_Version_Number)
                    My.Settings.Upgrade()
                    My.Settings.CallUpgrade = False
                    My.Settings.Save()
                Catch ex As Exception When Log_Message(ex)
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the stored UserID, upper-cased, is one of nine hard-coded IDs; any
    ''' other value, including an empty string, gives False.
    ''' </summary>
    Public Function Is_JALNENEX_User_ID() As Boolean

        Select Case My.Settings.UserID.ToUpper
            Case "JSMITH", "BJONES", "KLEE", "PBROWN", "RWHITE", "TGREEN", "MBLACK", "DGRAY", "LKING"
                Return True
            Case Else
                Return False
        End Select

    End Function

    ''' <summary>
    ''' Forces the user settings to load and, if loading throws, asks the user whether to delete the
    ''' corrupt file. Both answers terminate the process, so the user must start the program again,
    ''' and the next start re-creates the settings from defaults.
    ''' </summary>
    Public Sub Check_Settings_Integrity()

        Try

            My.MySettings.Default.CallUpgrade.ToString() 'I know that makes no sense... but ToString forces the program to look 
            '                                         'at the value of CallUpgrade, which is ... uh... necessary.

        Catch ex As Exception

            ' The outer exception's InnerException is cast to ConfigurationException to read the
            ' path of the file that failed to parse.
            Dim filename As String = CType(ex.InnerException, System.Configuration.ConfigurationException).Filename

            Dim msg As String = "Your user settings file has become corrupted.  This may be due to a crash, power failure, " & _
                "or improper exiting of the program.  Your user settings must be reset " & _
                "in order to continue." & vbCrLf & vbCrLf & _
                "Note that these user settings are only used for non-sensitive program information, such as screen positions, font sizes, etc." & vbCrLf & vbCrLf & _
                "This action will NOT affect any of your personal data, such as Cattle Groups, Periods, " & _
                "and Templates.  All of that data is stored separately and is unaffected by this reset." & vbCrLf & vbCrLf & _
                "Click 'Yes' to reset your user settings and continue." & vbCrLf & vbCrLf & _
                "Otherwise, click 'No' if you wish to close the program without performing a reset."

            Dim res As MsgBoxResult = MsgBox(msg, vbInformation + vbYesNo, "Corrupted User Settings Detected")

            If res = vbYes Then

                ' The file is deleted before the process is killed; after that, only the
                ' confirmation message runs.
                File.Delete(filename)

                msg = "Your user settings file has been reset.  To complete the process the " & _
                    "program will now close.  After it has closed, please re-start the program." & vbCrLf & vbCrLf & _
                    "If your problem persists, please contact JALNENEX for further assistance."

                MsgBox(msg, vbInformation, "User Settings Reset")
                Process.GetCurrentProcess().Kill()

            Else
                Process.GetCurrentProcess().Kill()
            End If

        End Try

    End Sub


    ''' <summary>
    ''' Works like Check_Settings_Integrity but takes an exception already caught by the caller. On
    ''' Yes it deletes the file, reloads defaults and restarts the application instead of killing
    ''' it; on No it kills the process.
    ''' </summary>
    Public Sub Reset_User_Settings(ByVal ex As System.Configuration.ConfigurationException)
        Dim filename As String = CType(ex.InnerException, System.Configuration.ConfigurationException).Filename

        Dim msg As String = "Your user settings file has become corrupted.  This may be due to a crash, power failure, " & _
            "or improper exiting of the program.  JALNENEX.GrowingCattle must reset " & _
            "your user settings in order to continue." & vbCrLf & vbCrLf & _
            "Note that these user settings are only used for non-sensitive program information, such as screen positions, font sizes, etc." & vbCrLf & vbCrLf & _
            "This action will NOT affect farm files, feedbanks, feed analyses, etc.  All of those files are " & _
            "stored separately and are unaffected by this reset." & vbCrLf & vbCrLf & _
            "Click 'Yes' to reset your user settings and continue." & vbCrLf & _
            "Otherwise, click 'No' if you wish to close the program without performing a reset."

        Dim res As MsgBoxResult = MsgBox(msg, vbInformation + vbYesNo, "Corrupted User Settings Detected")

        If res = vbYes Then
            File.Delete(filename)
            My.MySettings.Default.Reload()
            msg = "Your user settings file has been resest.  The program will now restart."
            MsgBox(msg, vbInformation, "User Settings Reset")
            Application.Restart()
        Else
            Process.GetCurrentProcess().Kill()
        End If

    End Sub

    ''' <summary>
    ''' With a ProductName of "X", ProgramNameShort becomes "X", and the medium and long names are
    ''' built from fixed prefixes ending in "." followed by "X". An empty ProductName keeps whatever
    ''' ProgramNameShort already holds.
    ''' </summary>
    Public Sub SetProgramNames()
        If Application.ProductName = "" Then
            ProgramNameMedium = "JALNENEX." & ProgramNameShort
            ProgramNameLong = "JALNENEX.Cattle." & ProgramNameShort
        Else
            ProgramNameShort = Application.ProductName
            ProgramNameMedium = "JALNENEX." & ProgramNameShort
            ProgramNameLong = "JALNENEX.Cattle." & ProgramNameShort
        End If
    End Sub

    Public Sub Set_Program_Logos()
        Set_Program_Logo()
        Set_Secondary_Program_Logo()
    End Sub

    Public Sub Set_Program_Logo()

        ' CompanyID is decoded only when a stored hash exists; otherwise it keeps its current
        ' value.
        If My.Settings.CompanyID_Hash <> "" Then
            CompanyID = Get_CompanyID_From_Encrypted_CompanyID(My.Settings.CompanyID_Hash)
        End If

        ' With UseLogos off, the logo is cleared whatever the company ID is.
        If My.Settings.UseLogos Then
            If CompanyID <> "" Then
                Dim CoID As String = CompanyID.Replace("_ADMIN", "")
                ProgramLogo = My.Resources.JALNENEX_Logo
            Else
                ProgramLogo = My.Resources.JALNENEX_Logo
            End If
        Else
            ProgramLogo = Nothing
        End If

    End Sub

    Public Sub Set_Secondary_Program_Logo()

        ' Unlike the main logo, the secondary logo stays Nothing when no secondary company ID is
        ' known.
        If My.Settings.SecondaryCompanyID_Hash <> "" Then
            SecondaryCompanyID = Get_CompanyID_From_Encrypted_CompanyID(My.Settings.SecondaryCompanyID_Hash)
        End If

        If My.Settings.UseLogos Then
            If SecondaryCompanyID <> "" Then
                Dim CoID As String = SecondaryCompanyID.Replace("_ADMIN", "")
                SecondaryProgramLogo = My.Resources.JALNENEX_Logo
            Else
                SecondaryProgramLogo = Nothing
            End If
        Else
            SecondaryProgramLogo = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Builds the signature image path from the folder and file name settings. When both are empty,
    ''' the path is just "\" and the load is skipped; a missing or unreadable file also leaves
    ''' Signature as Nothing.
    ''' </summary>
    Public Sub Set_Signature()

        Dim SignaturePath As String = My.Settings.Signature_Path & "\" & My.Settings.Signature_FileName

        If SignaturePath <> "\" Then
            Try
                Signature = New Bitmap(SignaturePath)
            Catch ex As Exception
                Signature = Nothing
            End Try
        Else
            Signature = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Sets the decimal places of the seven shared number cell types, and takes their separators
    ''' from the current culture. For example, a culture with "," as the decimal mark and "." for
    ''' grouping shows 1234.5 in Decimal2Cell as 1.234,50.
    ''' </summary>
    Public Sub SetUpCellFormatting()

        Decimal0Cell.DecimalPlaces = 0
        Decimal1Cell.DecimalPlaces = 1
        Decimal2Cell.DecimalPlaces = 2
        Decimal3Cell.DecimalPlaces = 3
        Decimal4Cell.DecimalPlaces = 4
        Decimal5Cell.DecimalPlaces = 5
        Decimal6Cell.DecimalPlaces = 6

        Dim DecSep As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Dim ThouSep As String = CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator

        Decimal0Cell.DecimalSeparator = DecSep
        Decimal1Cell.DecimalSeparator = DecSep
        Decimal2Cell.DecimalSeparator = DecSep
        Decimal3Cell.DecimalSeparator = DecSep
        Decimal4Cell.DecimalSeparator = DecSep
        Decimal5Cell.DecimalSeparator = DecSep
        Decimal6Cell.DecimalSeparator = DecSep

        Decimal0Cell.Separator = ThouSep
        Decimal1Cell.Separator = ThouSep
        Decimal2Cell.Separator = ThouSep
        Decimal3Cell.Separator = ThouSep
        Decimal4Cell.Separator = ThouSep
        Decimal5Cell.Separator = ThouSep
        Decimal6Cell.Separator = ThouSep

        Decimal0Cell.ShowSeparator = True
        Decimal1Cell.ShowSeparator = True
        Decimal2Cell.ShowSeparator = True
        Decimal3Cell.ShowSeparator = True
        Decimal4Cell.ShowSeparator = True
        Decimal5Cell.ShowSeparator = True
        Decimal6Cell.ShowSeparator = True

    End Sub



    ''' <summary>
    ''' First derives every folder path from the data folder setting, then creates the folders and
    ''' restores the sample and empty files; a failure in either stage shows a message and ends the
    ''' program.
    ''' </summary>
    Public Sub Set_Feedlot_Folder_Structure()

        Try

            Current_Farms_Folder_Path = My.Settings.JALNENEX_Feedlot_FolderPath & "\Current Feedlots"
            Backup_Farms_Folder_Path = My.Settings.JALNENEX_Feedlot_FolderPath & "\Feedlots Backup"
            Feedbanks_Folder_Path = My.Settings.JALNENEX_Feedlot_FolderPath & "\Feedbanks"
            Misc_Folder_Path = My.Settings.JALNENEX_Feedlot_FolderPath & "\Misc"
            ' Temp farm files live under the executable's folder, not the user's data folder, so
            ' they do not follow a change to the data folder setting.
            Temp_Farm_Files_Folder_Path = My.Application.Info.DirectoryPath & "\Temp Farm Files"
            MonEnv_Templates_Folder_Path = My.Settings.JALNENEX_Feedlot_FolderPath & "\Environmental Data Templates"
            Monthly_Templates_Folder_Path = My.Settings.JALNENEX_Feedlot_FolderPath & "\Monthly Data Templates"
            Output_Files_Folder_Path = My.Settings.JALNENEX_Feedlot_FolderPath & "\Output Files"

            ' The empty database's full path is saved back into settings, so it can be read from
            ' there as well as rebuilt from Misc_Folder_Path.
            Dim emptyDBPathAndName As String = Misc_Folder_Path & "\Empty Feedlot" & MainFileExtension
            My.Settings.EmptyDBPathAndName = emptyDBPathAndName
            ' The error log goes under the local application data folder, independent of the
            ' user-chosen data folder.
            errLogPath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\JALNENEX\JALNENEX.GrowingCattle"

        Catch ex As Exception When Log_Message(ex)
        Catch ex As Exception
            MsgBox(ErrMsg(ex, "Error Setting Folder Locations"), MsgBoxStyle.Critical, RM.GetString("Error"))
            End
        End Try

        ' CreateDirectory does nothing for folders that already exist, so this stage can run on
        ' every start; the restore calls come after the folders are created.
        Try
            Directory.CreateDirectory(Current_Farms_Folder_Path)
            Directory.CreateDirectory(Backup_Farms_Folder_Path)
            Directory.CreateDirectory(Feedbanks_Folder_Path)
            Directory.CreateDirectory(Misc_Folder_Path)
            Directory.CreateDirectory(Monthly_Templates_Folder_Path)
            Directory.CreateDirectory(errLogPath)

            RestoreSampleDB()
            RestoreEmptyDB()
            RestoreSampleEnvTemplates()

        Catch ex As Exception
            MsgBox(ErrMsg(ex, "Error Creating " & ProgramNameMedium & " Folder Directories"), MsgBoxStyle.Critical, RM.GetString("Error"))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Returns False as soon as a hyphen, double quote, single quote or comma appears anywhere in
    ''' inputText. When FirstCharMustBeLetter is True, it also returns False unless the first
    ''' character is in A–Z or a–z. For example, "Corn-Silage" fails at its fifth character, and
    ''' "3Corn" fails only when FirstCharMustBeLetter is True.
    ''' </summary>
    Public Function IsValidFeedName(inputText As String, Optional FirstCharMustBeLetter As Boolean = True) As Boolean

        'Returns True if inputText is valid


        ' Return False if it finds dashes, commas, or quotes

        Dim i As Integer
        Dim current As String
        Dim remaining As String

        Dim tempValue As Boolean = True

        Dim FirstTimeThrough As Boolean = False

        For i = 1 To inputText.Length

            ' Get the current character (as a string).
            current = Mid(inputText, i, 1)
            ' Get the remaining characters in the string (as a string).
            remaining = Mid(inputText, i + 1, Len(inputText))

            ' Test whether the first character is a letter.
            If i = 1 Then
                ' Only the first character is tested here; FirstTimeThrough records whether it is
                ' a letter.
                If current Like "[A-Z]" Or current Like "[a-z]" Then
                    FirstTimeThrough = True
                Else
                    FirstTimeThrough = False
                End If
            End If

            ' The codes are 45 for "-", 34 for a double quote, 39 for a single quote and 44 for
            ' ",".
            If current = ChrW(45) Or current = Chr(34) Or current = Chr(39) Or current = ChrW(44) Then '"-", ', ,
                tempValue = False
                Return tempValue
            End If

        Next i

        ' An empty inputText never enters the loop and leaves FirstTimeThrough False, so it is
        ' rejected when a leading letter is required and accepted otherwise.
        If Not FirstTimeThrough And FirstCharMustBeLetter Then
            Return False
        End If

        Return tempValue

    End Function


End Module
