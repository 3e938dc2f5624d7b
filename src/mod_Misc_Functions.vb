' Shared helpers for feedlot and feedbank file names, a prompt for a new feedlot name, numeric
' format masks, analysis of nested composites, and spreadsheet number cells with limits per
' variable. The farm-name helpers work in pairs: AddTimeDateStampToFarmName first strips a name
' with GetCleanFarmName, then adds a date/time stamp in parentheses and MainFileExtension, and
' GetCleanFarmName removes that stamp again by cutting at the first parenthesis.
' Get_Feedbanks_List reads the folder held in Feedbanks_Folder_Path and builds display names with
' GetCleanFarmName_w_DateTime. The composite functions recurse through clsComposite.Feeds and
' treat any entry that is itself a clsComposite as a nested composite.
Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports DevComponents.DotNetBar

Module mod_Misc_Functions
    ''' <summary>
    ''' The doubled quote is the VB escape for one double-quote character, so the set is \ / : * ? "
    ''' &lt; &gt; | (nine characters).
    ''' </summary>
    Public Const DefIDUnChars As String = "\/:*?""<>|"
    Public Expired_Feedbanks As List(Of String)
    Public Non_Company_Feedbanks As List(Of String)

    ''' <summary>
    ''' Returns the index of the first character found in DefIDUnChars, or the length when none is
    ''' found, so callers test the result against the length: "a:b" gives 1, "ab" gives 2, and ""
    ''' gives 0, which equals its length.
    ''' </summary>
    Private Function ValidateChars(ByRef xId As String) As Integer
        Dim I As Integer
        Dim nLen As Integer = xId.Length
        For I = 0 To nLen - 1
            If DefIDUnChars.Contains(xId(I)) Then Return I
        Next
        Return nLen
    End Function

    ''' <summary>
    ''' Returns a status word instead of a Boolean: "EMPTY" for Nothing or "", "INVALID" when any
    ''' character from Path.GetInvalidFileNameChars occurs anywhere, otherwise "OK". Only file-name
    ''' characters are tested, so a full path containing "\" is reported as "INVALID".
    ''' </summary>
    Public Function Check_FileName_Validity(ByVal FileName As String) As String
        Dim IsValid As Boolean
        Dim I As Integer
        IsValid = True
        If String.IsNullOrEmpty(FileName) Then Return "EMPTY"
        For I = 0 To Path.GetInvalidFileNameChars().GetUpperBound(0)
            If FileName.IndexOf(Path.GetInvalidFileNameChars()(I)) >= 0 Then
                IsValid = False
                Exit For
            End If
        Next I
        If Not IsValid Then Return "INVALID"
        Return "OK"
    End Function

    Public Function IsFileNameValid(ByVal sFileName As String) As Boolean
        For Each c As Char In Path.GetInvalidFileNameChars
            If sFileName.IndexOf(c) > 0 Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Month, day and year are not padded and are joined by hyphens, while hour, minute and second
    ''' are each padded to two digits and run together. At 9:05:07 the time part is "090507" ("0905"
    ''' when AddSeconds is False), so the result reads "Name (M-D-YYYY 090507)" followed by
    ''' MainFileExtension.
    ''' </summary>
    Public Function AddTimeDateStampToFarmName(ByVal FarmName As String, Optional AddSeconds As Boolean = True) As String
        FarmName = GetCleanFarmName(FarmName)

        If Not AddSeconds Then Return FarmName & " (" & Now.Month & "-" & Now.Day & "-" & Now.Year & " " & Format(Hour(Now), "00") & Format(Minute(Now), "00") & ")" & MainFileExtension
        Return FarmName & " (" & Now.Month & "-" & Now.Day & "-" & Now.Year & " " & Format(Hour(Now), "00") & Format(Minute(Now), "00") & Format(Second(Now), "00") & ")" & MainFileExtension
    End Function

    ''' <summary>
    ''' Removes every occurrence of MainFileExtension, keeps the segment after the last "\" or "/",
    ''' then keeps only the trimmed text before the first "(" or ")". For example, "Lots\North
    ''' (stamp)" followed by the extension becomes "North". A name that itself contains a
    ''' parenthesis is also cut at that point.
    ''' </summary>
    Public Function GetCleanFarmName(ByVal FullFarmName As String) As String
        Dim TempString As String = ""
        Dim TempArray() As String
        Dim TempArray2() As String

        TempString = FullFarmName.Replace(MainFileExtension, "")
        TempArray = TempString.Split("\"c, "/"c)
        TempString = TempArray(TempArray.Length - 1)

        'Rip off the space and the date/time.
        TempArray2 = TempString.Split("("c, ")"c)
        TempString = Trim(TempArray2(0))


        Return TempString
    End Function

    ''' <summary>
    ''' Only the folder part is dropped. The extension and any date/time stamp stay in the result.
    ''' </summary>
    Public Function GetCleanFarmName_w_DateTime(ByVal FullFarmName As String) As String
        Dim TempString As String = ""
        Dim TempArray() As String = FullFarmName.Split("\"c, "/"c)

        TempString = TempArray(TempArray.Length - 1)

        Return TempString
    End Function

    ''' <summary>
    ''' Asks again until the entry has no invalid file-name characters. The first prompt shows
    ''' "Default Feedlot", and each later prompt shows the previous entry. An empty entry, which is
    ''' what InputBox gives on Cancel, returns "".
    ''' </summary>
    Public Function GetGoodFarmName() As String
        Dim uInfo As String = "Default Feedlot"
        Dim ValIsValid As Boolean = False

        'Check if name has disallowed characters
        Do Until ValIsValid = True
            uInfo = InputBox(RM.GetString("Enter the name of this new feedlot:"), RM.GetString("Enter New Feedlot Name"), uInfo)
            ValIsValid = True
            'Make sure user didn't hit cancel  
            If uInfo = "" Then Return ""
            If uInfo = "CANCEL" Then Return "" 'This should never happen... Since uInfo IS nothing if they just hit "Cancel" in the InputBox.

            'Check if input is valid...
            If uInfo.IndexOfAny(Path.GetInvalidFileNameChars) = -1 Then uInfo = Path.GetFileNameWithoutExtension(uInfo)
            If uInfo.IndexOfAny(Path.GetInvalidFileNameChars) > -1 Then
                ValIsValid = False
            Else
                ValIsValid = True
            End If
            If Not ValIsValid Then
                Dim Msg As String = RM.GetString("Farm_Name_Reqs_Msg")
                MsgBox(Msg, MsgBoxStyle.Information Or MsgBoxStyle.ApplicationModal, RM.GetString("Invalid Feedlot Name"))
            End If
        Loop

        Return uInfo
    End Function
    ''' <summary>
    ''' Returns the trimmed text after the last "\" or "/". A path ending in a separator therefore
    ''' gives "".
    ''' </summary>
    Public Function GetFolderName(ByVal DirectoryPath As String) As String
        Dim TempString As String = ""
        Dim TempArray() As String

        TempArray = DirectoryPath.Split("\"c, "/"c)
        TempString = TempArray(TempArray.Length - 1)
        TempString = Trim(TempString)

        Return TempString
    End Function

    ''' <summary>
    ''' Returns False at the first "-", double-quote, apostrophe, parenthesis, comma or period. When
    ''' FirstCharMustBeLetter is True, the first character must also match [A-Z] or [a-z]. "Corn-1"
    ''' gives False. "1Corn" gives False when a letter is required and True otherwise. An empty
    ''' string skips the loop, so it gives False when a letter is required and True otherwise.
    ''' </summary>
    Public Function IsFeedbankNameValid(ByVal inputText As String, Optional ByVal FirstCharMustBeLetter As Boolean = True) As Boolean
        Dim StrLen As Integer
        Dim NextChar As String
        Dim CurrentChar As String
        Dim CanAdd As Boolean
        CanAdd = True
        Dim FoundMatch As Boolean = False

        StrLen = inputText.Length

        For X As Integer = 1 To StrLen
            CurrentChar = Mid(inputText, X, 1)
            NextChar = Mid(inputText, X + 1, Len(inputText))

            'Determine if First Char is a letter.
            If X = 1 Then
                If CurrentChar Like "[A-Z]" Or CurrentChar Like "[a-z]" Then
                    FoundMatch = True
                Else
                    FoundMatch = False
                End If
            End If

            'VERIFY TO SEE IF STRING CURRSTR IS VALID...
            Select Case CurrentChar
                'UNAVAILABLE CHARACTER(S):
                Case "-", """", "'", "(", ")", ",", "."
                    CanAdd = False
                    Return CanAdd
                Case Else
            End Select
        Next

        If FoundMatch = False And FirstCharMustBeLetter = True Then Return False

        Return CanAdd
    End Function

    ''' <summary>
    ''' Wraps the DevComponents TaskDialogInfo constructor and passes Nothing for the three
    ''' constructor arguments that this helper does not expose.
    ''' </summary>
    Public Function CreateTaskDialogInfo(ByVal Title As String,
                                         ByVal Icon As eTaskDialogIcon,
                                         ByVal Header As String,
                                         ByVal DialogText As String,
                                         ByVal dlgBtn As eTaskDialogButton,
                                         ByVal dlgColor As eTaskDialogBackgroundColor,
                                         ByVal chkCommand As Command,
                                         ByVal Footer As String) As TaskDialogInfo
        Dim NewInfo As New TaskDialogInfo(Title, Icon, Header, DialogText, dlgBtn, dlgColor, Nothing, Nothing, chkCommand, Footer, Nothing)
        Return NewInfo
    End Function

    ''' <summary>
    ''' Looks for the fewest decimal places, from 0 to 6, at which Num leaves no remainder, and
    ''' returns a matching mask. For 2.5: 2.5 Mod 1 = 0.5, then 2.5 Mod 0.1 = 0, so Power is 1 and
    ''' the mask is "0.0". For 3 the mask is "0".
    ''' </summary>
    Public Function Get_Format_String(ByVal Num As Single) As String
        Dim Power As Integer = 0
        Dim IsFound As Boolean = False

        Num = CType(CType(Num, String), Single)
        Do Until IsFound = True
            If CDec(Num) Mod CDec(1 / (Math.Pow(10, Power))) = 0 Then
                IsFound = True
            Else
                Power += 1
            End If
            ' Caps the search so that a value with no exact short decimal form still ends the
            ' loop. Such a value gets the six-place mask.
            If Power > 6 Then IsFound = True
        Loop

        If Power > 6 Then Return "0.000000"

        Dim Str As String
        If Power = 0 Then
            Return "0"
        Else
            Str = "0."
            For X As Integer = 1 To Power
                Str = Str & "0"
            Next
            Return Str
        End If


    End Function

    ''' <summary>
    ''' Lists only files with the feedbank extension in the top level of Feedbanks_Folder_Path and
    ''' returns their display names, not their paths.
    ''' </summary>
    Public Function Get_Feedbanks_List() As List(Of String)
        Dim FBs_List As New List(Of String)

        Dim Display_Name As String
        Dim TempList As New List(Of String)

        Feedbanks_Folder_Path.Replace("\\", "\")

        Dim Object_Files As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Feedbanks_Folder_Path, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.jalnenex_feedbank")

        Dim MustBeFirst As New List(Of String)

        For Each item As String In Object_Files

            ' The test runs on the full path, so any feedbank file or folder name containing
            ' "JALNENEX Feeds" is hidden unless the setting allows it.
            If item.Contains("JALNENEX Feeds") Then
                If Not My.Settings.MyFeedbanks_Show_JALNENEX_Feedbank Then Continue For
            End If
            TempList.Add(item)

            ' Display names drop the folder (split at "\" and "/") and the .jalnenex_feedbank
            ' extension, and follow the order GetFiles returns.
            Display_Name = GetCleanFarmName_w_DateTime(item)
            Display_Name = Display_Name.Replace(".jalnenex_feedbank", "")

            FBs_List.Add(Display_Name)

        Next

        Dim Feedbanks_List As New List(Of String)

        Dim List_Of_Modified_Dates As New List(Of DateTime)
        Dim List_Of_Filenames As New List(Of String)
        Dim Displayed_Labels_w_Months As New List(Of String)
        Dim Displayed_Labels_w_Years As New List(Of String)


        Return FBs_List

    End Function

    ''' <summary>
    ''' Accepts any object that CType can turn into a Date and throws when it cannot. The output is
    ''' MM/DD/YYYY with zero padding whatever the culture, so day 5 of month 3 gives "03/05/" plus
    ''' the four-digit year.
    ''' </summary>
    Public Function To_US_Date_Format(ByVal objDate) As String
        Dim D As DateTime = CType(objDate, Date)
        Dim M As Integer = D.Month
        Dim Y As Integer = D.Year
        Dim dd As Integer = D.Day

        Return Format(M, "00") & "/" & Format(dd, "00") & "/" & Format(Y, "0000")
    End Function

    ''' <summary>
    ''' Shell starts regsvr32 with /s, which suppresses its message boxes, and returns without
    ''' waiting for it to finish. The dll is named without a folder.
    ''' </summary>
    Public Sub Register_SSCProt_DLL()
        Dim FilePath As String = My.Application.Info.DirectoryPath & "\" & "SSCProt.dll"
        Shell("regsvr32 /s sscprot.dll", AppWinStyle.MinimizedFocus)
    End Sub


    Public Function FormatNum(ByVal Value As Single, Optional ByVal MinNumDecs As Integer = 2) As String

    End Function

    ''' <summary>
    ''' Adds one for every nested composite at every depth, so the result is a count of inner
    ''' composites, not the maximum depth. A composite holding two composites, one of which holds a
    ''' third, gives 3. Nothing or an empty Feeds gives 0.
    ''' </summary>
    Public Function Get_Composite_Level(ByVal Comp As clsComposite) As Integer
        Dim nLevel As Integer = 0
        If Not IsNothing(Comp) Then
            If Not IsNothing(Comp.Feeds) Then
                If Comp.Feeds.Count > 0 Then
                    For X As Integer = 0 To Comp.Feeds.Count - 1
                        If TypeOf Comp.Feeds(X) Is clsComposite Then
                            nLevel += 1
                            nLevel += Get_Composite_Level(CType(Comp.Feeds(X), clsComposite))
                        End If
                    Next
                End If
            End If
        End If
        Return nLevel
    End Function

    ''' <summary>
    ''' Builds a depth-first list: the deepest composites first, then each direct child, then Comp
    ''' itself last. Each entry is built with the clsComposite constructor that takes a composite.
    ''' If A holds B and B holds C, the call on B returns [C, B]. On A, those two are added, the
    ''' direct child B is skipped as a duplicate ID, and A is appended, giving [C, B, A]. Nothing
    ''' gives an empty list.
    ''' </summary>
    Public Function Pull_Out_All_Interior_Composites(ByVal Comp As clsComposite) As List(Of clsComposite)
        'This will grab all interior composites, but flattened out, so there will be no
        'sub composites within the WHOLE list.
        Dim nList As New List(Of clsComposite)
        Dim BreakFlag As Boolean = False

        If IsNothing(Comp) Then Return nList
        If Not IsNothing(Comp.Feeds) Then
            If Comp.Feeds.Count > 0 Then
                'Middle Set
                For X As Integer = 0 To Comp.Feeds.Count - 1
                    If TypeOf Comp.Feeds(X) Is clsComposite Then
                        Dim Inside As List(Of clsComposite) = Pull_Out_All_Interior_Composites(CType(Comp.Feeds(X), clsComposite))
                        'Add on Inside Composites.
                        If Inside.Count > 0 Then
                            For Z As Integer = 0 To Inside.Count - 1
                                BreakFlag = False
                                If nList.Count > 0 Then
                                    For Y As Integer = 0 To nList.Count - 1
                                        ' Duplicates are matched by ID against everything added so
                                        ' far, so a composite that appears under several parents
                                        ' is listed once.
                                        If Inside(Z).ID = nList(Y).ID Then BreakFlag = True : Exit For
                                    Next
                                End If

                                If Not BreakFlag Then nList.Add(New clsComposite(Inside(Z)))
                            Next
                        End If

                        'ADD MIDDLE COMPOSITE
                        BreakFlag = False
                        If nList.Count > 0 Then
                            For Y As Integer = 0 To nList.Count - 1
                                If CType(Comp.Feeds(X), clsComposite).ID = nList(Y).ID Then BreakFlag = True : Exit For
                            Next
                        End If
                        If Not BreakFlag Then nList.Add(New clsComposite(CType(Comp.Feeds(X), clsComposite)))
                    End If
                Next
            End If
        End If

        'ADD FINAL SET
        nList.Add(New clsComposite(Comp))

        Return nList
    End Function

    ''' <summary>
    ''' Starts from a range of 0 to 100 with two decimals. The Select Case changes these per
    ''' variable name, and any name not listed keeps the defaults.
    ''' </summary>
    Public Function GetCellType(ByVal Variable As String) As NumberCellType
        Dim MinV As Single = 0
        Dim MaxV As Single = 100
        Dim OutDecPlaces As Integer = 2

        Dim OurCell As New NumberCellType
        Select Case Variable
            Case "Price"
                MaxV = 1000000

            Case "DM"
                MinV = 0.000001

            Case "CP"
                MaxV = 300

            Case "Fe", "Zn", "Cu", "Mn", "Se", "Co", "I", "Monensin", "Lasalocid",
                 "Decoquinate", "Beta Agonist", "Virginiamycin",
                 "Aureomycin", "Chlortetracycline", "Oxytetracycline", "Salinomycin", "Zinc Bacitracin",
                 "DON 3-Acetyl (ppm)", "DON 15-Acetyl (ppm)", "Zearalenone (ppm)", "Ochratoxin (ppm)", "T2 (ppm)", "Fumonisin B1 (ppm)", "Mold (CFU/g)", "Ergot (ppm)", "Slaframine (ppm)", "Patulin (ppm)", "Citrinin (ppm)", "Fumonisin B2 (ppm)", "Fumonisin B3 (ppm)"
                MaxV = 999999
                OutDecPlaces = 4

            Case "Aflatoxin G1 (ppb)", "Aflatoxin G2 (ppb)", "Aflatoxin B1 (ppb)", "Aflatoxin B2 (ppb)", "Vomitoxin (ppb)"
                MaxV = 100000000
                OutDecPlaces = 2

            Case "Yeast"
                MaxV = 1000000000
                OutDecPlaces = 0

            Case "Enzymes", "Toxin Binders"
                MaxV = 1000

            Case "VitA"
                MaxV = 2500000
                OutDecPlaces = 0

            Case "VitD", "VitE"
                MaxV = 1000000
                OutDecPlaces = 0

            Case "CHO_A1_kd", "CHO_C_kd"
                ' With both limits at 0, these cells accept only 0.
                MaxV = 0
                OutDecPlaces = 0

            Case "CHO_A2_kd", "CHO_A3_kd"
                MaxV = 10
                OutDecPlaces = 0

            Case "CHO_A4_kd"
                MaxV = 500
                OutDecPlaces = 0

            Case "CHO_B1_kd"
                MaxV = 150
                OutDecPlaces = 0

            Case "CHO_B2_kd"
                MaxV = 75
                OutDecPlaces = 0

            Case "CHO_B3_kd"
                MaxV = 15
                OutDecPlaces = 2

            Case "Prt_A_kd"
                MaxV = 100000
                OutDecPlaces = 0

            Case "Prt_B1_kd"
                MaxV = 500
                OutDecPlaces = 0

            Case "Prt_B2_kd"
                MaxV = 100
                OutDecPlaces = 0

            Case "Prt_B3_kd"
                MaxV = 50
                OutDecPlaces = 0

            Case "Prt_C_kd"
                MaxV = 0
                OutDecPlaces = 0

            Case "NEl_3X", "Inputted NEg (Mcal/kg)", "Inputted NEm (Mcal/kg)"
                ' This limit follows whatever DisplayEnergy returns for 25, not a fixed number.
                MaxV = DisplayEnergy(25)

            Case "dNDF_In_Vitro_Hours"
                MinV = 1
                MaxV = 200
                OutDecPlaces = 0
        End Select

        ' This runs after the Select Case, so any name containing either substring gets a maximum
        ' of 1 even if a case above set another limit. Contains is case-sensitive, which is why
        ' both spellings are tested.
        If Variable.Contains("Bioavailability") Or Variable.Contains("BioAvail") Then MaxV = 1

        With OurCell
            ' The decimal separator comes from the FarPoint regional defaults, so the cell matches
            ' the machine's number format.
            .DecimalSeparator = FarPoint.Win.SuperEdit.RegionalSettings.DefaultSettings.DecimalSeparator
            .LeadingZero = LeadingZero.UseRegional
            .DecimalPlaces = OutDecPlaces
            .MinimumValue = MinV
            .MaximumValue = MaxV
        End With

        Return OurCell
    End Function
End Module
