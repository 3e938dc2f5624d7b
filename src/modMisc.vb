''' <summary>
''' Gathers helpers shared across the program: identity and counter values kept in My.Settings,
''' prompts and validation messages for grid edits and recipes, restoring bundled sample databases
''' and environment templates by copying them from the application folder, a heat-map color
''' calculator, and small array and combo-box lookups. The settings helpers call My.Settings.Save
''' right after each change, so values persist across restarts. GetProSource depends on GetUserID,
''' which can block on an input box until the user gives a usable ID or cancels. The three restore
''' routines are independent, and each swallows exceptions raised inside its Try block, so callers
''' get no sign of failure.
''' </summary>
Module modMisc

    ''' <summary>
    ''' Acts as a sentinel for "no real ID chosen yet": GetUserID and GetProSource treat a stored ID
    ''' equal to this value the same as an empty one.
    ''' </summary>
    Public Const DEFAULT_USERID As String = "JSMITH"
    ''' <summary>
    ''' GetProMill_ID always returns this value unchanged.
    ''' </summary>
    Public Const DEFAULT_MILL_ID As String = "JALNENEX"

    Public Sub MoveJALNENEXFolder(ByVal OldPath As String, NewPath As String)

        ' The True argument lets files already in NewPath with the same names be overwritten
        ' instead of raising an error.
        My.Computer.FileSystem.MoveDirectory(OldPath, NewPath, True)

    End Sub

    Public Sub Copy_JALNENEX_Cattle_Pro_Folder(ByVal OldPath As String, NewPath As String)
        ' No overwrite argument is passed, so the default of not overwriting applies and an
        ' existing file in NewPath causes an IOException.
        My.Computer.FileSystem.CopyDirectory(OldPath, NewPath)
    End Sub

    ''' <summary>
    ''' Returns the stored ID at once when it is real; otherwise it prompts, saves and returns the
    ''' answer. Example: a stored empty string sets Ans to the default, which keeps the loop below
    ''' running.
    ''' </summary>
    Public Function GetUserID() As String

        'Check if we need to get a User ID
        Dim Ans As String

        If IsNothing(My.Settings.UserID) Or My.Settings.UserID = "" Or My.Settings.UserID = DEFAULT_USERID Then
            Ans = DEFAULT_USERID
        Else
            Return My.Settings.UserID
        End If

        ' The box is prefilled with the previous answer, so clicking OK without editing returns
        ' the default again and repeats the prompt.
        While IsNothing(Ans) Or Ans = "" Or Ans = DEFAULT_USERID

            Ans = InputBox(RM.GetString("Please enter a User ID, for example, JSMITH:"), RM.GetString("Enter User ID"), Ans)
            ' InputBox returns an empty string on Cancel or a cleared box. Storing the default
            ' then makes the next call prompt again, because the default counts as unset.
            If Ans = "" Then
                My.Settings.UserID = DEFAULT_USERID
                My.Settings.Save()
                Return DEFAULT_USERID
            End If
        End While

        ' Reached only with a non-empty, non-default entry, which is saved immediately so later
        ' calls return it without prompting.
        My.Settings.UserID = Ans
        My.Settings.Save()

        Return Ans

    End Function

    ''' <summary>
    ''' Prefers CompanyID_Hash. When that is empty or Nothing, it falls back to the user ID and
    ''' prompts through GetUserID only when no real ID is stored.
    ''' </summary>
    Public Function GetProSource() As String

        If IsNothing(My.Settings.CompanyID_Hash) Or My.Settings.CompanyID_Hash = "" Then

            If IsNothing(My.Settings.UserID) Or My.Settings.UserID = "" Or My.Settings.UserID = DEFAULT_USERID Then
                Return GetUserID()
            Else
                Return My.Settings.UserID
            End If

        Else
            Return My.Settings.CompanyID_Hash
        End If

    End Function

    Public Function GetProMill_ID() As String

        Return DEFAULT_MILL_ID

    End Function

    ''' <summary>
    ''' Each call advances a counter stored in settings as zero-padded text and returns the new
    ''' value. Example: "00041" becomes 41, then 42, then "00042", which is saved and returned.
    ''' Values above 99999 simply grow to six digits.
    ''' </summary>
    Public Function GetProSourceID() As String

        Try
            Dim tempSourceID = CInt(My.Settings.TempSourceID)
            tempSourceID += 1
            My.Settings.TempSourceID = Format(tempSourceID, "00000")
            My.Settings.Save()
            Return My.Settings.TempSourceID

        Catch ex As System.Exception
            ' Reached when the stored text cannot convert to an integer, for example when it is
            ' empty; the conversion fails before the setting is changed.
            Return "00000"

        End Try

    End Function

    ''' <summary>
    ''' Loops on 10 ms sleeps until the clock passes the target, blocking the calling thread for the
    ''' whole delay. A zero or negative delay returns at once.
    ''' </summary>
    Public Sub DelayTimer(DelayInMilliSec As Long)
        Dim Start = Now
        Dim TimeOut = Start.AddMilliseconds(DelayInMilliSec)
        While Now < TimeOut
            System.Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Returns True and shows a warning when CGCount is 0 or 1, so callers should pass the current
    ''' group count and cancel the delete on True.
    ''' </summary>
    Public Function IsOnlyCattleGroup(CGCount As Integer) As Boolean

        Dim Msg As String
        Dim Caption As String

        Dim Ans As Boolean = False

        If CGCount <= 1 Then
            Ans = True
            Msg = "You must have at least one Cattle Group.   " &
                "If you wish to delete this Cattle Group, please create a new group and then " &
                " delete this one.  Alternatively, simply modify this one to your liking."
            Caption = "Cannot Delete Last Group"
            MessageBox.Show(Msg, Caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        Return Ans

    End Function

    ''' <summary>
    ''' Opens the vendor web page with the system's default handler; any failure shows an
    ''' informational message instead of propagating.
    ''' </summary>
    Public Sub GoToDranovikSystemsDotCom()

        Dim bError As String = ""
        Try
            Process.Start("http://feedlot-vendor.example/")
        Catch ex As Exception
            bError = RM.GetString("Could not open link.") + "  " + RM.GetString("Please ensure that you have a valid internet connection, and try again.")
            MsgBox(bError, MsgBoxStyle.Information, RM.GetString("Cannot Open JALNENEX Site"))
        End Try

    End Sub

    ''' <summary>
    ''' Validates only rows whose own cell type equals GeneralCellAsDateCT. It returns True only
    ''' after showing the warning, so the caller can reject the edit on True.
    ''' </summary>
    Function IsInvalidDate(ByVal ChangedRow As FarPoint.Win.Spread.Row, ByVal ChangedCell As FarPoint.Win.Spread.Cell) As Boolean

        Dim UnquotedNameMsg As String = ":"

        ' A row without its own cell type is never checked by this overload, even if its column or
        ' cell holds a date type.
        If IsNothing(ChangedRow.CellType) Then
            Return False
        End If

        If IsNothing(ChangedRow.Tag) Then
            UnquotedNameMsg = ":"
        ElseIf ChangedRow.Tag = "" Then
            UnquotedNameMsg = ":"
        Else
            ' A non-empty Tag names the field in the message. Example: Tag "Arrival" gives "The
            ' value you entered for 'Arrival':".
            UnquotedNameMsg = " " + RM.GetString("for") + " '" & ChangedRow.Tag & "':"
        End If

        If ChangedRow.CellType.Equals(GeneralCellAsDateCT) Then

            If Not IsDate(ChangedCell.Value) Then
                Dim INVALID_DATE_ENTERED As String = RM.GetString("The value you entered") & UnquotedNameMsg & vbNewLine & vbNewLine & vbTab & "'" & ChangedCell.Value & "'" & vbNewLine & vbNewLine & RM.GetString("is not a valid date.  Please try again.")
                Dim check1 As Integer = MessageBox.Show(INVALID_DATE_ENTERED, RM.GetString("Invalid Date Entered"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True

            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Resolves the cell type and the display name by precedence, row first, then column, then
    ''' cell. It validates when that cell type is GeneralCellAsDateCT or when the name contains
    ''' "DATE" in any case. Example: a column tagged "Ship Date" with a plain general cell type is
    ''' still checked.
    ''' </summary>
    Function IsInvalidDate(ByVal ChangedRow As FarPoint.Win.Spread.Row, ByVal ChangedCol As FarPoint.Win.Spread.Column, ByVal ChangedCell As FarPoint.Win.Spread.Cell) As Boolean

        Dim UnquotedNameMsg As String = ":"
        Dim INVALID_DATE_ENTERED As String
        Dim check1 As Integer

        ' The new GeneralCellType is replaced on every path through the Try, so it never reaches
        ' the checks below.
        Dim ChangingCellType As New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim ColumnName As String = ""

        Try

            If Not IsNothing(ChangedRow.CellType) Then
                ChangingCellType = ChangedRow.CellType

            ElseIf Not IsNothing(ChangedCol.CellType) Then
                ChangingCellType = ChangedCol.CellType

            ElseIf Not IsNothing(ChangedCell.CellType) Then
                ChangingCellType = ChangedCell.CellType

            Else
                ChangingCellType = Nothing
            End If

        Catch
            ' Any exception while reading the cell types makes the edit count as valid.
            Return False
        End Try


        ' A row Tag, even an empty one, takes precedence, so a column Tag mentioning DATE is
        ' ignored whenever the row has a Tag.
        If Not IsNothing(ChangedRow.Tag) Then
            ColumnName = ChangedRow.Tag

        ElseIf Not IsNothing(ChangedCol.Tag) Then
            ColumnName = ChangedCol.Tag


        ElseIf Not IsNothing(ChangedCell.Tag) Then
            ColumnName = ChangedCell.Tag

        Else
            ColumnName = Nothing

        End If


        'real stuff
        If IsNothing(ChangingCellType) And IsNothing(ColumnName) Then
            Return False

        ElseIf (Not IsNothing(ChangingCellType) AndAlso ChangingCellType.Equals(GeneralCellAsDateCT)) Or UCase(ColumnName).Contains("DATE") Then

            If IsNothing(ColumnName) Then
                UnquotedNameMsg = ":"
            ElseIf ColumnName = "" Then
                UnquotedNameMsg = ":"
            Else
                UnquotedNameMsg = " " + RM.GetString("for") + " '" + ColumnName + "':"
            End If

            If Not IsDate(ChangedCell.Value) Then
                INVALID_DATE_ENTERED = RM.GetString("The value you entered") & UnquotedNameMsg & vbNewLine & vbNewLine & vbTab & "'" & ChangedCell.Value & "'" & vbNewLine & vbNewLine & RM.GetString("is not a valid date.  Please try again.")
                check1 = MessageBox.Show(INVALID_DATE_ENTERED, RM.GetString("Invalid Date Entered"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True

            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns 0 when the total is within 0.005 of 100. This tolerance absorbs Single rounding, so
    ''' 99.996 passes and 99.99 does not. Otherwise it returns the dialog result as an Integer: OK
    ''' (1) when leaving the form, or Yes (6) or No (7) when asking whether to finish the recipe.
    ''' </summary>
    Public Function CheckForIncompleteRecipe(ByVal RecipeTotalPercent As Single, Optional ByVal LeavingForm As Boolean = False) As Integer

        Dim Msg As String
        Dim ReturnVal As Integer = 0

        If RecipeTotalPercent > 99.995 And RecipeTotalPercent < 100.005 Then
            Return 0
        End If

        'Recipe is incomplete
        If LeavingForm Then
            Msg = RM.GetString("You are leaving the Recipes screen, and the current Recipe is incomplete.  Its percent contributions do not add up to 100%.") & vbNewLine & vbNewLine &
                RM.GetString("All Cattle Groups using this Recipe will have INACCURATE RESULTS.") & vbNewLine & vbNewLine &
                RM.GetString("Please return to the Recipes screen and complete the Recipe as soon as possible.")
            ReturnVal = MessageBox.Show(Msg, RM.GetString("Incomplete Recipe"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else
            Msg = RM.GetString("You are leaving a Recipe and it is incomplete.  Its percent contributions do not add up to 100%.") & vbNewLine & vbNewLine &
                 RM.GetString("All Cattle Groups using this Recipe will have INACCURATE RESULTS.") & vbNewLine & vbNewLine &
                 RM.GetString("Would you like to complete the Recipe before leaving?")
            ReturnVal = MessageBox.Show(Msg, RM.GetString("Incomplete Recipe"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

        End If

        Return ReturnVal

    End Function

    ''' <summary>
    ''' Does nothing while the stored path points to an existing file. Otherwise it resets the path
    ''' to the standard file under Misc_Folder_Path and saves it. If that file is also missing, it
    ''' copies the bundled empty database from the application folder.
    ''' </summary>
    Public Sub RestoreEmptyDB()

        Try
            If Not IO.File.Exists(My.Settings.EmptyDBPathAndName) Then
                My.Settings.EmptyDBPathAndName = Misc_Folder_Path + "\Empty Feedlot" + MainFileExtension
                My.Settings.Save()

                If Not IO.File.Exists(My.Settings.EmptyDBPathAndName) Then

                    'if USER deleted the empty database, then restore it
                    Dim N = My.Application.Info.DirectoryPath + "\Empty Feedlot" + MainFileExtension

                    If IO.File.Exists(N) Then
                        IO.Directory.CreateDirectory(Misc_Folder_Path)
                        IO.File.Copy(N, My.Settings.EmptyDBPathAndName, True)
                        ' The unqualified EmptyDBPathAndName is updated only on this copy path,
                        ' not when the reset path already held a file.
                        EmptyDBPathAndName = My.Settings.EmptyDBPathAndName
                    End If
                End If
            End If


        Catch ex As Exception
            'do nothing

        End Try

    End Sub

    ''' <summary>
    ''' Keeps two copies of the sample database, one under Current_Farms_Folder_Path and one under
    ''' Misc_Folder_Path. Each copy is restored independently from the application folder only when
    ''' it is missing, so existing files are never replaced.
    ''' </summary>
    Public Sub RestoreSampleDB()

        Try
            Dim NewSampleDBPathAndName = Current_Farms_Folder_Path + "\Sample Feedlot" + MainFileExtension
            Dim SampleDBPathAndName = Misc_Folder_Path + "\Sample Feedlot" + MainFileExtension

            If Not IO.File.Exists(NewSampleDBPathAndName) Then

                'if USER deleted the sample database, then restore it
                Dim N = My.Application.Info.DirectoryPath + "\Sample Feedlot" + MainFileExtension

                If IO.File.Exists(N) Then
                    ' CreateDirectory does nothing when the folder already exists, so calling it
                    ' before each copy is harmless.
                    IO.Directory.CreateDirectory(Current_Farms_Folder_Path)
                    IO.File.Copy(N, NewSampleDBPathAndName, True)
                End If
            End If

            If Not IO.File.Exists(SampleDBPathAndName) Then

                'if USER deleted the sample database, then restore it
                Dim N = My.Application.Info.DirectoryPath + "\Sample Feedlot" + MainFileExtension

                If IO.File.Exists(N) Then
                    IO.Directory.CreateDirectory(Misc_Folder_Path)
                    IO.File.Copy(N, SampleDBPathAndName, True)
                End If
            End If

        Catch ex As Exception
            'do nothing

        End Try
    End Sub

    ''' <summary>
    ''' Restores the Cold, Med and Hot sample environment templates from the application folder.
    ''' Each file is copied only when it is missing and its bundled source exists.
    ''' </summary>
    Public Sub RestoreSampleEnvTemplates()

        'Don't copy over these files if they already exist
        If IO.Directory.Exists(Monthly_Templates_Folder_Path) AndAlso My.Computer.FileSystem.GetFiles(Monthly_Templates_Folder_Path, FileIO.SearchOption.SearchTopLevelOnly, "*.jalnenex_env_template").Count > 0 Then
            Exit Sub
        End If

        Try

            'COLD
            Dim MonthlyTemplatePathAndName = Monthly_Templates_Folder_Path + "\Sample Env - Cold.jalnenex_env_template"
            Dim SampleMonthlyTemplatePathAndName = My.Application.Info.DirectoryPath + "\Sample Env - Cold.jalnenex_env_template"

            If Not IO.File.Exists(MonthlyTemplatePathAndName) Then

                'if USER deleted the sample template, then restore it
                If IO.File.Exists(SampleMonthlyTemplatePathAndName) Then
                    IO.Directory.CreateDirectory(Monthly_Templates_Folder_Path)
                    IO.File.Copy(SampleMonthlyTemplatePathAndName, MonthlyTemplatePathAndName, True)
                End If
            End If


            'MEDIUM
            MonthlyTemplatePathAndName = Monthly_Templates_Folder_Path + "\Sample Env - Med.jalnenex_env_template"
            SampleMonthlyTemplatePathAndName = My.Application.Info.DirectoryPath + "\Sample Env - Med.jalnenex_env_template"

            If Not IO.File.Exists(MonthlyTemplatePathAndName) Then

                'if USER deleted the sample template, then restore it
                If IO.File.Exists(SampleMonthlyTemplatePathAndName) Then
                    IO.Directory.CreateDirectory(Monthly_Templates_Folder_Path)
                    IO.File.Copy(SampleMonthlyTemplatePathAndName, MonthlyTemplatePathAndName, True)
                End If
            End If

            'HOT
            MonthlyTemplatePathAndName = Monthly_Templates_Folder_Path + "\Sample Env - Hot.jalnenex_env_template"
            SampleMonthlyTemplatePathAndName = My.Application.Info.DirectoryPath + "\Sample Env - Hot.jalnenex_env_template"

            If Not IO.File.Exists(MonthlyTemplatePathAndName) Then

                'if USER deleted the sample template, then restore it
                If IO.File.Exists(SampleMonthlyTemplatePathAndName) Then
                    IO.Directory.CreateDirectory(Monthly_Templates_Folder_Path)
                    IO.File.Copy(SampleMonthlyTemplatePathAndName, MonthlyTemplatePathAndName, True)
                End If
            End If

        Catch ex As Exception
            'do nothing

        End Try
    End Sub

    ''' <summary>
    ''' Asks before economic values are overwritten. Button2 (No) is the default, so pressing Enter
    ''' declines, and only an explicit Yes returns True.
    ''' </summary>
    Public Function PromptForPermanentSaveOfEconChanges(ByVal EconTemplateName As String, ByVal CattleGroupName As String) As Boolean

        Dim Msg As String
        Dim Caption As String
        Dim msgButtons As MessageBoxButtons
        Dim msgIcon As MessageBoxIcon
        Dim msgDefaultButton As MessageBoxDefaultButton
        Dim Result As DialogResult

        Msg = RM.GetString("Applying the Economic Template will overwrite the current economic values in the Cattle Group.") &
        vbNewLine & vbNewLine &
        RM.GetString("Do you want to apply the Economic Template:") &
        vbNewLine & vbNewLine &
        vbTab & EconTemplateName &
        vbNewLine & vbNewLine &
        RM.GetString("To the Cattle Group:") &
        vbNewLine & vbNewLine &
        vbTab & CattleGroupName

        Caption = RM.GetString("Apply Economic Template?")
        msgButtons = MessageBoxButtons.YesNo
        msgIcon = MessageBoxIcon.Question
        msgDefaultButton = MessageBoxDefaultButton.Button2
        Result = MessageBox.Show(Msg, Caption, msgButtons, msgIcon, msgDefaultButton)

        If Result = Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same confirmation pattern as the economic prompt, worded for environmental values across all
    ''' Periods. No is the default button, and only Yes returns True.
    ''' </summary>
    Public Function PromptForPermanentSaveOfEnvChanges(ByVal EnvTemplateName As String, ByVal CattleGroupName As String) As Boolean

        Dim Msg As String
        Dim Caption As String
        Dim msgButtons As MessageBoxButtons
        Dim msgIcon As MessageBoxIcon
        Dim msgDefaultButton As MessageBoxDefaultButton
        Dim Result As DialogResult

        Msg = RM.GetString("Applying the Environmental Template will overwrite the current environmental values for all Periods in the Cattle Group.") &
        vbNewLine & vbNewLine &
        RM.GetString("Do you want to apply the Environmental Template:") &
        vbNewLine & vbNewLine &
        vbTab & EnvTemplateName &
        vbNewLine & vbNewLine &
        RM.GetString("To all Periods in the Cattle Group:") &
        vbNewLine & vbNewLine &
        vbTab & CattleGroupName

        Caption = RM.GetString("Apply Environmental Template?")
        msgButtons = MessageBoxButtons.YesNo
        msgIcon = MessageBoxIcon.Question
        msgDefaultButton = MessageBoxDefaultButton.Button2
        Result = MessageBox.Show(Msg, Caption, msgButtons, msgIcon, msgDefaultButton)

        If Result = Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the text before the first hyphen, for example "Corn-12" gives "Corn". An empty or
    ''' Nothing ID returns "". Other IDs must contain a hyphen: without one InStr returns 0, so Left
    ''' is asked for length -1 and throws.
    ''' </summary>
    Public Function GetFeedNameFromProFeedID(ByVal ProFeedID As String) As String
        If String.IsNullOrEmpty(ProFeedID) Then
            Return ""
        End If
        Return Left(ProFeedID, InStr(ProFeedID, "-") - 1)
    End Function

    ''' <summary>
    ''' Maps Value to a color in three bands. Inside the neutral band it returns the solid neutral
    ''' color with the given Alpha. Below the band, opacity rises linearly from 0 at NeutralValue to
    ''' 255 at MinValue. Above the band, it rises from 0 at NeutralValue to 255 at MaxValue. Outside
    ''' the band the Alpha argument is unused, and an unknown color name gives White.
    ''' </summary>
    Function HeatMapColor(Value As Single,
    MinValue As Single, NeutralValue As Single, NeutralRange As Single, MaxValue As Single,
       MinColor As String, NeutralColor As String, MaxColor As String,
       Alpha As Integer) As Color

        Dim MaxIntensity As Integer = 255
        Dim MinIntensity As Integer = 0

        Dim m1 As Single
        Dim m2 As Single

        Dim b1 As Single
        Dim b2 As Single

        Dim Intensity1 As Integer
        Dim Intensity2 As Integer

        Try

            'determining if between max and min is complicated due to varying ranges of values between decimals, ints, etc.  So max they get treated as decimals
            If Value >= NeutralValue - NeutralRange / 2 And Value <= NeutralValue + NeutralRange / 2 Then

                Select Case NeutralColor
                    Case "Red"
                        Return Color.FromArgb(Alpha, 255, 0, 0)
                    Case "Green"
                        Return Color.FromArgb(Alpha, 0, 255, 0)
                    Case "Blue"
                        Return Color.FromArgb(Alpha, 0, 0, 255)
                    Case "LimeGreen"
                        Return Color.FromArgb(Alpha, 50, 205, 50)
                    Case Else
                        Return Color.White
                End Select

            ElseIf Value < NeutralValue - NeutralRange / 2 Then

                ' The line runs through (MinValue, 255) and (NeutralValue, 0). Example: Min 0,
                ' Neutral 50, Value 20 gives m1 = -5.1, b1 = 255 and intensity 153. If MinValue
                ' equals NeutralValue, the Single division gives a non-finite slope, CInt then
                ' throws, and the Catch returns White.
                m1 = (MaxIntensity - MinIntensity) / (MinValue - NeutralValue)
                b1 = MaxIntensity - m1 * MinValue
                Intensity1 = CInt(m1 * Value + b1)
                ' Clamping keeps the alpha within the 0 to 255 range that FromArgb requires when
                ' Value lies beyond MinValue.
                If Intensity1 < MinIntensity Then
                    Intensity1 = MinIntensity
                ElseIf Intensity1 > MaxIntensity Then
                    Intensity1 = MaxIntensity
                End If

                Select Case MinColor
                    Case "Red"
                        Return Color.FromArgb(Intensity1, Color.Red)
                    Case "Green"
                        Return Color.FromArgb(Intensity1, Color.Green)
                    Case "Blue"
                        Return Color.FromArgb(Intensity1, Color.Blue)
                    Case "LimeGreen"
                        Return Color.FromArgb(Intensity1, Color.LimeGreen)
                    Case Else
                        Return Color.White
                End Select

            ElseIf Value > NeutralValue + NeutralRange / 2 Then

                ' This is the mirror of the lower band: the line runs through (NeutralValue, 0)
                ' and (MaxValue, 255), and values past MaxValue are clamped to 255.
                m2 = (MaxIntensity - MinIntensity) / (MaxValue - NeutralValue)
                b2 = MaxIntensity - m2 * MaxValue
                Intensity2 = CInt(m2 * Value + b2)
                If Intensity2 < MinIntensity Then
                    Intensity2 = MinIntensity
                ElseIf Intensity2 > MaxIntensity Then
                    Intensity2 = MaxIntensity
                End If

                Select Case MaxColor
                    Case "Red"
                        Return Color.FromArgb(Intensity2, Color.Red)
                    Case "Green"
                        Return Color.FromArgb(Intensity2, Color.Green)
                    Case "Blue"
                        Return Color.FromArgb(Intensity2, Color.Blue)
                    Case "LimeGreen"
                        Return Color.FromArgb(Intensity2, Color.LimeGreen)
                    Case Else
                        Return Color.White
                End Select

            Else
                ' Reached only when all three comparisons fail, as with a NaN Value or range.
                Return Color.White

            End If

        Catch ex As Exception
            Return Color.White

        End Try

    End Function

    ''' <summary>
    ''' Counts the elements equal to TrueOrFalse, so passing False counts the unset flags.
    ''' </summary>
    Function GetCountInBooleanArray(ByVal Bool() As Boolean, ByVal TrueOrFalse As Boolean) As Long
        Dim Cnt As Long = 0

        For Each B In Bool
            If B = TrueOrFalse Then
                Cnt += 1
            End If
        Next


        Return Cnt

    End Function

    ''' <summary>
    ''' Splits Value into its bits: element i is True when bit i is set (32 elements).
    ''' </summary>
    Function Convert_Value_To_Bit_Positions(ByVal Value As Integer) As Boolean()
        Dim Bits(31) As Boolean
        For i As Integer = 0 To 31
            ' The shift is arithmetic, so a negative Value sets element 31. Example: 5 sets
            ' elements 0 and 2, and -1 sets all 32.
            Bits(i) = ((Value >> i) And 1) = 1
        Next
        Return Bits
    End Function

    ''' <summary>
    ''' A combo cell type holds two parallel lists: ItemData holds the English keys and Items holds
    ''' the displayed text. This function finds the first ItemData entry equal to EnglishItem and
    ''' returns the Items entry at the same index. Any other cell type, empty input, no match or
    ''' exception returns "".
    ''' </summary>
    Public Function GetTranslatedItem(ByVal FarPointCellType As Object, ByVal EnglishItem As String) As String

        Try

            If TypeOf FarPointCellType Is FarPoint.Win.Spread.CellType.ComboBoxCellType Then

                If EnglishItem <> "" Then
                    Dim CBCT As New FarPoint.Win.Spread.CellType.ComboBoxCellType(CType(FarPointCellType, FarPoint.Win.Spread.CellType.ComboBoxCellType))
                    Dim Idx As Integer = -1

                    ' FindIndex returns the first match, so with duplicate keys the later entries
                    ' are never returned.
                    Idx = CBCT.ItemData.ToList.FindIndex(Function(x) x = EnglishItem)
                    If Idx >= 0 Then
                        Return CBCT.Items(Idx)
                    Else
                        Return ""
                    End If
                Else
                    Return ""
                End If

            Else
                Return ""

            End If

        Catch ex As System.Exception
            Return ""

        End Try

    End Function

    ''' <summary>
    ''' This is the reverse of GetTranslatedItem: it searches Items for the displayed text and
    ''' returns the ItemData key at that index. It returns "" in the same cases.
    ''' </summary>
    Public Function GetEnglishItem(ByVal FarPointCellType As Object, ByVal TranslatedItem As String) As String

        Try

            If TypeOf FarPointCellType Is FarPoint.Win.Spread.CellType.ComboBoxCellType Then

                If TranslatedItem <> "" Then
                    Dim CBCT As New FarPoint.Win.Spread.CellType.ComboBoxCellType(CType(FarPointCellType, FarPoint.Win.Spread.CellType.ComboBoxCellType))
                    Dim Idx As Integer = -1

                    Idx = CBCT.Items.ToList.FindIndex(Function(x) x = TranslatedItem)
                    If Idx >= 0 Then
                        Return CBCT.ItemData(Idx)
                    Else
                        Return ""
                    End If
                Else
                    Return ""
                End If

            Else
                Return ""

            End If

        Catch ex As System.Exception
            Return ""

        End Try

    End Function

End Module
