Imports System.Configuration
Imports System.Windows.Forms

''' <summary>
''' What the screen tests share: the program's settings, a screen shown on the open feedlot,
''' a screen's private handler run as its event runs it, and a group's cell edited on Cattle Groups.
''' </summary>
Friend Module TestScreens

    Friend ReadOnly Property ProgramSettings As Global.JALNENEX.Feedlot.My.MySettings
        Get
            Return Global.JALNENEX.Feedlot.My.Settings
        End Get
    End Property

    Friend Function RunPrivate(Screen As Object, Name As String, ParamArray Args() As Object) As Object
        Return Screen.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Screen, Args)
    End Function

    ''' <summary>
    ''' Shows a new screen of type T on the open feedlot, as OpenFormOfSpecifiedType does but outside
    ''' the main window, which is not shown here; Setup first sets the program's settings the
    ''' screen opens with. Runs Test on the screen, then closes it and puts back the settings and
    ''' the main window.
    ''' </summary>
    Friend Sub OnScreen(Of T As {Form, New})(Setup As Action(Of Global.JALNENEX.Feedlot.My.MySettings), Test As Action(Of T))
        Using Kept As New KeptSettings()
            FormMain = New frmMain()
            Dim Screen As T = Nothing
            Try
                Setup(ProgramSettings)
                Screen = New T()
                Screen.Show()
                Application.DoEvents()
                Test(Screen)
            Finally
                Answering(Sub() Screen?.Close())
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Enters Value in the Cattle Groups sheet's row tagged Tag, in the column of the group named
    ''' GroupName, and runs the screen's change handler as the sheet's edit runs it.
    ''' </summary>
    Friend Sub EditGroupCell(Screen As frmCattleGroupsMultiTabSpread, GroupName As String, Tag As String, Value As Object)
        Dim Sheet As FarPoint.Win.Spread.SheetView = Screen.fpsvCattleGroups
        Dim RowOf = Function(RowTag As String) Sheet.Rows.First(Function(r) CStr(r.Tag) = RowTag).Index
        Dim Col As Integer = Enumerable.Range(0, Sheet.ColumnCount).First(Function(c) Sheet.Cells(RowOf("GroupName"), c).Text = GroupName)
        Sheet.Cells(RowOf(Tag), Col).Value = Value
        Quietly(Sub() Screen.CattleGroupsDataChanged(RowOf(Tag), Col))
    End Sub

End Module

''' <summary>
''' The program's settings (which screens save) and main window as they are now; Dispose disposes
''' a main window made since and puts back the settings, saved, and the main window.
''' </summary>
Friend Class KeptSettings
    Implements IDisposable

    Private ReadOnly Kept As Dictionary(Of String, Object) = ProgramSettings.Properties.Cast(Of SettingsProperty)().ToDictionary(Function(p) p.Name, Function(p) ProgramSettings(p.Name))
    Private ReadOnly KeptMain As frmMain = FormMain

    Public Sub Dispose() Implements IDisposable.Dispose
        If FormMain IsNot KeptMain Then FormMain?.Dispose()
        FormMain = KeptMain
        For Each Setting In Kept
            If Not Equals(ProgramSettings(Setting.Key), Setting.Value) Then ProgramSettings(Setting.Key) = Setting.Value
        Next
        ProgramSettings.Save()
    End Sub

End Class

''' <summary>
''' A temp feedlot (TestFeedlot) for the screens' tests, in Projection mode as installed: a recipe,
''' two economic templates and two cattle groups of two periods each on the cheaper one, loaded
''' as Load_Farm loads the file; an environmental template and the main window the screens report
''' to. Dispose closes the screens and puts back the settings, templates and main window it found.
''' </summary>
Friend Class ScreenFeedlot
    Implements IDisposable

    Public ReadOnly DB As New TestFeedlot()
    Public Cheap As New clsEconomics("Cheap", #1/1/2024#)
    Public Dear As New clsEconomics("Dear", #2/1/2024#) With {
        .PurchasePrice = 3.1, .YardageFee = 0.55, .InterestOnAnimals = 7, .InterestOnFeed = 6.5, .TruckingInFee = 4,
        .ProcessingInFee = 9, .NumImplants = 2, .ImplantCost = 3.5, .BetaAgonistUsed = True, .SalePercentChoice = 70,
        .SaleSelectPrice = 2.4, .SaleChoicePrice = 2.6, .TruckingOutFee = 5, .SalesFee = 11}
    ''' <summary>Spring arrived last, so the screens list it first.</summary>
    Public Autumn, Spring As clsCattleGroup
    Private ReadOnly Kept As New KeptSettings()
    Private ReadOnly SavedEnv As List(Of clsMonthly_ENV_Template) = Env_Templates

    Public Sub New()
        ProgramSettings.ProgramMode = "Projection"
        Quietly(Sub()
                    DBAddFeedlot("Test Feedlot")
                    Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID()) With {
                        .DM = 88, .WorkingPrice = 250, .Inputted_NEm = 2, .NEm = 2, .Inputted_NEg = 1.3, .NEg = 1.3}
                    DBAddFeed(Corn)
                    Dim Ration As New clsRecipe("Finisher", New ArrayList From {Corn}, New List(Of Single) From {8})
                    Ration.RecipeFeedID.Add(0)
                    DBAddRecipe(Ration.Name, Ration.DateFormulated, Ration)
                    DBAddEconomics(Cheap.EconName, Cheap.EconDate, Cheap)
                    DBAddEconomics(Dear.EconName, Dear.EconDate, Dear)
                    Autumn = AddGroup("Autumn", #10/2/2023#)
                    Spring = AddGroup("Spring", #3/4/2024#)
                    DBLoadEntireFeedlot(DB.DBFile)
                End Sub)
        Dim Env As New clsMonthly_ENV_Template("Test Env")
        For Month As Integer = 0 To 11
            Env.Edit_Value("Temp", Month, Month - 5.0F)
        Next
        Env_Templates = New List(Of clsMonthly_ENV_Template) From {Env}
        FormMain = New frmMain()
    End Sub

    ''' <summary>
    ''' A group as Create Group makes it, with a second period made as Create Period makes it.
    ''' </summary>
    Friend Function AddGroup(Name As String, Arrival As Date) As clsCattleGroup
        Dim CG As New clsCattleGroup(Name, Arrival)
        CG.SetCattleGroupDefaultValues()
        CG.Economics = Cheap
        With CG.Periods(0)
            .PeriodName = "P1"
            .PeriodRecipeName = "Finisher"
            .PeriodStartDate = Arrival
            .PeriodStartNumAnimals = CG.NumAnimalsPurchased
            .PeriodInWeight = CG.PurchaseInWeight
            .PeriodDays = 60
            .PeriodInputtedADG = 1.5
            .PeriodDeathLossPerc = 1
        End With
        CG.Periods.Add(New clsPeriods(CG.Periods(0), "P2") With {.PeriodInputtedADG = 1.2})
        DBAddCattleGroup(CG.GroupName, CG.GroupArrivalDate, CG)
        Return CG
    End Function

    ''' <summary>
    ''' Shows the screen as the main menu opens it, and lets it finish loading.
    ''' </summary>
    Public Sub Show(Screen As Form)
        Quietly(Sub()
                    Screen.Show()
                    Application.DoEvents()
                End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Screen As Form In Application.OpenForms.Cast(Of Form).ToList()
            Screen.Close()
        Next
        Env_Templates = SavedEnv
        Kept.Dispose()
        DB.Dispose()
    End Sub

End Class
