Imports JALNENEX.Feedlot.mod_RegionalSettingsCode
Imports JALNENEX.Feedlot.mod_EncryptionFunctions
Imports JALNENEX.Feedlot.mod_Misc_Functions
Imports JALNENEX.Feedlot.mod_Screen_Calls
Imports JALNENEX.Feedlot.modMain
Imports JALNENEX.Feedlot.modDBFunctions
Imports System.IO
Imports System.Text


Module mod_ProgramOperations

    ''' <summary>
    ''' Only IDs that start with a letter and contain only letters and digits are accepted, and they
    ''' are stored in My.Settings. Blank input, Cancel, or the current ID returns without a message.
    ''' </summary>
    Public Sub SetUserID(Optional msg As String = "")

        If msg = "" Then msg = RM.GetString("Enter the User-ID for this copy of") & " " & ProgramNameMedium & ":"

        Dim CurrentUserID As String = My.Settings.UserID

        ' InputBox returns "" on Cancel, so Cancel and a blank entry both stop at the next check.
        Dim NewUserID As String = InputBox(msg, RM.GetString("Set User-ID"))
        'verify a new value was entered
        If NewUserID = "" Then Return
        ' Re-entering the current ID changes nothing and skips confirmation and saving.
        If NewUserID = CurrentUserID Then Return
        'verify the new value's integrity (i.e. begins with a letter, no invalid characters, and then only letters and numbers after that
        If checkAlphaNumeric(NewUserID, True) = False Then
            msg = RM.GetString("The User-ID must start with a letter and consist of only letters and numbers.")
            MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Invalid User-ID"))
            Exit Sub
        End If

        Dim Resp As MsgBoxResult

        'If the new ID is one of JALNENEX test ID's - have them enter an appropriate code to set the ID:
        Select Case NewUserID
            ' Only IDs listed here are asked for a code. Any other valid ID goes straight on to be
            ' saved.
            Case "TESTUSERA", "TESTUSERB", "TESTUSERC", "TESTUSERD", "TESTUSERE", "testuserf", "TESTUSERG"  'keep this list of special ID's up to date with any future special ID's
                msg = RM.GetString("Please enter the code necessary to set your User-ID to") & " '" & NewUserID & "':"
                Dim CodeEntered As String = ""
                ' This starts False, so an ID with no matching branch below is rejected.
                Dim CodeCorrect = False
                ' Trim makes a whitespace-only entry count as Cancel.
                CodeEntered = InputBox(msg, RM.GetString("Code Required"))
                'verify a new value was entered
                If Trim(CodeEntered) = "" Then Return 'user clicked cancel
                'got here so something was entered in a box without a cancel command
                If NewUserID = "TESTUSERA" Then
                    If CodeEntered = "CODE_PLACEHOLDER_A" Then CodeCorrect = True
                ElseIf NewUserID = "TESTUSERB" Then
                    If CodeEntered = "CODE_PLACEHOLDER_B" Then CodeCorrect = True
                ElseIf NewUserID = "TESTUSERC" Then
                    If CodeEntered = "TESTUSERC" Then CodeCorrect = True 'not really important, as this user has admin password 
                ElseIf NewUserID = "TESTUSERD" Then
                    If CodeEntered = "TESTUSERD" Then CodeCorrect = True 'not really important, as this user has admin password 
                ElseIf NewUserID = "TESTUSERE" Then
                    If CodeEntered = "CODE_PLACEHOLDER_E" Then CodeCorrect = True
                ElseIf NewUserID = "testuserf" Then
                    If CodeEntered = "CODE_PLACEHOLDER_F" Then CodeCorrect = True
                ElseIf NewUserID = "TESTUSERG" Then
                    If CodeEntered = "CODE_PLACEHOLDER_G" Then CodeCorrect = True
                ElseIf NewUserID = "TESTUSERH" Then
                    If CodeEntered = "CODE_PLACEHOLDER_H" Then CodeCorrect = True
                End If
                ' A wrong code leaves every setting unchanged. The user must start over to try
                ' again.
                If CodeCorrect = False Then
                    msg = RM.GetString("The code you entered for this User-ID is incorrect.") & vbCrLf & vbCrLf &
                          RM.GetString("Please try again.")
                    MsgBox(msg, MsgBoxStyle.Critical, RM.GetString("Code Invalid"))
                    Exit Sub
                End If
        End Select

        'if a User-ID was already set, confirm the change with the user
        If CurrentUserID <> "" Then
            ' Confirmation is asked only when an ID is already stored. A first-time ID is saved
            ' without asking.
            msg = RM.GetString("This will change your User-ID from") & " '" & CurrentUserID & "' " & RM.GetString("to") & " '" & NewUserID & "'." & vbCrLf & vbCrLf &
                  RM.GetString("Do you wish to continue?")

            Resp = MsgBox(msg, MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, RM.GetString("Confirm User-ID Change"))
            If Resp = MsgBoxResult.Cancel Then Exit Sub
            ' The setting is saved before the in-memory UserID is updated.
            My.Settings.UserID = NewUserID
            My.Settings.Save()
            UserID = NewUserID
            msg = RM.GetString("The User-ID has been changed to") & ": '" & NewUserID & "'."
            MsgBox(msg, MsgBoxStyle.Information, RM.GetString("User-ID Changed"))
        Else
            My.Settings.UserID = NewUserID
            My.Settings.Save()
            UserID = NewUserID
            msg = RM.GetString("The User-ID has been set to") & ": '" & NewUserID & "'."
            MsgBox(msg, MsgBoxStyle.Information, RM.GetString("User-ID Set"))
        End If

    End Sub

    ''' <summary>
    ''' Primary picks which pair of settings and globals is used. With no stored key the user is
    ''' asked for a key to set; with one stored, a reset code is needed to clear it. Every early
    ''' exit returns before Set_Program_Logos runs.
    ''' </summary>
    Public Sub SetRemoveCompanyID(Primary As Boolean)

        Dim CurrentCompanyID As String
        Dim msg As String = ""
        Dim FeedlotCompanyID As String
        Dim NewCompanyID As String = ""
        Dim TestCompanyID As String = ""
        Dim ExistingCompanyIDHash As String
        Dim Resp As MsgBoxResult

        If Primary Then
            CurrentCompanyID = mod_EncryptionFunctions.Get_CompanyID_From_Encrypted_CompanyID(My.Settings.CompanyID_Hash)
            FeedlotCompanyID = CompanyID
            ExistingCompanyIDHash = My.Settings.CompanyID_Hash
        Else
            CurrentCompanyID = mod_EncryptionFunctions.Get_CompanyID_From_Encrypted_CompanyID(My.Settings.SecondaryCompanyID_Hash)
            FeedlotCompanyID = SecondaryCompanyID
            ExistingCompanyIDHash = My.Settings.SecondaryCompanyID_Hash
        End If

        ' The stored key being empty is the only thing that decides between setting and resetting.
        If ExistingCompanyIDHash = "" Then
            NewCompanyID = InputBox(RM.GetString("Enter the Company-ID key you receieved from JALNENEX") & ":", RM.GetString("Enter New Company-ID"))
            'verify a new value was entered
            If NewCompanyID = "" Then Exit Sub
            'verify integrity of new key
            TestCompanyID = mod_EncryptionFunctions.Get_CompanyID_From_Encrypted_CompanyID(NewCompanyID)
            ' A key that decrypts to an empty string is taken as invalid.
            If TestCompanyID = "" Then
                msg = RM.GetString("The Company-ID key you entered is invalid.") & "  " & RM.GetString("Please check your key and try again.")
                MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Invalid Company-ID Key"))
                Exit Sub
            End If
            'if encrypted ID verifies, we're good to go, so remove the admin indicator and set CompanyID to TestCompanyID
            FeedlotCompanyID = TestCompanyID
            ' The admin marker is rewritten only for the confirmation text. CompanyID is later set
            ' from TestCompanyID with "_ADMIN" still in it. Example: "X1_ADMIN" is shown as "X1
            ' (Administrator)".
            If FeedlotCompanyID.Contains("_ADMIN") Then
                FeedlotCompanyID = FeedlotCompanyID.Replace("_ADMIN", "")
                FeedlotCompanyID &= " (Administrator)"
            End If

            'confirm the new Company-ID with the user
            If Primary Then
                msg = RM.GetString("This will set the Company-ID for this copy of") & " " & ProgramNameMedium & " " & RM.GetString("to")
            Else
                msg = RM.GetString("This will set the Secondary Company-ID for this copy of") & " " & ProgramNameMedium & " " & RM.GetString("to")
            End If
            msg &= ": '" & FeedlotCompanyID & "'." & vbCrLf & vbCrLf &
                      RM.GetString("Do you wish to continue?")

            Resp = MsgBox(msg, MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, RM.GetString("Confirm Company-ID Setting"))
            If Resp = MsgBoxResult.Cancel Then Exit Sub
            ' The key is stored exactly as entered, still encrypted. Reading it back needs
            ' Get_CompanyID_From_Encrypted_CompanyID, as at the top of this sub.
            If Primary Then My.Settings.CompanyID_Hash = NewCompanyID Else My.Settings.SecondaryCompanyID_Hash = NewCompanyID
            My.Settings.Save()
            If Primary Then CompanyID = TestCompanyID Else SecondaryCompanyID = TestCompanyID
            If Primary Then
                msg = RM.GetString("The Company-ID has been set to") & ": '" & TestCompanyID & "'."
                MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Company-ID Set"))
            Else
                msg = RM.GetString("The Secondary Company-ID has been set to") & ": '" & TestCompanyID & "'."
                MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Secondary Company-ID Set"))
            End If

        Else
            'remove activity and set new empty variables
            Dim ResetEntry As String = ""
            Dim ResetCompanyIDTest As String = ""
            ' Both forms of the admin marker are stripped, so the reset code is compared against
            ' the bare Company-ID.
            If FeedlotCompanyID.Contains("_ADMIN") Then FeedlotCompanyID = FeedlotCompanyID.Replace("_ADMIN", "") Else If FeedlotCompanyID.Contains(" (Administrator)") Then FeedlotCompanyID = FeedlotCompanyID.Replace(" (Administrator)", "")

            If Primary Then
                ResetEntry = InputBox(RM.GetString("Enter the Company ID Reset Code") & ":", RM.GetString("Remove Company-ID Setting"))
            Else
                ResetEntry = InputBox(RM.GetString("Enter the Secondary Company ID Reset Code") & ":", RM.GetString("Remove Secondary Company-ID Setting"))
            End If
            If ResetEntry = "" Then Return 'user clicked cancel
            ResetCompanyIDTest = mod_EncryptionFunctions.Get_CompanyID_From_Encrypted_CompanyID(ResetEntry)
            ' A reset code must decrypt to the bare Company-ID plus "_RESET". For a stored "X1" or
            ' "X1_ADMIN" it must decrypt to "X1_RESET".
            If ResetCompanyIDTest <> FeedlotCompanyID & "_RESET" Then
                msg = RM.GetString("The Reset Code you entered was not correct.") & "  " & RM.GetString("Please check the code and try again.")
                MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Invalid Reset Code"))
                Exit Sub
            End If
            'confirm with the user and then clear the Company-ID setting
            If Primary Then
                msg = RM.GetString("This action will reset the Company ID setting for this copy of") & " " & ProgramNameMedium & "." & vbCrLf & vbCrLf &
                          RM.GetString("Do you wish to continue?")
            Else
                msg = RM.GetString("This action will reset the Secondary Company ID setting for this copy of") & " " & ProgramNameMedium & "." & vbCrLf & vbCrLf &
                          RM.GetString("Do you wish to continue?")
            End If

            Resp = MsgBox(msg, MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, RM.GetString("Confirm Reset of Company-ID Setting"))
            If Resp = MsgBoxResult.Cancel Then Exit Sub
            ' Resetting the primary Company-ID also clears the secondary one, both in settings and
            ' in memory. Resetting the secondary leaves the primary alone.
            If Primary Then

                My.Settings.CompanyID_Hash = ""
                My.Settings.SecondaryCompanyID_Hash = ""
            Else
                My.Settings.SecondaryCompanyID_Hash = ""
            End If
            My.Settings.Save()
            If Primary Then
                CompanyID = ""
                SecondaryCompanyID = ""
            Else
                SecondaryCompanyID = ""
            End If
            If Primary Then
                msg = RM.GetString("The Company-ID setting for this copy of") & " " & ProgramNameMedium & " " & RM.GetString("has been reset.")
                MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Company-ID Reset"))
            Else
                msg = RM.GetString("The Secondary Company-ID setting for this copy of") & " " & ProgramNameMedium & " " & RM.GetString("has been reset.")
                MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Secondary Company-ID Reset"))
            End If

        End If
        'do last thing whether setting or resetting Company-ID, which is re-assign company-specific resources
        Set_Program_Logos()

    End Sub


    ''' <summary>
    ''' All child forms are closed first. The new file, connection and feedlot record are created
    ''' only when Auto_Save is on.
    ''' </summary>
    Public Sub Create_Farm()

        Dim Response As MsgBoxResult
        Dim NewFarmName As String   'unformatted name
        Dim TestNewFarmName As String = "" 'unformatted name to hold the next farm name to test for proper name
        Dim NewFarmNameIsGood As Boolean = True 'Assume good farm name and then run through the checks
        Dim msg As String = ""
        Dim NewFarmFileName As String 'with the date/time stamp added to the file name
        Dim NewFarmFolderPathAndName As String

        ' A form that fails to close is skipped so the rest still close.
        For Each fmChild As Form In FormMain.MdiChildren
            Try
                fmChild.Close()
            Catch ex As Exception
            End Try
        Next

        If My.Settings.Auto_Save = True Then
            'get a new farm name that is not in use
            Do
                ' The flag is reset on each pass. Otherwise one rejected name would make every
                ' later name fail too.
                NewFarmNameIsGood = True
                ' GetGoodFarmName returning "" is taken as Cancel. A name that cleans to "" (only
                ' spaces, or a bracket first) is refused the same way.
                NewFarmName = GetGoodFarmName()
                If GetCleanFarmName(NewFarmName) = "" Then Exit Sub 'user clicked cancel, so go back
                FormMain.Refresh()

                ' check that NewFarmName is not the name of an existing farm or a farm in the backup folders
                ' ensure checks against existing file name with no date-time stamp
                ' also check that the file name is not already in use:
                Dim CleanTestNewFarmName As String = GetCleanFarmName(NewFarmName)
                Dim TestFarmNames() As String = Directory.GetFiles(Current_Farms_Folder_Path)
                For Each TestFarmName As String In TestFarmNames
                    TestNewFarmName = GetCleanFarmName(TestFarmName)

                    ' Both names are cleaned and trimmed, so date-time stamps and stray spaces
                    ' cannot hide a clash with an existing file.
                    If Trim(TestNewFarmName) = Trim(CleanTestNewFarmName) Then
                        NewFarmNameIsGood = False
                        Exit For
                    End If

                Next

                ' now check the name agains backup folders
                Dim BackupFarmNames() As String = Directory.GetDirectories(Backup_Farms_Folder_Path)
                ' The backup folders are checked only if no current file already matched.
                If NewFarmNameIsGood = True Then
                    For Each BackupFarmName As String In BackupFarmNames
                        If GetFolderName(BackupFarmName) = CleanTestNewFarmName Then
                            NewFarmNameIsGood = False
                            Exit For
                        End If
                    Next
                End If

                If NewFarmNameIsGood = False Then
                    msg = "'" & CleanTestNewFarmName & "' " & RM.GetString("is already in use.") & vbCrLf &
                          RM.GetString("Please select another name.")
                    MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Farm Name In Use"))
                End If

            Loop Until NewFarmNameIsGood = True

            'Farm name is good
            NewFarmName = GetCleanFarmName(NewFarmName)

            'in case dir does not already exist
            Directory.CreateDirectory(Current_Farms_Folder_Path)
            ' Only the file name carries the date-time stamp. The feedlot record and the title bar
            ' use the clean name.
            NewFarmFileName = AddTimeDateStampToFarmName(NewFarmName, True)
            NewFarmFolderPathAndName = Current_Farms_Folder_Path & "\" & NewFarmFileName

            'set up DB file and the connection string
            Try
                If VerboseLogging Then Write_To_Log_Message("Before Call Create_Farm_DB")
                Create_Farm_DB(NewFarmFolderPathAndName)
            Catch ex As Exception
                'this error generated from create farm db - so just exit, errormessage was already generated within modDBfunctions.Create_Farm_DB()
                Exit Sub
            End Try

            If Not NewFarmFolderPathAndName = "" Then
                Try
                    'check to see if a connection already exists and close if it does (Note - this is different than making sure a Feedlot is open)
                    If VerboseLogging Then Write_To_Log_Message("Before SQLConn.Close")
                    ' The old connection is closed and the collector run so SQLite releases its
                    ' file before a new connection opens.
                    With SQLConn
                        .Close()
                        GC.Collect()
                        GC.WaitForPendingFinalizers()
                    End With
                Catch ex As Exception
                End Try

                ' And make the connection to the new file
                Try
                    If VerboseLogging Then Write_To_Log_Message("Before OpenSQLConnectionWithPW(FarmPathAndName, SQLDBPassword)")
                    If VerboseLogging Then Write_To_Log_Message("FarmPathAndName = " & NewFarmFolderPathAndName)
                    ' The password is masked in the log.
                    If VerboseLogging Then Write_To_Log_Message("SQLDBPassword = ********")
                    OpenSQLConnectionWithPW(NewFarmFolderPathAndName, SQLDBPassword)
                Catch ex As Exception
                    Throw New System.ApplicationException(ErrMsg(ex, "Error trying to set up the connection to the new database file."))
                End Try

                ' currentFarm is set only after the connection opens. On failure the exception
                ' leaves its previous value.
                currentFarm = NewFarmFolderPathAndName
                curFarmName = NewFarmName

            End If

            ' This covers a connection that is still closed at this point.
            If SQLConn.State = ConnectionState.Closed Then SQLConn.Open()

            'setting up the feedlot in the DB
            Try
                Farm = New clsFarm(NewFarmName, Today)
            Catch ex As Exception
                Throw New System.ApplicationException(ErrMsg(ex, "Error creating Feedlot object."))
            End Try

            Dim FeedlotInsertOK As Boolean = False
            Try
                DBAddFeedlot(NewFarmName, Today, Farm)
                FeedlotInsertOK = True
            Catch ex As Exception
                Throw New System.ApplicationException(ErrMsg(ex, "Error adding Feedlot data to the DB."))
            End Try

            ' The connection string is saved only after the feedlot row is inserted. A failed
            ' insert throws before any setting changes.
            If FeedlotInsertOK Then
                My.Settings.Item("JALNENEX_FeedlotConnectionString") = SQLConnStr
                My.Settings.Save()
            End If
            ' The new file is read in as Load_Farm does, so CurFeedlot, Economics, Recipes and the
            ' other lists are its own and not those of the feedlot open before.
            DBLoadEntireFeedlot(currentFarm)

        End If

        FormMain.Text = ProgramNameMedium & " (" & NewFarmName & ")"
        FormMain.Refresh()
        SetMenusToFarm()
        Show_Default_Opening_Screen()
    End Sub

    ''' <summary>
    ''' With Auto_Save on, the open file is copied to a new stamped name and the connection reopened
    ''' on it; the old file stays. With it off, the temp working file is copied out to the chosen
    ''' path and a new temp copy is made from it.
    ''' </summary>
    Public Sub Save_Farm_As()

        'This can be done with a click of 'Save Feedlot As...' or when a new feedlot is created and is where a name is 
        ' chosen for the feedlot.

        'save current farm
        Dim FarmToSave As String = currentFarm
        'new farmname that will be chosen
        Dim FarmFileNameNoExt As String = ""
        Dim FarmFilePath As String = ""
        Dim GoodName As Boolean = False 'default - bad name

        Dim Response As MsgBoxResult
        Dim msg As String = ""

        If FarmToSave = "" Then Exit Sub 'no farm open yet to save

        ' Sub-Name borrowed from prior versions where DB was a .mdb or .mdf file

        ' the current DB file has to be in a temp file because SQLite does not allow
        ' the file to be copied while it is open/being-used.  so,
        ' 1) select 'save as...' dialog file path and name
        ' 2) Auto-close DB
        ' 3) attempt to move/copy file
        If My.Settings.Auto_Save Then

            Dim NewFarmFileNameWithDateTime As String
            Dim newCopyPathAndName As String


            With FormMain.SaveFileDialog
                .Title = RM.GetString("Save Feedlot As...")
                .InitialDirectory = Current_Farms_Folder_Path
                .FileName = GetCleanFarmName(currentFarm)
                .AddExtension = True
                .DefaultExt = MainFileExtension
                .Filter = ProgramNameMedium & " " & RM.GetString("Files") & "|*" & MainFileExtension
                ' The dialog repeats until the name has none of Path.GetInvalidFileNameChars or
                ' the user cancels. Cancel leaves the sub.
                Do While GoodName = False
                    If (.ShowDialog() = DialogResult.OK) Then
                        FarmFileNameNoExt = Path.GetFileNameWithoutExtension(.FileName)
                        FarmFilePath = Path.GetDirectoryName(.FileName)
                        ' Check if FileName has invalid chars in the name part
                        If FarmFileNameNoExt.IndexOfAny(Path.GetInvalidFileNameChars()) > -1 Then
                            GoodName = False
                        Else
                            GoodName = True
                        End If
                        If GoodName = False Then
                            msg = RM.GetString("Feedlot Names must begin with a letter and can only contain letters, numbers and the underscore ('_') character.")
                            MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Invalid Feedlot Name"))
                        End If
                    Else
                        Exit Sub
                    End If
                Loop
            End With

            ' An empty name here means the dialog returned nothing usable.
            If FarmFileNameNoExt = "" Then Exit Sub ' user clicked cancel

            'in case dir does not already exist
            Directory.CreateDirectory(Current_Farms_Folder_Path)
            ' Ask the user if they want the new file name to override the feedlot name stored on the Feedlot table
            msg = RM.GetString("Would you like to change the Feedlot Name (on the 'Feedlot' screen) to this new name?") & vbCrLf & vbCrLf & vbTab & RM.GetString("New Name") & ":  " & FarmFileNameNoExt
            ' DefaultButton2 makes No the default, so pressing Enter keeps the existing Feedlot
            ' name.
            Response = MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, RM.GetString("Change Feedlot Name?"))
            ' Now with the name we have an actual file path and filename
            ' Next new filename needs to be made with time on the end of the file-
            NewFarmFileNameWithDateTime = AddTimeDateStampToFarmName(FarmFileNameNoExt, True)
            newCopyPathAndName = FarmFilePath & "\" & NewFarmFileNameWithDateTime

            ' Overwrite is off here, so an existing file at the stamped path throws.
            File.Copy(currentFarm, newCopyPathAndName)

            currentFarm = newCopyPathAndName
            curFarmName = FarmFileNameNoExt
            ' The connection is moved to the new copy before UpdateFeedlotName runs. A chosen name
            ' change is therefore written into the new file, not the old one.
            SQLConn.Close()

            GC.Collect()
            GC.WaitForPendingFinalizers()
            OpenSQLConnectionWithPW(currentFarm, SQLDBPassword)
            If Response = MsgBoxResult.Yes Then UpdateFeedlotName(FarmFileNameNoExt)

            FormMain.Text = ProgramNameMedium & " (" & FarmFileNameNoExt & ")"
            FormMain.Refresh()

        Else

            'not auto-save - work with files

            'if not set and not auto-save -then set to user's folder
            If My.Settings.Last_Farm_File_Path = "" Then
                ' The default folder is saved once and used as the dialog's start folder from then
                ' on.
                My.Settings.Last_Farm_File_Path = Current_Farms_Folder_Path
                My.Settings.Save()
            End If

            Dim newCopyPathAndName As String
            Dim CopyPath_File_Name As String

            With FormMain.SaveFileDialog
                .Title = RM.GetString("Save Feedlot As...")
                .InitialDirectory = My.Settings.Last_Farm_File_Path
                .FileName = Path.GetFileNameWithoutExtension(currentFarm)
                .AddExtension = True
                .DefaultExt = MainFileExtension
                .Filter = ProgramNameMedium & " " & RM.GetString("Files") & "|*" & MainFileExtension
                Do While GoodName = False
                    If (.ShowDialog() = DialogResult.OK) Then
                        FarmFileNameNoExt = Path.GetFileNameWithoutExtension(.FileName)
                        FarmFilePath = Path.GetDirectoryName(.FileName)
                        ' Check if FileName has invalid chars in the name part
                        If FarmFileNameNoExt.IndexOfAny(Path.GetInvalidFileNameChars()) > -1 Then
                            GoodName = False
                        Else
                            GoodName = True
                        End If
                        If GoodName = False Then
                            msg = RM.GetString("Feedlot Names must begin with a letter and can only contain letters, numbers and the underscore ('_') character.")
                            MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Invalid Feedlot Name"))
                        End If
                    Else
                        Exit Sub
                    End If
                Loop

            End With

            If FarmFileNameNoExt = "" Then Exit Sub ' user clicked cancel

            'in case dir does not already exist

            Directory.CreateDirectory(Temp_Farm_Files_Folder_Path)
            msg = RM.GetString("Would you like to change the Feedlot Name (on the 'Feedlot' screen) to this new name?") & vbCrLf & vbCrLf & vbTab & RM.GetString("New Name") & ":  " & FarmFileNameNoExt
            Response = MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, RM.GetString("Change Farm Name?"))
            ' Without Auto_Save the saved file gets no date-time stamp, just the chosen name plus
            ' the extension. The copy below overwrites any file already there.
            newCopyPathAndName = FarmFilePath & "\" & FarmFileNameNoExt & MainFileExtension
            CopyPath_File_Name = Temp_Farm_Files_Folder_Path & "\" & FarmFileNameNoExt & MainFileExtension

            ' close db connection and file before resetting currentfarm
            ' currentFarm must be reset before attempting to reopen the connection
            ' (because the connection string is based on the current DB path-and-file)
            Try
                ' The connection is disposed and the collector run so the temp file's handle is
                ' released before it is copied and deleted.
                SQLConn.Dispose()

                GC.Collect()
                GC.WaitForPendingFinalizers()
            Catch ex As Exception
            End Try

            Application.DoEvents()

            ' now copy new file to new name/path location from temp file
            File.Copy(currentFarm_TempFile, newCopyPathAndName, True)

            Application.DoEvents()

            ' Now remove old temp file name because it is complete, 
            ' then set currentFarm_TempFile to newCopyPathAndName
            ' then set currentFarm to newCopyPathAndName

            Try
                ' A failed delete is ignored, so the old temp file can be left behind.
                File.Delete(currentFarm_TempFile)
            Catch ex As Exception
            End Try

            ' The order matters. The temp path and currentFarm are repointed first, then the saved
            ' file is copied back to the new temp path. After that the connection reopens on
            ' currentFarm.
            currentFarm_TempFile = CopyPath_File_Name
            currentFarm = newCopyPathAndName
            ' copy the real currentFarm into the new 
            File.Copy(currentFarm, currentFarm_TempFile, True)

            Application.DoEvents()

            ' reset connection to the db using the new DB name and path
            Try
                OpenSQLConnectionWithPW(currentFarm, SQLDBPassword)
            Catch ex As Exception
                msg = RM.GetString("Error") & ":  " & ex.Message & vbCrLf & vbCrLf &
                    RM.GetString("Load Canceled.  Please contact technical support.")
                MsgBox(msg, MsgBoxStyle.Critical, RM.GetString("Error Loading Feedlot File"))
                ' If the reopen fails, all open-feedlot state is cleared and the menus are
                ' disabled, so no stale path stays in use.
                Farm = Nothing
                currentFarm = ""
                Conn = Nothing
                ResetMenusToNoFarm()
                Exit Sub
            End Try

            SetMenusToFarm()

            'And update the program title bar:
            FormMain.Text = ProgramNameMedium & " (" & FarmFileNameNoExt & ")"
            FormMain.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' The open Feedlot form, CurFeedlot and the DB are updated in that order. An error is only
    ''' shown, not rethrown, so an earlier step may already have applied when a later one fails.
    ''' </summary>
    Public Sub UpdateFeedlotName(FeedlotName As String)

        Try

            'If the Feedlot Form is open, update the name shown on it
            If IsNothing(FormFeedlot) Then

                'Do Nothing 
            Else
                FormFeedlot.SetFeedlotName(FeedlotName)
            End If
            CurFeedlot.FeedlotName = FeedlotName
            DBEditFeedlot("", "FeedlotName", FeedlotName, CurFeedlot.FeedlotID)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' This does nothing when FormMain is Nothing. The Save item's visibility is not touched here.
    ''' </summary>
    Public Sub ResetMenusToNoFarm()
        If Not FormMain Is Nothing Then
            With FormMain
                .SaveAsToolStripMenuItem.Enabled = False
                .FeedlotToolStripMenuItem.Enabled = False
                .FeedlotToolStripMenuItem1.Enabled = False
                .TemplatesToolStripMenuItem.Enabled = False
                .TemplatesToolStripMenuItem1.Enabled = False
                .CattleToolStripMenuItem.Enabled = False
                .CattleToolStripMenuItem1.Enabled = False
                .FeedsToolStripMenuItem.Enabled = False
                .FeedsToolStripMenuItem2.Enabled = False
                .RecipesToolStripMenuItem.Enabled = False
                .RecipesToolStripMenuItem1.Enabled = False
                .SimulationsToolStripMenuItem.Enabled = False
                .SimulationsToolStripMenuItem1.Enabled = False
                .SimulationDGVToolStripMenuItem1.Enabled = False
                .SettingsToolStripMenuItem.Enabled = False
                .SettingsToolStripMenuItem1.Enabled = False
                .SettingsToolStripMenuItem2.Enabled = False
                .ToolsMenu.Enabled = False
            End With
        End If
    End Sub

    Public Sub SetMenusToFarm()
        If Not FormMain Is Nothing Then
            With FormMain
                ' The Save item is visible only when Auto_Save is off. Save As is enabled in both
                ' modes.
                If My.Settings.Auto_Save = True Then
                    .SaveToolStripMenuItem.Visible = False
                    .SaveAsToolStripMenuItem.Enabled = True
                Else
                    .SaveToolStripMenuItem.Visible = True
                    .SaveAsToolStripMenuItem.Enabled = True
                End If
                .FeedlotToolStripMenuItem.Enabled = True
                .FeedlotToolStripMenuItem1.Enabled = True
                .TemplatesToolStripMenuItem.Enabled = True
                .TemplatesToolStripMenuItem1.Enabled = True
                .CattleToolStripMenuItem.Enabled = True
                .CattleToolStripMenuItem1.Enabled = True
                .FeedsToolStripMenuItem.Enabled = True
                .FeedsToolStripMenuItem2.Enabled = True
                .RecipesToolStripMenuItem.Enabled = True
                .RecipesToolStripMenuItem1.Enabled = True
                .SimulationsToolStripMenuItem.Enabled = True
                .SimulationsToolStripMenuItem1.Enabled = True
                .SimulationDGVToolStripMenuItem1.Enabled = True
                .SettingsToolStripMenuItem.Enabled = True
                .SettingsToolStripMenuItem1.Enabled = True
                .SettingsToolStripMenuItem2.Enabled = True
                .ToolsMenu.Enabled = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only the Auto_Save mode does anything here. An empty FarmToLoad shows the open dialog. Any
    ''' other value is loaded directly.
    ''' </summary>
    Public Sub Load_Farm(Optional FarmToLoad As String = "")
        '     Sub-Name borrowed from prior versions where DB was a .mdb or .mdf file


        ' the current DB file has to be loaded in a temp file because SQLite does not allow
        ' the file to be copied while it is open/being-used.  so, 
        ' 1) select file to load from dialog
        ' 2) Auto-close DB
        ' 3) copy selected file to backup folder so that a valid copy exists
        ' 4) copy selected file to the current file folder (so 'current feedlot' will show in the "file / feedlots" list
        ' 5) delete the selected file from its original location
        ' 6) attempt to load the file

        Dim CleanPresentFarm As String = "" 'currentfarmname
        Dim BackupFolder As String = ""
        Dim CurrentFolder As String = ""
        Dim CurFileAndPathWithDateTime As String = ""
        Dim LoadFileAndPathWithDateTime As String = ""
        Dim FileAlreadyExistsInCurrent As Boolean = False
        Dim msg As String = ""

        'the below call is to File/Edit_Setting("Auto_Save",...) that will call this routine
        'if (a) setting is turned on
        If My.Settings.Auto_Save = True Then

            ' Despite its name, this holds the full path of the feedlot already open. Every early
            ' exit below copies it back into currentFarm, so the open feedlot stays current.
            Dim currentFarmMinusPath As String = currentFarm

            'for auto-save, there is only one location: JALNENEXFeedlot Data/User-ID/Farms
            'One could use 'save as' to move current feedlot to a new location
            'Backup is created by system on load 
            Directory.CreateDirectory(Current_Farms_Folder_Path)

            ' Cleared so the check below can tell that nothing was chosen.
            currentFarm = ""

            If FarmToLoad = "" Then
                With FormMain.OpenFileDialog
                    .Title = RM.GetString("Open Feedlot")
                    .InitialDirectory = Current_Farms_Folder_Path
                    .Filter = ProgramNameMedium & " " & RM.GetString("Files") & "|*" & MainFileExtension
                    .FileName = "" 'keep form from defaulting to the present feedlot. Confusing. It the user opens the window to select a feedlot, then the present one could be overridden with the exact same name.
                    If .ShowDialog() <> DialogResult.Cancel Then currentFarm = .FileName
                End With
            Else
                currentFarm = FarmToLoad
            End If

            ' A cancel or an empty selection restores the previous path and returns with the open
            ' feedlot untouched; with none open, the menus are set for no feedlot.
            If currentFarm = "" Then
                currentFarm = currentFarmMinusPath
                If currentFarm = "" Then ResetMenusToNoFarm()
                Exit Sub
            End If
            ' Mono's dialog and the command line give "/" paths, but the paths built below use "\".
            ' The paths compared with it below are turned the same way.
            currentFarm = currentFarm.Replace("/", "\")

            ' Picking the open file is refused. Going on would copy and then delete the file the
            ' connection is using.
            If currentFarm = currentFarmMinusPath.Replace("/", "\") Then
                CleanPresentFarm = GetCleanFarmName(currentFarm)
                msg = "'" & CleanPresentFarm & "' " & RM.GetString("is already open.") & "  " &
                      RM.GetString("Please select another Feedlot file and try again.")
                MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Feedlot Already Open"))
                currentFarm = currentFarmMinusPath
                Exit Sub
            End If

            ' for auto-save, we merely load the selected file directly from its stored location to the current user file area named GetCleanFileName(filepath)

            ' close db connection and file before resetting currentfarm
            ' currentFarm must be reset before attempting to reopen the connection
            ' (because the connection string is based on the current DB path-and-file)
            Try
                ' Close plus a forced collection lets SQLite release the old file before it is
                ' copied or deleted.
                SQLConn.Close()
                GC.Collect()
                GC.WaitForPendingFinalizers()
            Catch ex As Exception
            End Try

            ' From here CleanPresentFarm holds the clean name of the file being loaded, not of the
            ' one that was open.
            CleanPresentFarm = GetCleanFarmName(currentFarm)
            ' The backup folder is named by the clean feedlot name. Create_Farm checks new names
            ' against these folder names.
            BackupFolder = Backup_Farms_Folder_Path & "\" & CleanPresentFarm
            ' Despite its name, this is a file path: the farms folder plus the clean name with a
            ' fresh date-time stamp. Each load therefore opens a new copy.
            CurrentFolder = Current_Farms_Folder_Path & "\" & AddTimeDateStampToFarmName(CleanPresentFarm, True)
            LoadFileAndPathWithDateTime = GetCleanFarmName_w_DateTime(currentFarm)
            CurFileAndPathWithDateTime = BackupFolder & "\" & LoadFileAndPathWithDateTime

            'In case dir doesn't already exist (which it shouldn't)
            Directory.CreateDirectory(BackupFolder)

            ' Copy this file to backup folders and then current folder files:
            ' Note, the backup folder is simply a record of feedlot files before loading.

            If currentFarm <> CurFileAndPathWithDateTime.Replace("/", "\") Then
                ' Overwrite is on, so loading the same stamped file again replaces its earlier
                ' backup. When the source already is that backup path, nothing is copied and the
                ' flag stops the delete below.
                File.Copy(currentFarm, CurFileAndPathWithDateTime, True)
            Else
                FileAlreadyExistsInCurrent = True
            End If

            Try
                ' A failed copy is ignored. The open below then targets a file that may not exist
                ' and throws.
                File.Copy(currentFarm, CurrentFolder, True)
            Catch ex As Exception
            End Try

            'if the name of the file copied to Backup folder with date-time stamp is not the same as the file to load,
            'then delete the file/path to load from its original location
            'if the file saved to backup path with time-stamp is equal to the file in the Current file area with the same time stamp
            ' then don't delete it 
            If FileAlreadyExistsInCurrent = False Then
                ' The loaded file is deleted from where it was picked, so a load moves it into the
                ' farms folder. It is kept only when it already was the backup copy or is itself
                ' the new current copy.
                If currentFarm <> CurrentFolder Then
                    Try
                        File.Delete(currentFarm)
                    Catch ex As Exception
                    End Try
                End If
            End If

            'change name of currentFeedlot from the one possibly selected in the open dialog above to the
            'name of the new feedlot to load.
            'set currentFarm to the copy of the file that was made and moved to the Current farm folder
            currentFarm = CurrentFolder 'elim need for temp file
            curFarmName = CleanPresentFarm

            ' The flag is set only while the child forms close, so their close code can see that a
            ' load is in progress.
            Loading_Farm = True
            ' Move all screens by closing them -- then when simulation is run, 
            ' any calls for reports that require the simulation to be run will be able to know that the 
            ' load file routine has not completed work and thus the simulation should not be run.
            For Each fmChild As Form In FormMain.MdiChildren
                Try
                    fmChild.Close()
                Catch ex As Exception
                End Try
            Next
            Loading_Farm = False
            ' A screen brought forward while the others closed may have reloaded and so reopened
            ' the old connection, whose connection string cannot be changed while it is open.
            SQLConn.Close()

            Dim OpenConnectionOK As Boolean = False
            Try
                OpenSQLConnectionWithPW(CurrentFolder, SQLDBPassword)
                If SQLConn.State = ConnectionState.Open Then OpenConnectionOK = True Else OpenConnectionOK = False
            Catch ex As Exception
                Throw New System.ApplicationException(ErrMsg(ex, "Error opening a connection to the Feedlot DB."))
            End Try

            If OpenConnectionOK Then
                ' If the connection string is Nothing or 13 characters or fewer, an empty string
                ' is saved instead.
                If Not IsNothing(SQLConnStr) AndAlso SQLConnStr.Length > 13 Then
                    My.Settings.Item("JALNENEX_FeedlotConnectionString") = SQLConnStr
                    My.Settings.Save()
                Else
                    My.Settings.Item("JALNENEX_FeedlotConnectionString") = ""
                    My.Settings.Save()
                End If
            End If


            Try
                FormMain.Cursor = System.Windows.Forms.Cursors.WaitCursor
                DBLoadEntireFeedlot(currentFarm)
                FormMain.Cursor = System.Windows.Forms.Cursors.Default
            Catch ex As Exception
                msg = RM.GetString("Error") & ":  " & ex.Message & vbCrLf & vbCrLf &
                    RM.GetString("Load Canceled.  Please contact technical support.")
                MsgBox(msg, MsgBoxStyle.Critical, RM.GetString("Error Loading Feedlot File"))
                Dim ErrorMessage As String = ex.ToString
                Dim ErrorMsgFilePath = My.Application.Info.DirectoryPath & "\ErrorLog.txt"
                ' WriteAllText replaces the log file each time, so only the latest load error is
                ' kept.
                IO.File.WriteAllText(ErrorMsgFilePath, ErrorMessage)
                CurFeedlot = Nothing
                currentFarm = ""
                Conn = Nothing
                ResetMenusToNoFarm()
                Exit Sub
            End Try

            SetMenusToFarm()

            'And update the program title bar:
            FormMain.Text = ProgramNameMedium & " (" & CleanPresentFarm & ")"
            FormMain.Refresh()

            Show_Default_Opening_Screen()

        End If

    End Sub

    ''' <summary>
    ''' Setting keys must match one of the listed spellings; Email and Address 2 accept several
    ''' forms. For an unknown key nothing is assigned, but the settings are still saved. The colour
    ''' cases use CType, so a Value that is not a Color throws.
    ''' </summary>
    Public Sub Edit_Setting(ByVal Setting As String, ByVal Value As Object)

        Dim NeedToSaveTheFile As Boolean = False
        Dim NeedToSetRowColors As Boolean = False
        Dim NeedToCheckIfMetric As Boolean = False
        Dim NeedToSetRowColor_Odd As Boolean = False
        Dim NeedToSetRowColor_Even As Boolean = False
        Dim NeedToSetDGVHeadingModesBack As Boolean = False
        Dim NeedToRefreshFonts As Boolean = False

        Select Case Setting
            Case "User Name"
                My.Settings.UserName = Value
                NeedToSaveTheFile = True
            Case "Address"
                My.Settings.UserAddress = Value
                NeedToSaveTheFile = True
            Case "Address2", "Address 2"
                My.Settings.UserAddress2 = Value
                NeedToSaveTheFile = True
            Case "City"
                My.Settings.UserCity = Value
                NeedToSaveTheFile = True
            Case "State"
                My.Settings.UserState = Value
                NeedToSaveTheFile = True
            Case "Zip"
                My.Settings.UserZip = Value
                NeedToSaveTheFile = True
            Case "Country"
                My.Settings.UserCountry = Value
                NeedToSaveTheFile = True
            Case "Phone"
                My.Settings.UserPhone = Value
                NeedToSaveTheFile = True
            Case "Fax"
                My.Settings.UserFax = Value
                NeedToSaveTheFile = True
            Case "E-Mail", "E-mail", "Email", "EMail"
                My.Settings.UserEmail = Value
                NeedToSaveTheFile = True

            Case "Company Name"
                My.Settings.CompanyName = Value
                NeedToSaveTheFile = True
            Case "Company Phone"
                My.Settings.CompanyPhone = Value
                NeedToSaveTheFile = True
            Case "Company Fax"
                My.Settings.CompanyFax = Value
                NeedToSaveTheFile = True

            Case "Metric"
                My.Settings.Metric = CBool(Value)
                NeedToSetRowColors = True
            Case "EnergyUnits"
                My.Settings.EnergyUnits = Value
                NeedToSetRowColors = True
            Case "CurrencyUnits"
                My.Settings.CurrencyUnits = Value
                NeedToSetRowColors = True
            Case "MinorCurrencyUnits"
                My.Settings.MinorCurrencyUnits = Value
                NeedToSetRowColors = True
            Case "Show_Recipes_Amt_DM"
                ' At least one recipe amount column stays on. Turning DM off while AF is off turns
                ' AF back on, and the AF case below does the same the other way round.
                My.Settings.Show_Recipes_Amt_DM = CBool(Value)
                If My.Settings.Show_Recipes_Amt_DM = False Then
                    If My.Settings.Show_Recipes_Amt_AF = False Then My.Settings.Show_Recipes_Amt_AF = True
                End If
                NeedToSetRowColors = True
            Case "Show_Recipes_Amt_AF"
                My.Settings.Show_Recipes_Amt_AF = CBool(Value)
                If My.Settings.Show_Recipes_Amt_AF = False Then
                    If My.Settings.Show_Recipes_Amt_DM = False Then My.Settings.Show_Recipes_Amt_DM = True
                End If
                NeedToSetRowColors = True
            Case "Show_Recipes_Per_DM"
                My.Settings.Show_Recipes_Per_DM = CBool(Value)
                NeedToSetRowColors = True
            Case "Show_Recipes_Per_AF"
                My.Settings.Show_Recipes_Per_AF = CBool(Value)
                NeedToSetRowColors = True
            Case "ProgramFont"
                My.Settings.ProgramFont = Value
                NeedToSetRowColors = True
            Case "ProgramFontEmphatic"
                My.Settings.ProgramFontEmphatic = Value
                NeedToSetRowColors = True
            Case "OddRowColor"
                My.Settings.OddRowColor = CType(Value, Color)
                NeedToSetRowColors = True
            Case "EvenRowColor"
                My.Settings.EvenRowColor = CType(Value, Color)
                NeedToSetRowColors = True
            Case "CellErrorBackColor"
                My.Settings.CellErrorBackColor = CType(Value, Color)
                NeedToSetRowColors = True
            Case "CellValidBackColor"
                My.Settings.CellValidBackColor = CType(Value, Color)
                NeedToSetRowColors = True
            Case "JALNENEX_Feedlot_FolderPath"

                Dim CurrentFeedlotFolder As String = My.Settings.JALNENEX_Feedlot_FolderPath
                ' Value is the parent folder, and the program name is added to it. Example:
                ' "D:\Data" becomes "D:\Data\" & ProgramNameMedium.
                Dim NewFeedlotFolder As String = CStr(Value) & "\" & ProgramNameMedium

                My.Settings.JALNENEX_Feedlot_FolderPath = NewFeedlotFolder

                ' The new path is saved before Set_Feedlot_Folder_Structure runs.
                My.Settings.Save()
                NeedToSetRowColors = True
                Set_Feedlot_Folder_Structure()

        End Select

        ' This save runs on every call, whatever the key.
        My.Settings.Save()
        Application.DoEvents()

        If NeedToSetRowColors = True Then
            Select Case Setting
                Case "ProgramFont", "OddRowColor", "EvenRowColor"
                Case "Metric"


            End Select
        End If


    End Sub

End Module
