Module mod_Monthly_Template_Functions
    'Functions for Monthly Templates
    '>Environmental Parameters

    Public Sub Load_Monthly_Environmental_Templates()
        Env_Templates = New List(Of clsMonthly_ENV_Template)
        Monthly_Templates_Folder_Path.Replace("\\", "\")
        For Each MET_FileFound As String In My.Computer.FileSystem.GetFiles(Monthly_Templates_Folder_Path, FileIO.SearchOption.SearchTopLevelOnly, "*" & ".jalnenex_env_template")
            Dim MET As clsMonthly_ENV_Template = Load_Monthly_Environmental_Template(MET_FileFound)
            If Not IsNothing(MET) Then
                Env_Templates.Add(MET)
            End If
        Next
    End Sub

    Public Sub Save_Monthly_Environmental_Template(ByVal MET As clsMonthly_ENV_Template)
        Dim _File As String
        _File = Monthly_Templates_Folder_Path & "\" & MET.Name & ".jalnenex_env_template"

        Using fs As New IO.FileStream(_File, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
            Dim formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            formatter.Serialize(fs, MET)
            fs.Close()
        End Using
    End Sub


    Public Function Load_Monthly_Environmental_Template(ByVal MET_PathName As String) As clsMonthly_ENV_Template
        If IO.File.Exists(MET_PathName) Then
            Try
                Using fs As IO.FileStream = IO.File.OpenRead(MET_PathName)
                    Dim MET_temp As clsMonthly_ENV_Template
                    Dim deserializer As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    ' A file that names any type but the template stops here and is not loaded.
                    deserializer.Binder = New TemplateBinder()
                    MET_temp = CType(deserializer.Deserialize(fs), clsMonthly_ENV_Template)
                    fs.Close()
                    Return MET_temp
                End Using
            Catch ex As Exception When Log_Message(ex)
            Catch ex As Exception
                Return Nothing
            End Try
        Else
            Return Nothing
        End If
    End Function

    Public Function Get_Monthly_Environmental_Template(ByVal MET_Name As String) As clsMonthly_ENV_Template
        If Env_Templates.Count > 0 Then
            For i As Integer = 0 To Env_Templates.Count - 1
                If Env_Templates(i).Name = MET_Name Then
                    Return Env_Templates(i)
                End If
            Next
        End If
        Return Nothing

    End Function

    ''' <summary>
    ''' Lets a template file name only the template class; its arrays and strings need no lookup.
    ''' </summary>
    Private Class TemplateBinder
        Inherits System.Runtime.Serialization.SerializationBinder
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            If typeName = GetType(clsMonthly_ENV_Template).FullName Then Return GetType(clsMonthly_ENV_Template)
            Throw New System.Runtime.Serialization.SerializationException(typeName)
        End Function
    End Class

End Module
