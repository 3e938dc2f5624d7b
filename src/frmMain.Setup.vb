' Startup and menu handling for the main window: loading applies the font, localized captions and
' toolbar, refuses to run if the clock is earlier than Version_Creation_Date, records the
' last-opened date, then reads the logging flag and a feedlot path from the command line and opens
' that feedlot. Captions come from RM.GetString using the English text as the key. Menu handlers
' open child forms by type name, arrange or close MDI children, toggle the toolbar and status bar,
' and switch between English and Metric units. A unit switch saves settings first, then
' recalculates limits, cell types and open forms.
Imports System.Data.SQLite
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.Configuration
Imports DevComponents.DotNetBar

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Form and Controls Procedures"

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Setup must finish before the tick handler runs, because Setup sets VerboseLogging and
        ' loads the feedlot.
        Setup()
        ' Calls the tick handler directly once, so its work runs at load and not only when the
        ' handler's event fires.
        TimerMain_Tick(sender, e)

    End Sub

    Public Sub Setup()
        ' The font is set before any caption is assigned, so the captions are laid out in the
        ' configured font.
        Me.Font = My.Settings.ProgramFont
        SetupFormText()
        SetupToolStrip()
        SetJALNENEXUserVisibilities()

        ' If the clock is earlier than Version_Creation_Date, the user is told and End stops the
        ' whole program at once. Settings are not saved and no feedlot is loaded.
        If Now < Version_Creation_Date Then
            msg = RM.GetString("The date setting for this system has been set to a earlier date than the current date.") & " (" & My.Settings.DateLastOpened.ToShortDateString & ")." & vbCrLf & vbCrLf & RM.GetString("Please set your system date to the correct date and run the program again.")
            MsgBox(msg, vbInformation, RM.GetString("System Date Set Back"))
            End
        End If

        ' DateLastOpened only ever moves forward. It is saved right away, so the stored date
        ' survives even if a later step fails.
        If Now > My.Settings.DateLastOpened Then
            My.Settings.DateLastOpened = Now
            My.Settings.Save()
        End If

        ' This runs after SetJALNENEXUserVisibilities, so the update item stays hidden whatever
        ' that call set.
        mnuBtnCheckForUpdates.Visible = False

        'Get the command line arguments
        Dim vl As String = ""
        Dim [of] As String = ""
        ' Element 0 is the executable path, so a length above 1 means at least one real argument.
        ' For example, `prog.exe TRUE "C:\farm\a.db"` gives vl = "TRUE" and [of] = the quoted
        ' path.
        If Environment.GetCommandLineArgs IsNot Nothing Then
            If Environment.GetCommandLineArgs.Length > 1 Then
                Dim args() As String = Environment.GetCommandLineArgs
                Try
                    If Not IsNothing(args(1)) Then
                        vl = args(1)
                    End If
                    ' The first argument is the logging flag and the second is the feedlot path.
                    ' With only one argument, the path is left empty and args(1) is kept.
                    If args.Length > 2 AndAlso Not IsNothing(args(2)) Then
                        [of] = args(2)
                    End If
                Catch ex As Exception
                    ' This branch is reached only if reading the arguments fails, and then logging
                    ' is turned on verbosely.
                    vl = "TRUE"
                    [of] = ""
                End Try
            End If
        End If

        'Updating the Flag to the current setting if it wasn't passed in the command line
        If UCase(vl) = "TRUE" Then
            ' UCase makes the test ignore case, so "true" and "True" also turn logging on. A
            ' missing or different value turns it off.
            VerboseLogging = True
        Else
            VerboseLogging = False
        End If
        If VerboseLogging Then Write_To_Log_Message("After Retrieving CommandLineArgs" & vbCrLf &
                "CommandLineArgs = " & Environment.GetCommandLineArgs.ToString & vbCrLf & 'Has to be a string, not an array
                "Verbose_Logging = " & vl & vbCrLf &
                "OpeningFeedlot = " & [of])

        'Check the OpeningFeedlot variable for a value.
        If Not IsNothing([of]) Then
            ' Values of eight characters or fewer are thrown away. The length is checked before
            ' quotes are removed. For example, `"C:\a.db"` is 9 characters with its quotes, so it
            ' passes and becomes C:\a.db, while an unquoted C:\a.db is 7 characters and becomes
            ' "".
            If Len([of]) > 8 Then
                'It has a value, check to see if it looks like a URL with quotes around the string, and take the quotes off if so
                If [of].Contains(Chr(34)) Then
                    [of] = [of].Replace(Chr(34), "")
                End If
            Else
                [of] = ""
            End If
        Else
            [of] = ""
        End If
        If VerboseLogging Then Write_To_Log_Message("After Processing CommandLineArgs" & vbCrLf &
                "VerboseLogging = " & VerboseLogging.ToString & vbCrLf &
                "OpeningFeedlot = " & [of])
        ' Load_Farm receives "" whenever no usable path was found. That is the same value the Open
        ' menu and toolbar button pass.
        Load_Farm([of])

        TSSLabelVersion.Text = String.Format(RM.GetString("Version") & " {0}", My.Application.Info.Version.ToString)

    End Sub

    ''' <summary>
    ''' Repeats only the caption and toolbar steps of Setup. It skips the date check, the argument
    ''' parsing and the feedlot load.
    ''' </summary>
    Public Sub Setup_Menus_and_Toolbars()
        SetupFormText()
        SetupToolStrip()
    End Sub

    ''' <summary>
    ''' Each caption is looked up by its English text through RM.GetString. Shared labels such as
    ''' "Feedlot" or "Print" are used for both the menu and the toolbar copies.
    ''' </summary>
    Private Sub SetupFormText()
        'Set text for all controls on the form
        Me.Text = ProgramNameMedium

        ' Setup Screen controls
        CreateFeedlotToolStripMenuItem.Text = RM.GetString("Create Feedlot")
        OpenFeedlotToolStripMenuItem.Text = RM.GetString("Open Feedlot")
        FeedlotToolStripMenuItem.Text = RM.GetString("Feedlot")
        TemplatesToolStripMenuItem.Text = RM.GetString("Templates")
        EconomicToolStripMenuItem.Text = RM.GetString("Economic")
        EnvironmentalToolStripMenuItem.Text = RM.GetString("Environmental")
        FeedsToolStripMenuItem.Text = RM.GetString("Feeds")
        RecipesToolStripMenuItem.Text = RM.GetString("Recipes")
        CattleToolStripMenuItem.Text = RM.GetString("Cattle")
        SimulationsToolStripMenuItem.Text = RM.GetString("Simulations")
        SettingsToolStripMenuItem.Text = RM.GetString("Settings")
        UnitsToolStripMenuItem.Text = RM.GetString("Units")
        EnglishToolStripMenuItem.Text = RM.GetString("English")
        MetricToolStripMenuItem.Text = RM.GetString("Metric")
        ModeToolStripMenuItem.Text = RM.GetString("Mode")
        AccountingToolStripMenuItem.Text = RM.GetString("Accounting")
        ProjectionToolStripMenuItem.Text = RM.GetString("Projection")
        ModelToolStripMenuItem.Text = RM.GetString("Model")
        NRCToolStripMenuItem.Text = RM.GetString("NRC")
        CNCPSToolStripMenuItem.Text = RM.GetString("CNCPS")
        FileMenu.Text = RM.GetString("File")
        ViewMenu.Text = RM.GetString("View")
        ToolsMenu.Text = RM.GetString("Tools")
        WindowsMenu.Text = RM.GetString("Windows")
        HelpMenu.Text = RM.GetString("Help")
        NewToolStripMenuItem.Text = RM.GetString("Create Feedlot")
        OpenToolStripMenuItem.Text = RM.GetString("Open Feedlot")
        SaveToolStripMenuItem.Text = RM.GetString("Save Feedlot")
        SaveAsToolStripMenuItem.Text = RM.GetString("Save Feedlot As")
        PrintToolStripButton.Text = RM.GetString("Print") 'On Toolbar
        PrintToolStripMenuItem.Text = RM.GetString("Print") 'On File Menu
        PrintToolStripMenuItem.ToolTipText = RM.GetString("Print the currently active screen")
        PrintPreviewToolStripButton.Text = RM.GetString("Preview") 'On Toolbar
        PrintPreviewToolStripMenuItem.Text = RM.GetString("Preview") 'On File Menu
        PrintPreviewToolStripMenuItem.ToolTipText = RM.GetString("Print Preview the currently active screen")
        ExitToolStripMenuItem.Text = RM.GetString("Exit")
        FeedlotToolStripMenuItem1.Text = RM.GetString("Feedlot")
        TemplatesToolStripMenuItem1.Text = RM.GetString("Templates")
        EconomicsToolStripMenuItem2.Text = RM.GetString("Economic")
        EnvironmentToolStripMenuItem.Text = RM.GetString("Environmental")
        FeedsToolStripMenuItem2.Text = RM.GetString("Feeds")
        RecipesToolStripMenuItem1.Text = RM.GetString("Recipes")
        CattleToolStripMenuItem1.Text = RM.GetString("Cattle")
        SimulationsToolStripMenuItem1.Text = RM.GetString("Simulations")
        SettingsToolStripMenuItem1.Text = RM.GetString("Settings")
        ToolBarToolStripMenuItem.Text = RM.GetString("Toolbar")
        StatusBarToolStripMenuItem.Text = RM.GetString("Status Bar")
        SettingsToolStripMenuItem2.Text = RM.GetString("Settings")
        FeedPricingToolStripMenuItem.Text = RM.GetString("Feed Pricing Analysis")
        ImportRecipeToolStripMenuItem.Text = RM.GetString("Import Recipe from Cattle.Pro")
        ResetUserIDToolStripMenuItem.Text = RM.GetString("Reset User ID")
        CheckDBPWStatusToolStripMenuItem.Text = RM.GetString("Check Database Password Status")
        CheckDBPWStatusToolStripMenuItem.ToolTipText = RM.GetString("Check the password status of the current Feedlot database file")
        RemoveDatabasePasswordToolStripMenuItem.Text = RM.GetString("Remove Database Password")
        RemoveDatabasePasswordToolStripMenuItem.ToolTipText = RM.GetString("Remove password protection and encryption from the current Feedlot database file")
        AddDatabasePasswordToolStripMenuItem.Text = RM.GetString("Add Database Password")
        AddDatabasePasswordToolStripMenuItem.ToolTipText = RM.GetString("Add password protection and encryption to the current Feedlot database file")

        'Window Menu
        CascadeToolStripMenuItem.Text = RM.GetString("Cascade")
        TileVerticalToolStripMenuItem.Text = RM.GetString("Tile Vertical")
        TileHorizontalToolStripMenuItem.Text = RM.GetString("Tile Horizontal")
        CloseAllToolStripMenuItem.Text = RM.GetString("Close All")

        'Help Menu

        mnuBtnViewQuickStartGuide.Text = RM.GetString("View Quick Start Guide")
        mnuBtnViewUsersManual.Text = RM.GetString("View Full User's Manual")
        mnuBtnGoToJALNENEX.Text = RM.GetString("Link to ixsalix.com")
        mnuBtnGoToBlog.Text = RM.GetString("Link to JALNENEX Ruminations (Blog)")
        mnuBtnJALNENEXRemoteSupport.Text = RM.GetString("Run JALNENEX Remote Support")
        ' The About caption adds the program name after the localized word, so the name itself is
        ' not translated.
        mnuBtnAbout.Text = RM.GetString("About") & " " & ProgramNameMedium

        'Status Bar
        TSSLabelVersion.Text = String.Format(RM.GetString("Version") & " {0}", My.Application.Info.Version.ToString)

    End Sub

    Private Sub OpenFile(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        ' An empty path is passed here, the same as a startup with no usable command-line path.
        Load_Farm("")
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' The toolbar's visibility follows the menu item's Checked state as it is when the Click
        ' event runs.
        MenuStripScreens.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusBarToolStripMenuItem.Click
        ' Works like the toolbar toggle: the status strip is shown exactly when the menu item is
        ' checked.
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ' Each MDI child gets its own Close call, so each child's closing handlers run one
            ' after another.
            ChildForm.Close()
        Next
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem2.Click, SettingsToolStripMenuItem.Click, SettingsToolStripMenuItem1.Click
        ' The wait cursor covers the time spent finding or creating the settings form. The Default
        ' reset runs only when OpenFormOfSpecifiedType returns normally.
        Me.Cursor = Cursors.WaitCursor
        ' Opens the form by its type name as a string. The same handler serves all three Settings
        ' menu entries.
        OpenFormOfSpecifiedType("frmSettingsAndPrefs", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CattleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CattleToolStripMenuItem.Click, CattleToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        ' Uses the same cursor bracketing and name-based opening as Settings, and serves both
        ' Cattle menu entries.
        OpenFormOfSpecifiedType("frmCattleGroups", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub EnglishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglishToolStripMenuItem.Click
        ' Every visible part of the choice is also written to My.Settings: caption, color and
        ' check marks. This lets the units menu be restored from settings later.
        UnitsToolStripMenuItem.Text = RM.GetString("English")
        My.Settings.MenuUnitsText = "English"
        UnitsToolStripMenuItem.BackColor = Color.PaleGreen
        My.Settings.MenuUnitsBackgroundColor = Color.PaleGreen
        ' Sender is late-bound here, so this needs the clicked object to have a Checked property.
        ' Both menu items that raise this event have one.
        sender.Checked = True
        My.Settings.MenuEnglishChecked = True

        MetricToolStripMenuItem.Checked = False
        My.Settings.MenuMetricChecked = False
        ' Metric is stored and saved before the three refresh calls, so any of them that reads
        ' My.Settings.Metric sees the new unit.
        My.Settings.Metric = False
        My.Settings.Save()
        ' The order matters: limits are recalculated first, then the grid cell types, then the
        ' open forms are redrawn with both.
        SetMinMaxDefValues()
        SetupCellTypes()
        RedrawOpenForms()
    End Sub

    Private Sub MetricToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MetricToolStripMenuItem.Click
        ' Mirrors the English handler with the opposite values. Metric uses PaleGoldenrod where
        ' English uses PaleGreen, so the current unit can be seen on the menu bar.
        UnitsToolStripMenuItem.Text = RM.GetString("Metric")
        My.Settings.MenuUnitsText = "Metric"
        UnitsToolStripMenuItem.BackColor = Color.PaleGoldenrod
        My.Settings.MenuUnitsBackgroundColor = Color.PaleGoldenrod
        sender.Checked = True
        My.Settings.MenuMetricChecked = True

        EnglishToolStripMenuItem.Checked = False
        My.Settings.MenuEnglishChecked = False
        ' Setting Metric and saving before the refresh calls gives them the new unit, just as in
        ' the English handler.
        My.Settings.Metric = True
        My.Settings.Save()
        SetMinMaxDefValues()
        SetupCellTypes()
        RedrawOpenForms()
    End Sub

#End Region

End Class
