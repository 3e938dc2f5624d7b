Imports System.Windows.Forms

''' <summary>
''' Feedlot files through the program's own routines, on files the test makes in a temp folder: a
''' new feedlot made, filled, closed and opened again, saved under a new name, a cancelled Open,
''' and the database password taken off and put back.
''' </summary>
Public Class FeedlotFileTests

    <Fact>
    Public Sub CreateAddAndReopenAFeedlot()
        Using New TestDataFolder()
            ' File › Create Feedlot, with the name typed into its prompt.
            Using New DialogAnswers("North Pens|OK")
                Create_Farm()
            End Using
            Dim DBFile As String = currentFarm
            Assert.Equal("North Pens", CurFeedlot.FeedlotName)
            ' The name that Day Steps' export and the other readers of the open feedlot take.
            Assert.Equal("North Pens", curFarmName)

            ' One economic template and one recipe, as their screens add them.
            DBAddEconomics("Spring Prices", #3/1/2024#, New clsEconomics("Spring Prices", #3/1/2024#))
            Dim Recipe As New clsRecipe("Finisher", CurFeedlot.Formulator)
            DBAddRecipe(Recipe.Name, Recipe.DateFormulated, Recipe)
            SQLConn.Close()
            currentFarm = ""
            ' A later start: the copy Load_Farm makes gets a new time stamp, not this file's name.
            Threading.Thread.Sleep(1100)

            ' File › Open after a restart, with the path as Mono's dialog gives it: a backup is
            ' kept and a new copy opened.
            Load_Farm(Path.GetFullPath(DBFile))
            Assert.True(File.Exists(Backup_Farms_Folder_Path & "\North Pens\" & Path.GetFileName(Path.GetFullPath(DBFile))))
            Assert.Equal("North Pens", CurFeedlot.FeedlotName)
            Assert.Contains(Economics, Function(x) x.EconName = "Spring Prices" AndAlso x.EconDate.Date = #3/1/2024#)
            Assert.Contains(Recipes, Function(x) x.Name = "Finisher")
        End Using
    End Sub

    <Fact>
    Public Sub SaveFeedlotAsWithTheNewName()
        Using Folder As New TestDataFolder()
            Using New DialogAnswers("East Pens|OK")
                Create_Farm()
            End Using
            Dim OldFile As String = currentFarm

            ' File › Save Feedlot As: a new file name, and Yes to making it the feedlot's name.
            Using New DialogAnswers(Folder.FolderPath & "/West Pens|Save", "Yes")
                Save_Farm_As()
            End Using
            Assert.Equal("West Pens", GetCleanFarmName(currentFarm))
            Assert.Equal("West Pens", FillFeedlots("", True).Single().FeedlotName)
            ' The file saved from keeps its name.
            SQLConn.Close()
            OpenSQLConnectionWithPW(OldFile, SQLDBPassword)
            Assert.Equal("East Pens", FillFeedlots("", True).Single().FeedlotName)
        End Using
    End Sub

    ''' <summary>
    ''' File › Open cancelled: at start-up, with no feedlot open, only what works without one stays
    ''' offered; with a feedlot open, that one stays the current feedlot.
    ''' </summary>
    <Fact>
    Public Sub ACancelledOpenLeavesTheFeedlotAsItWas()
        Using New TestDataFolder()
            Using New DialogAnswers("Cancel")
                Load_Farm("")
            End Using
            Assert.False(FormMain.FeedlotToolStripMenuItem.Enabled)
            Assert.False(FormMain.RecipesToolStripMenuItem1.Enabled)

            Using New DialogAnswers("South Pens|OK")
                Create_Farm()
            End Using
            Dim OpenFile As String = currentFarm
            Using New DialogAnswers("Cancel")
                Load_Farm("")
            End Using
            Assert.Equal(OpenFile, currentFarm)
            Assert.True(FormMain.FeedlotToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveAndAddTheDatabasePassword()
        Dim DBFile As String = Path.Combine(Path.GetTempPath(), "PasswordTest " & Guid.NewGuid().ToString("N") & ".jalnenex_gc")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Empty Feedlot.jalnenex_gc"), DBFile)
        Try
            VerboseLogging = False
            ' Opening the plain template copy adds the program's password.
            OpenSQLConnectionWithPW(DBFile, SQLDBPassword)
            Assert.False(OpensWithoutPassword(DBFile))

            ' Tools › Remove Database Password, with the file open as in the program.
            Assert.Equal(DBPWRemoveResult.RemovalCompleted, DBPasswordRemove(DBFile, SQLDBPassword))
            SQLConn.Close()
            Assert.True(OpensWithoutPassword(DBFile))
            Assert.Equal(DBPWStatus.NotProtected, DBPasswordStatus(DBFile, SQLDBPassword))

            ' Tools › Add Database Password.
            Assert.Equal(DBPWAddResult.AdditionCompleted, DBPasswordAdd(DBFile, SQLDBPassword))
            Assert.False(OpensWithoutPassword(DBFile))
            Assert.Equal(DBPWStatus.IsProtected, DBPasswordStatus(DBFile, SQLDBPassword))
        Finally
            SQLConn.Close()
            SQLConnStr = ""
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Try
                File.Delete(DBFile)
            Catch ex As Exception
            End Try
        End Try
    End Sub

    ''' <summary>Whether a plain connection with no password can read the Feedlot table.</summary>
    Private Function OpensWithoutPassword(DBFile As String) As Boolean
        Using DB As New Data.SQLite.SQLiteConnection("Data Source=" & DBFile & ";")
            Try
                DB.Open()
                Using Cmd As New Data.SQLite.SQLiteCommand("SELECT COUNT(*) FROM Feedlot;", DB)
                    Cmd.ExecuteScalar()
                End Using
                Return True
            Catch ex As Data.SQLite.SQLiteException
                Return False
            End Try
        End Using
    End Function

