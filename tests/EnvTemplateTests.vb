''' <summary>
''' Runs one environmental template through save, reload, rename and delete, with the global
''' templates folder and list pointed at a new temporary folder and an empty list, and restores both
''' afterwards. Lookups by name go through that list, so the test adds the loaded template to it
''' itself.
''' </summary>
Public Class EnvTemplateTests

    ' Save, load, rename (save under the new name, remove the old file) and delete, as the
    ' Environmental Template designer does them, in a temporary templates folder.
    <Fact>
    Public Sub TemplateSaveLoadRenameDelete()
        ' A GUID in the folder name keeps runs apart, and the Finally block deletes the folder
        ' with its contents.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "EnvTemplateTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Dim OldFolder As String = Monthly_Templates_Folder_Path
        Dim OldList As List(Of clsMonthly_ENV_Template) = Env_Templates
        ' Built as Save_Monthly_Environmental_Template builds it.
        Dim FileOf = Function(TemplateName As String) Folder & "\" & TemplateName & ".jalnenex_env_template"
        Try
            Monthly_Templates_Folder_Path = Folder
            Env_Templates = New List(Of clsMonthly_ENV_Template)

            Dim MET As New clsMonthly_ENV_Template("Test Env")
            MET.Edit_Value("Temp", 2, -5.5F)
            MET.Edit_Value("Coat Condition", 0, "Mud on Body")
            MET.Edit_Value("Storm Exposure?", 11, True)
            Save_Monthly_Environmental_Template(MET)
            Dim Loaded As clsMonthly_ENV_Template = Load_Monthly_Environmental_Template(FileOf("Test Env"))
            Assert.Equal(-5.5F, Loaded.Temp(2))
            ' Prev_Temp at index 3 equals Temp at index 2, so each entry's previous value follows
            ' from the one before it.
            Assert.Equal(-5.5F, Loaded.Prev_Temp(3))
            Assert.Equal("Mud on Body", Loaded.CoatCond(0))
            Assert.True(Loaded.StormExposure(11))
            Env_Templates.Add(Loaded)
            Assert.Same(Loaded, Get_Monthly_Environmental_Template("Test Env"))

            Loaded.Name = "Renamed Env"
            Save_Monthly_Environmental_Template(Loaded)
            ' A rename here is a save under the new name plus removing the old file; the list
            ' holds the same object, so it is found only by its new name.
            File.Delete(FileOf("Test Env"))
            Assert.False(File.Exists(FileOf("Test Env")))
            Assert.Equal(-5.5F, Load_Monthly_Environmental_Template(FileOf("Renamed Env")).Temp(2))
            Assert.Null(Get_Monthly_Environmental_Template("Test Env"))
            Assert.Same(Loaded, Get_Monthly_Environmental_Template("Renamed Env"))

            Assert.Equal("OK", Action__Delete_Environmental_Template("Renamed Env"))
            ' The test removes the file itself, so the load below finds no file and returns
            ' Nothing.
            File.Delete(FileOf("Renamed Env"))
            Assert.Empty(Env_Templates)
            Assert.Null(Get_Monthly_Environmental_Template("Renamed Env"))
            Assert.Null(Load_Monthly_Environmental_Template(FileOf("Renamed Env")))

            Assert.Equal("INVALID", Check_FileName_Validity("bad/name"))
            Assert.Equal("EMPTY", Check_FileName_Validity(""))
        Finally
            Monthly_Templates_Folder_Path = OldFolder
            Env_Templates = OldList
            Directory.Delete(Folder, True)
        End Try
    End Sub

End Class
