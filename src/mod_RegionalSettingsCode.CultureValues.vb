Imports System.Globalization

Partial Module mod_RegionalSettingsCode
    ''' <summary>
    ''' Maps text shown in the current language back to its English key; anything else is returned
    ''' unchanged.
    ''' </summary>
    Public Function CultureNeutralVal(ByVal Value As Object) As Object
        If TypeOf Value Is String Then
            Try
                For Each Entry As DictionaryEntry In ResMgr.GetResourceSet(CultureInfo.InvariantCulture, True, False)
                    If RM.GetString(CStr(Entry.Key)) = CStr(Value) Then Return Entry.Key
                Next
            Catch ex As Exception
            End Try
        End If
        Return Value
    End Function

    ''' <summary>
    ''' Shows an English key in the current language.
    ''' </summary>
    Public Function CultureSpecificVal(ByVal Value As Object) As Object
        If TypeOf Value Is String Then Return RM.GetString(CStr(Value))
        Return Value
    End Function
End Module
