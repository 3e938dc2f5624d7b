' Chooses the culture that localized strings are looked up in, and lists the languages whose
' resource files are present. SetRegionalData either follows the machine's culture and saves its
' parent language name to the settings, or maps the saved language name to a culture name. In both
' cases it then sets the thread's UI culture and rebuilds RM. Get_Available_Languages turns each
' known resource file name into a display name through RM, so RM must already exist when it runs.
' The one-argument overload switches only between English and Spanish and leaves the saved
' settings alone.
Imports System.IO
Imports System.Globalization
Imports System.Threading
Imports System.Resources

Partial Module mod_RegionalSettingsCode
  Public ResMgr As ResourceManager
  Public curCulture As CultureInfo
  ''' <summary>
  ''' Copy of the thread's culture, taken at the start of SetRegionalData before the UI culture is
  ''' changed.
  ''' </summary>
  Public orgCulture As CultureInfo
  Public RM As clsResMgr
  Public UseRegionalSettings As Boolean = True
  ''' <summary>
  ''' Culture name derived from the saved language. It keeps its previous value, initially "en-US",
  ''' when the saved name matches no case in SetRegionalData.
  ''' </summary>
  Public LanguageSetting As String = "en-US"

  Public Function Get_Available_Languages() As List(Of String)
    Dim language_names As New List(Of String)
    Dim language_file_names As New List(Of String)

    Dim resource_files = FileIO.FileSystem.GetFiles(Resources_Folder_Path, FileIO.SearchOption.SearchTopLevelOnly, "*.resources")
    For Each resource_file In resource_files
      ' The folder prefix is stripped (split at "\" and "/") so the bare file names match the cases
      ' in Get_Language_Name. Files not listed there give "" and are skipped.
      language_file_names.Add(GetCleanFarmName_w_DateTime(resource_file))
    Next

    If language_file_names.Count > 0 Then
      For i As Integer = 0 To language_file_names.Count - 1
        ' Display names come from RM, so the list is shown in the current UI language.
        Dim language = Get_Language_Name(language_file_names(i))
        If language <> "" Then
          language_names.Add(language)
        End If
      Next
    End If

    Dim english_index As Integer = -1
    If language_names.Count > 0 Then
      For i As Integer = 0 To language_names.Count - 1
        ' Compares against the same localized string that Get_Language_Name returns for the
        ' neutral file, so the match holds whatever UI language is active.
        If language_names(i) = RM.GetString("English") Then
          english_index = i
          Exit For
        End If
      Next
    End If

    ' Moves English to the front; an index of 0, or -1 when English is absent, leaves the list as
    ' it is. For example, ["Spanish","English","German"] gives index 1 and becomes
    ' ["English","Spanish","German"].
    If english_index > 0 Then
      language_names.RemoveAt(english_index)
      language_names.Insert(0, RM.GetString("English"))
    End If

    Return language_names
  End Function

  Public Function Get_Language_Name(ByVal Language_FileName As String) As String
    Select Case Language_FileName
      Case "AMTSdotCattle.resources"
        Return RM.GetString("English")
      Case "AMTSdotCattle.es.resources"
        Return RM.GetString("Spanish")
      Case "AMTSdotCattle.es-MX.resources"
        Return RM.GetString("Spanish (Mexican)")
      Case "AMTSdotCattle.pt.resources"
        Return RM.GetString("Portuguese")
      Case "AMTSdotCattle.de.resources"
        Return RM.GetString("German")
      Case "AMTSdotCattle.it.resources"
        Return RM.GetString("Italian")
      Case "AMTSdotCattle.fr.resources"
        Return RM.GetString("French (Canadian)")
      Case "AMTSdotCattle.ja.resources"
        Return RM.GetString("Japanese")
      Case "AMTSdotCattle.pl.resources"
        Return RM.GetString("Polish")
      Case "AMTSdotCattle.zh-Hans.resources"
        Return RM.GetString("Chinese")
      Case "AMTSdotCattle.ru.resources"
        Return RM.GetString("Russian")
      Case "AMTSdotCattle.sk.resources"
        Return RM.GetString("Slovak")
      Case "AMTSdotCattle.cs.resources"
        Return RM.GetString("Czech")
      Case Else
        Return ""
    End Select
  End Function

  Public Sub SetRegionalData()
    ' Passing False ignores the user's overrides of the culture's formats and gives the culture's
    ' default settings.
    orgCulture = New CultureInfo(Threading.Thread.CurrentThread.CurrentCulture.Name, False)
    If My.Settings.UseRegionalSettings Then
      ' Use pc settings
      curCulture = New CultureInfo(Threading.Thread.CurrentThread.CurrentCulture.Name, False)
      ' The parent of a specific culture is its neutral culture; for example, "es-MX" gives "es",
      ' whose English name "Spanish" is what gets saved as the language.
      If curCulture.Parent.EnglishName.Contains("Chinese") Then
        ' A Chinese language is saved only when either company identifier matches this value;
        ' otherwise English is saved.
        If ((CompanyID = "King Tellara") OrElse (SecondaryCompanyID = "King Tellara")) Then
          My.Settings.Language = curCulture.Parent.EnglishName
          My.Settings.Save()
        Else
          My.Settings.Language = "English"
          My.Settings.Save()
        End If
      Else
        My.Settings.Language = curCulture.Parent.EnglishName
        My.Settings.Save()
      End If

    Else
      ' A name with no case here, including an empty setting, leaves LanguageSetting unchanged.
      Select Case My.Settings.Language
        Case "English"
          LanguageSetting = "en-US"
        Case "Spanish"
          LanguageSetting = "es"
        Case "Spanish (Mexican)"
          LanguageSetting = "es-MX"
        Case "Portuguese"
          LanguageSetting = "pt"
        Case "German"
          LanguageSetting = "de"
        Case "Italian"
          LanguageSetting = "it"
        Case "Portuguese (Brazil)"
          LanguageSetting = "pt-BR"
        Case "French (Canadian)"
          LanguageSetting = "fr"
        Case "Polish"
          LanguageSetting = "pl"
        Case "Russian"
          LanguageSetting = "ru"
        Case "Ukrainian"
          LanguageSetting = "uk"
        Case "Japanese"
          LanguageSetting = "ja-JP"
        Case "Chinese"
          LanguageSetting = "zh-Hans"
        Case "Czech"
          LanguageSetting = "cs"
        Case "Slovak"
          LanguageSetting = "sk"
      End Select
      ' The CultureInfo constructor throws for a name the system does not recognise. The fallback
      ' then saves English, so the next start takes the English path instead.
      Try
        curCulture = New CultureInfo(LanguageSetting, False)
      Catch ex As Exception
        ' These strings come from the RM that existed before this call, since RM is rebuilt only
        ' at the end.
        Dim Msg = RM.GetString("Your system does not support the selected language, so the default language, English, will be used instead.") & ControlChars.NewLine & ControlChars.NewLine
        Msg &= RM.GetString("Please contact JALNENEX for assistance.")
        MsgBox(Msg, MsgBoxStyle.Information, RM.GetString("Language Not Supported"))
        My.Settings.Language = "English"
        My.Settings.Save()
        LanguageSetting = "en-US"
        curCulture = New CultureInfo(LanguageSetting, False)
      End Try

    End If

    ' Only the UI culture changes; CurrentCulture, which drives number and date formatting, stays
    ' as it was.
    Thread.CurrentThread.CurrentUICulture = curCulture '<---- this is how we set the current locale
    ' Created only after the UI culture is set, so it is built under the new culture.
    RM = New clsResMgr("AMTSdotCattle", Resources_Folder_Path)
  End Sub

  ''' <summary>
  ''' Accepts only "English" or "Spanish". Any other name exits before curCulture, the thread
  ''' culture or RM change, and nothing is saved to the settings.
  ''' </summary>
  Public Sub SetRegionalData(ByVal Language As String)
    Dim _language_setting As String = ""
    Select Case Language
      Case "English"
        _language_setting = "en-US"
      Case "Spanish"
        _language_setting = "es"
    End Select
    If _language_setting = "" Then
      Exit Sub
    End If
    curCulture = New CultureInfo(_language_setting, False)
    Thread.CurrentThread.CurrentUICulture = curCulture  '<---- this is how we set the current locale
    RM = New clsResMgr("AMTSdotCattle", Resources_Folder_Path)
  End Sub

End Module