End Class

''' <summary>
''' A data folder in the temp folder as the start-up step lays it out (Set_Feedlot_Folder_Structure),
''' a new main window and no feedlot open; Dispose puts the program's settings and the open
''' feedlot's globals back and deletes the folder.
''' </summary>
Friend Class TestDataFolder
    Implements IDisposable

    ' The program's settings, not the test assembly's own My.
    Private ReadOnly Settings As Global.JALNENEX.Feedlot.My.MySettings = Global.JALNENEX.Feedlot.My.Settings
    Private ReadOnly OldFolder As String = Settings.JALNENEX_Feedlot_FolderPath
    Private ReadOnly OldTemplate As String = Settings.EmptyDBPathAndName
    Public ReadOnly FolderPath As String = Path.Combine(Path.GetTempPath(), "FeedlotFileTest " & Guid.NewGuid().ToString("N"))

    Public Sub New()
        VerboseLogging = False
        If RM Is Nothing Then RM = New clsResMgr("AMTSdotCattle", Path.GetTempPath())
        FormMain = New frmMain()
        Settings.JALNENEX_Feedlot_FolderPath = FolderPath
        Set_Feedlot_Folder_Structure()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SQLConn.Close()
        SQLConnStr = ""
        currentFarm = ""
        curFarmName = ""
        FormMain.Dispose()
        FormMain = Nothing
        Settings.JALNENEX_Feedlot_FolderPath = OldFolder
        Settings.EmptyDBPathAndName = OldTemplate
        Settings.Save()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Try
            Directory.Delete(FolderPath, True)
        Catch ex As Exception
        End Try
    End Sub

End Class

''' <summary>
''' Answers the dialogs a routine shows, one answer each, in turn, as a user would: "text|Button"
''' types the text into the dialog's text or file-name box and presses Button, "Button" only
''' presses it. A dialog past the answers is cancelled, so no test waits on it.
''' </summary>
Friend Class DialogAnswers
    Implements IDisposable

    Private ReadOnly Answers As Queue(Of String)
    Private WithEvents Poll As New Timer With {.Interval = 100, .Enabled = True}

    Public Sub New(ParamArray Answers() As String)
        Me.Answers = New Queue(Of String)(Answers)
    End Sub

    Private Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
        Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If Dialog Is Nothing Then Return
        If Answers.Count = 0 Then
            Dialog.DialogResult = DialogResult.Cancel
            Return
        End If
        Dim Answer() As String = Answers.Dequeue().Split("|"c)
        Dim Boxes As List(Of Control) = AllControls(Dialog)
        If Answer.Length > 1 Then Boxes.First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = Answer(0)
        Boxes.OfType(Of Button).First(Function(b) b.Text = Answer.Last()).PerformClick()
    End Sub

    Private Function AllControls(Parent As Control) As List(Of Control)
        Dim All As New List(Of Control)
        For Each Child As Control In Parent.Controls
            All.Add(Child)
            All.AddRange(AllControls(Child))
        Next
        Return All
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Poll.Dispose()
    End Sub

End Class
