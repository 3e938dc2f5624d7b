Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Main Form Functions"

    ''' <summary>
    ''' Applies the saved units, mode and model by clicking the menu items, so each Click handler
    ''' runs just as it would for a user choice, saving settings and refreshing open screens. It
    ''' then spreads the screen menu items across the strip.
    ''' </summary>
    Private Sub SetupToolStrip()

        '''--- Set the Units to English or Metric.
        If My.Settings.Metric Then
            ' Units are applied first, then mode, then model, and each click below fires its own
            ' Click handler.
            MetricToolStripMenuItem.PerformClick()
        Else
            EnglishToolStripMenuItem.PerformClick()
        End If

        '''--- Set the Mode to Accounting or Projection.
        If My.Settings.ProgramMode = "Accounting" Then
            ' Any ProgramMode other than "Accounting", including an empty setting, selects
            ' Projection.
            AccountingToolStripMenuItem.PerformClick()
        Else
            ProjectionToolStripMenuItem.PerformClick()
        End If

        '''--- Set the Model to NRC or CNCPS.
        If My.Settings.MenuNRCChecked Then
            ' MenuNRCChecked is saved with the model choice whatever the language; False selects CNCPS.
            NRCToolStripMenuItem.PerformClick()
        Else
            CNCPSToolStripMenuItem.PerformClick()
        End If

        '''--- Set the widths of toolstrip menuitems.
        Dim tssWidth As Integer
        Dim tssCount As Integer = 0
        Dim tssLargestTSSWidth As Integer = 0
        Dim item As ToolStripMenuItem
        Dim CountTSSOverLargestTSSWidth As Integer = 0
        Dim TotalWidthTSSOverLargestTSSWidth As Integer = 0
        Dim NewWidth As Integer = 0
        ' Every item is autosized first, so its Width reflects its own text before it is compared
        ' with the even share.
        With Me.MenuStripScreens
            '''--- Change settings so that the menuitems will not be expanded, autosized.
            .AutoSize = True

            '''--- Determine how many menuitems are visible.
            For Each item In .Items
                '''--- Change settings so that the ToolStripMenuItems will not be expanded, autosized.
                item.AutoSize = True
                ' Only visible items are counted, so hidden items do not shrink the share each
                ' visible item gets.
                If item.Visible Then tssCount += 1
            Next

            '''--- Get the width of the menustrip.
            tssWidth = .Width

            '''--- Get largest ToolStripMenuItem (TSS) width.
            tssLargestTSSWidth = 0.85 * tssWidth / tssCount

            '''--- Reset all toolstripmenuitems that are over the TSSLargestTSSWidth to have their AutoSize set to false.
            For Each item In .Items
                ' The limit is 85 percent of an even share, rounded when stored as Integer. A
                ' 1000-pixel strip with 8 visible items gives 0.85 * 1000 / 8 = 106.25, stored as
                ' 106. Wider items keep AutoSize and their widths are summed.
                If item.Visible AndAlso item.Width > tssLargestTSSWidth Then
                    item.AutoSize = True
                    CountTSSOverLargestTSSWidth += 1
                    TotalWidthTSSOverLargestTSSWidth += item.Width
                Else
                    ' Items at or under the limit get the fixed width computed below.
                    item.AutoSize = False
                End If
            Next

            '''--- Compute the new width for the toolstripmenuitems that are not already expanded, autosized.
            NewWidth = CInt((tssWidth - TotalWidthTSSOverLargestTSSWidth) / (tssCount - CountTSSOverLargestTSSWidth)) - 3

            '''--- Set the Autosized items.
            For Each item In .Items
                ' Fixed items share what the wide items leave, less 3 pixels each. With two wide
                ' items totalling 300 pixels, CInt((1000 - 300) / (8 - 2)) - 3 = 117 - 3 = 114.
                ' AutoSize being False is what lets the assigned Width stick.
                If Not item.AutoSize Then
                    item.Width = NewWidth
                End If
            Next

        End With


    End Sub

    '''--- Handles the FormClosing event.
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Persists any setting changed since the last explicit Save before the window closes.
        My.Settings.Save()
    End Sub

    '''--- Set Regional Settings to NRC model.
    Private Sub NRCToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NRCToolStripMenuItem.Click

        ' The model menu shows the chosen model's name, and both model choices use the same
        ' PaleGreen background.
        ModelToolStripMenuItem.Text = RM.GetString("NRC")
        My.Settings.MenuModelText = RM.GetString("NRC")
        ModelToolStripMenuItem.BackColor = Color.PaleGreen
        My.Settings.MenuModelBackgroundColor = Color.PaleGreen

        ' sender is the clicked menu item, checked through late binding. The other model is
        ' unchecked so exactly one stays checked, both in the menu and in settings.
        sender.Checked = True
        My.Settings.MenuNRCChecked = True
        CNCPSToolStripMenuItem.Checked = False
        My.Settings.MenuCNCPSChecked = False

        ' Settings are saved before the redraw, so the choice is kept even if redrawing open
        ' screens fails.
        My.Settings.Save()

        '''--- Re-enter data for forms needing to recalculate with a new model.
        Try
            ' ModelChanging is True only while open screens are redrawn and is reset on both
            ' success and failure. An exception from the redraw is reported in a message.
            ModelChanging = True
            RedrawOpenForms()
            ModelChanging = False
        Catch ex As Exception
            ModelChanging = False
            msg = RM.GetString("Please contact JALNENEX and provide the following information:") & vbCrLf & vbCrLf & RM.GetString("Message") & ":  " & ex.Message & vbCrLf & RM.GetString("Stack Trace") & ":  " & ex.StackTrace
            MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End Try

    End Sub

    '''--- Set Regional Settings to CNCPS Model.
    Private Sub CNCPSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CNCPSToolStripMenuItem.Click

        ' Mirrors the NRC handler: same background colour, opposite check marks, save, then redraw
        ' of open screens.
        ModelToolStripMenuItem.Text = RM.GetString("CNCPS")
        My.Settings.MenuModelText = RM.GetString("CNCPS")
        ModelToolStripMenuItem.BackColor = Color.PaleGreen
        My.Settings.MenuModelBackgroundColor = Color.PaleGreen

        sender.Checked = True
        My.Settings.MenuCNCPSChecked = True
        My.Settings.MenuNRCChecked = False
        NRCToolStripMenuItem.Checked = False

        My.Settings.Save()

        '''--- Re-enter data for forms needing to recalculate with a new model.
        Try
            ' Same flag handling as the NRC handler; keep the two in step when changing either.
            ModelChanging = True
            RedrawOpenForms()
            ModelChanging = False
        Catch ex As Exception
            ModelChanging = False
            msg = RM.GetString("Please contact JALNENEX and provide the following information:") & vbCrLf & vbCrLf & RM.GetString("Message") & ":  " & ex.Message & vbCrLf & RM.GetString("Stack Trace") & ":  " & ex.StackTrace
            MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End Try

    End Sub

    '''--- Open the frmFeeds (Library).
    Private Sub FeedsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FeedsToolStripMenuItem.Click, FeedsToolStripMenuItem2.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        bLoaded = OpenFormOfSpecifiedType("frmFeeds", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    '''--- Open the frmRecipe.
    Private Sub RecipesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecipesToolStripMenuItem.Click, RecipesToolStripMenuItem1.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        bLoaded = OpenFormOfSpecifiedType("frmRecipe", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    '''--- Update the date and time label.
    Private Sub TimerMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick
        '''--- Set label to Date and Time.
        TSSLabelDate.Text = Format(Now, "Long Date").ToString() + "   " + Format(Now, "Short Time").ToString()
    End Sub

    '''--- Adjust Status Bar's MainLabel [Main Label] width when Main form's width changes.
    Private Sub frmMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' ResizeEnd covers drag resizing. SizeChanged below covers maximize and restore, which do
        ' not raise ResizeEnd.
        ReSizeStatusBarMainLabel()
    End Sub

    ''' <summary>
    ''' The main label takes the form width left after the date and version labels, less 4 pixels. A
    ''' 1200-pixel form with 250- and 120-pixel labels gives 826.
    ''' </summary>
    Private Sub ReSizeStatusBarMainLabel()
        '''--- Set width.
        TSSLabelMain.Width = Me.Width - TSSLabelDate.Width - TSSLabelVersion.Width - 4
    End Sub

    '''--- Adjust Status Bar's MainLabel [Main Label] width when Main form is maximized.
    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ReSizeStatusBarMainLabel()
    End Sub

    '''--- Open the frmFeedlot.
    Private Sub FeedlotToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FeedlotToolStripMenuItem.Click, FeedlotToolStripMenuItem1.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        bLoaded = OpenFormOfSpecifiedType("frmFeedlot", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    '''--- Open the frmEconomics.
    Private Sub EconomicsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EconomicsToolStripMenuItem.Click, EconomicsToolStripMenuItem2.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        bLoaded = OpenFormOfSpecifiedType("frmEconomics", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    '''--- Save As...screen.
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click, SaveToolStripMenuItem.Click
        Save_Farm_As()
    End Sub

    '''--- Open the frmEconomics (Economics tab).
    Private Sub EconomicToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EconomicToolStripMenuItem.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Both Economics menu entries open the same frmEconomics screen through the same call.
        bLoaded = OpenFormOfSpecifiedType("frmEconomics", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    '''--- Open the frmMonthlyEnv.
    Private Sub EnvironmentalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnvironmentalToolStripMenuItem.Click, EnvironmentToolStripMenuItem.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        bLoaded = OpenFormOfSpecifiedType("frmMonthlyEnv", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    '''--- Open the frmSimulation.
    Private Sub SimulationsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimulationsToolStripMenuItem.Click, SimulationsToolStripMenuItem1.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        bLoaded = OpenFormOfSpecifiedType("frmSimulation", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    '''--- Open the frmDaySteps (Amortized Budget).
    Private Sub DayStepsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DayStepsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Each click creates a new frmDaySteps and replaces the FormDaySteps reference. A window
        ' opened earlier stays open as a separate MDI child.
        FormDaySteps = New frmDaySteps()
        FormDaySteps.MdiParent = Me
        FormDaySteps.Show()
        Me.Cursor = Cursors.Default
    End Sub

    '''--- Printing stuff.  Not used.
    Private Sub PrintSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintSetupToolStripMenuItem.Click
    End Sub

    '''--- Open the frmFarm screen for a New Feedlot.
    Private Sub CreateFeedlotToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, CreateFeedlotToolStripMenuItem.Click
        Create_Farm()
    End Sub

    '''--- Opens existing feedlot.
    Private Sub OpenFeedlotToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFeedlotToolStripMenuItem.Click
        Load_Farm("")
    End Sub

    '''--- Set Regional Settings to Accounting Mode.
    Private Sub AccountingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountingToolStripMenuItem.Click
        ' The literal "Accounting" is what SetupToolStrip compares against at startup. The menu
        ' text shown comes from the resource string instead.
        My.Settings.ProgramMode = "Accounting"
        ModeToolStripMenuItem.Text = RM.GetString("Accounting")
        ModeToolStripMenuItem.BackColor = Color.Gold
        My.Settings.ProgramModeBackgroundColor = Color.Gold

        sender.Checked = True
        My.Settings.MenuAccountingChecked = True
        ProjectionToolStripMenuItem.Checked = False
        My.Settings.MenuProjectionChecked = False

        ' Saved before ReProjectOpenForms, so the new mode is stored even if recalculation throws.
        My.Settings.Save()

        '''--- Re-enter data for open forms recalculate projections.
        ReProjectOpenForms()
    End Sub

    '''--- Set Regional Settings to Projection Mode.
    Private Sub ProjectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProjectionToolStripMenuItem.Click
        ' "Projection" is stored as a literal, and startup treats any value other than
        ' "Accounting" as Projection.
        My.Settings.ProgramMode = "Projection"
        ModeToolStripMenuItem.Text = RM.GetString("Projection")
        ModeToolStripMenuItem.BackColor = Color.Thistle
        My.Settings.ProgramModeBackgroundColor = Color.Thistle

        sender.Checked = True
        My.Settings.MenuProjectionChecked = True
        AccountingToolStripMenuItem.Checked = False
        My.Settings.MenuAccountingChecked = False

        My.Settings.Save()

        '''--- Re-enter data for open forms recalculate projections.
        ReProjectOpenForms()
    End Sub

    '''--- Open frmRecipesbyGroup Form.
    Private Sub RecipesByGroupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecipesByGroupToolStripMenuItem.Click
        '''--- Recipe By Group below.
        FormRecipesByGroup = New frmRecipesbyGroup()
        ' As with Day Steps, each click adds another frmRecipesbyGroup window as an MDI child.
        FormRecipesByGroup.MdiParent = Me
        FormRecipesByGroup.Show()
    End Sub

    '''--- Option to allow User to reset their UserID.
    Private Sub UserIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserIDToolStripMenuItem.Click
        ' Passes an empty ID to SetUserID, then refreshes which menu items show for the resulting
        ' ID.
        mod_ProgramOperations.SetUserID("")

        '''--- Set the visiblity of the following RemovalMenuItems based upon the current User ID.
        SetJALNENEXUserVisibilities()
    End Sub

    '''--- Open the report for ONE Feed by ID for a Test Farm.
    Private Sub TestReportFeedsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestReportFeedsToolStripMenuItem.Click
        ' A new report window opens on every click, and nothing here stops duplicates.
        Dim FormReportTestFeed As New frmReportTestFeed
        FormReportTestFeed.MdiParent = Me
        FormReportTestFeed.Show()
    End Sub

    '''--- Open the report for ONE Feed for a Test Farm.
    Private Sub TestReportGroupFeedsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestReportGroupFeedsToolStripMenuItem.Click
        Dim FormReportTestGroupFeeds As New frmReportTestGroupFeeds
        FormReportTestGroupFeeds.MdiParent = Me
        FormReportTestGroupFeeds.Show()
    End Sub

    '''--- Open the report for a Test Farm Recipe Group and Periods.
    Private Sub TestReportGroupAndPeriodsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestReportGroupAndPeriodsToolStripMenuItem.Click
        Dim FormReportTestGroupAndPeriods As New frmReportTestGroupAndPeriods
        FormReportTestGroupAndPeriods.MdiParent = Me
        FormReportTestGroupAndPeriods.Show()
    End Sub

    Private Sub ResetUserIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetUserIDToolStripMenuItem.Click
        Dim PriorUserID As String = My.Settings.UserID
        ' Same reset as the User ID menu entry. The visibility refresh must follow the ID change
        ' so the menu matches the new ID.
        mod_ProgramOperations.SetUserID("")

        '''--- Set the visiblity of the following RemovalMenuItems based upon the current User ID.
        SetJALNENEXUserVisibilities()
    End Sub

    ''' <summary>
    ''' Shows or hides the database password items, Feed Pricing, Import Recipe and their two
    ''' separators together. Any new item of that group belongs in both branches.
    ''' </summary>
    Public Sub SetJALNENEXUserVisibilities()
        If Is_JALNENEX_User_ID() Then
            tssDBPasswordMenuSeperator.Visible = True
            CheckDBPWStatusToolStripMenuItem.Visible = True
            RemoveDatabasePasswordToolStripMenuItem.Visible = True
            AddDatabasePasswordToolStripMenuItem.Visible = True
            FeedPricingToolStripMenuItem.Visible = True
            ImportRecipeToolStripMenuItem.Visible = True
            tssUnderFeedPricingMenuSeperator.Visible = True
        Else
            tssDBPasswordMenuSeperator.Visible = False
            CheckDBPWStatusToolStripMenuItem.Visible = False
            RemoveDatabasePasswordToolStripMenuItem.Visible = False
            AddDatabasePasswordToolStripMenuItem.Visible = False
            FeedPricingToolStripMenuItem.Visible = False
            ImportRecipeToolStripMenuItem.Visible = False
            tssUnderFeedPricingMenuSeperator.Visible = False
        End If

    End Sub

    '''--- Remove user password.
    Private Sub RemoveDatabasePasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveDatabasePasswordToolStripMenuItem.Click
        Dim rslt As DBPWRemoveResult
        ' Only a completed or unnecessary removal closes the open connection and rebuilds the
        ' connection string without a Password part. Any other result leaves both as they were.
        ' The connection is closed but not reopened in this method.
        rslt = DBPasswordRemove(currentFarm, SQLDBPassword, True)
        If (rslt = DBPWRemoveResult.RemovalCompleted _
            Or rslt = DBPWRemoveResult.RemovalUnnecessary) Then
            '''--- Close the current connection to the database (because the Password has changed).
            SQLConn.Close()

            '''--- Create the new connection to the database (without Password)
            SQLConnStr = "Data Source=" + currentFarm + ";"
        End If

    End Sub

    '''--- Add user password.
    Private Sub AddDatabasePasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddDatabasePasswordToolStripMenuItem.Click
        Dim rslt As DBPWAddResult
        ' Mirrors removal. On a completed or unnecessary addition the connection is closed and the
        ' string is rebuilt with the same SQLDBPassword passed to DBPasswordAdd.
        rslt = DBPasswordAdd(currentFarm, SQLDBPassword, True)
        If (rslt = DBPWAddResult.AdditionCompleted _
            Or rslt = DBPWAddResult.AdditionUnnecessary) Then
            '''--- Close the current connection to the database (because the Password has changed).
            SQLConn.Close()

            '''--- Create the new connection to the database (w/ Password)
            SQLConnStr = "Data Source=" + currentFarm + ";" + "Password=" + SQLDBPassword + ";"
        End If

    End Sub

#End Region

#Region "Help Menu Code"

    '''--- Open pdf of Quick Start Guide.
    Private Sub mnuBtnViewQuickStartGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBtnViewQuickStartGuide.Click
        ' Builds the same path as Show_Quick_Start_Guide, so both must change together. If the
        ' file is missing, nothing happens and no message is shown.
        Dim PDFPathAndFilename As String = My.Application.Info.DirectoryPath & "\" & modMain.ProgramNameMedium & " Quick Start Guide.pdf"
        Dim bExists As Boolean = System.IO.File.Exists(PDFPathAndFilename)
        If bExists Then Show_Quick_Start_Guide()
    End Sub

    '''--- Show the Quick Start Guide.
    Private Sub Show_Quick_Start_Guide()
        '''--- Bring up Quick Start Guide.
        Dim PDFPathAndFilename As String = My.Application.Info.DirectoryPath & "\" & modMain.ProgramNameMedium & " Quick Start Guide.pdf"

        Try
            ' Opens the PDF through its file association. A failure here, rather than a missing
            ' file, produces the reader message.
            Process.Start(PDFPathAndFilename)
        Catch ex As Exception
            Dim msg As String = RM.GetString("The program is unable to open the Quick Start Guide.") & "  " & RM.GetString("This guide is in PDF format and thus requires that a PDF reader be installed on your system.") & vbCrLf & vbCrLf & RM.GetString("If you do not have one installed, please install one and try again.") & "  " & RM.GetString("Otherwise, please contact JALNENEX for assistance.")
            MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, RM.GetString("Cannot Open Quick Start Guide"))
        End Try

    End Sub

    '''--- Open pdf of Users Manual.
    Private Sub mnuBtnViewUsersManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBtnViewUsersManual.Click
        ' Same pattern as the Quick Start Guide: this file name must match the one in
        ' Show_Users_Guide, and a missing file is silent.
        Dim PDFPathAndFilename As String = My.Application.Info.DirectoryPath & "\" & modMain.ProgramNameMedium & " Users Guide.pdf"
        Dim bExists As Boolean = System.IO.File.Exists(PDFPathAndFilename)
        If bExists Then Show_Users_Guide()
    End Sub

    '''--- Show the Users Guide.
    Private Sub Show_Users_Guide()
        '''--- Bring up the Users Manual (Guide).
        Dim PDFPathAndFilename As String = My.Application.Info.DirectoryPath & "\" & modMain.ProgramNameMedium & " Users Guide.pdf"

        Try
            Process.Start(PDFPathAndFilename)
        Catch ex As Exception
            Dim msg As String = RM.GetString("An error occurred while trying to open the User's Manual.") & "  " & RM.GetString("This guide is in PDF format and thus requires that a PDF reader be installed on your system.") & vbCrLf & vbCrLf & RM.GetString("If you do not have one installed, please install one and try again.") & "  " & RM.GetString("Otherwise, please contact JALNENEX for assistance.")
            MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, RM.GetString("Cannot Open User's Manual"))
        End Try
    End Sub

    '''--- Go to the company website.
    Private Sub mnuBtnGoToJALNENEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBtnGoToJALNENEX.Click
        GoToDranovikSystemsDotCom()
    End Sub

    '''--- Go to JALNENEX Blog.
    Private Sub mnuBtnGoToBlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBtnGoToBlog.Click
        '''--- Initialize string for error message.
        Dim msg As String = ""

        Try
            ' Starting a URL hands it to the default browser. Any failure shows the connection
            ' message, whatever the cause.
            System.Diagnostics.Process.Start("https://vendor.example/blog/")

        Catch ex As Exception
            '''--- Set the message and reset the button on error.
            msg = RM.GetString("Could not open link.") & "  " & RM.GetString("Please ensure that you have a valid internet connection, and try again.")
            MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, RM.GetString("Cannot Open JALNENEX Site"))
        End Try

    End Sub

    '''--- Run JALNENEX Remote Support.
    Private Sub mnuBtnJALNENEXRemoteSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBtnJALNENEXRemoteSupport.Click
        Dim msg As String
        Dim ExeNameFull As String = My.Application.Info.DirectoryPath & "\JALNENEX.Remote Support.exe"
        Dim objProcess As Process = New Process()

        '''--- Identify the client rtn program to be run.
        '''--- Run the client rtn program.
        Try
            ' The executable is expected in the program's own folder. If it is missing, Start
            ' throws and the message includes the exception text and stack trace.
            objProcess.StartInfo.FileName = ExeNameFull
            objProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            Dim intTaskId As Boolean = objProcess.Start()

        Catch ex As Exception
            '''--- Set the message and reset the button on error.
            msg = RM.GetString("An error occurred while trying to run Remote Support.") & "  " & RM.GetString("Please contact JALNENEX and provide the following information:") & vbCrLf & vbCrLf & RM.GetString("Message") & ":  " & ex.Message & vbCrLf & RM.GetString("Stack Trace") & ":  " & ex.StackTrace
            MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, RM.GetString("Error Running Remote Support"))
        End Try

    End Sub

    '''--- Open the About screen, which shows information about the program.
    Private Sub mnuBtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBtnAbout.Click
        '''--- Reset message, open About screen.
        Try
            ' ShowDialog blocks until the About screen closes. The error message uses the
            ' class-level msg field.
            FormAbout = New frmAbout
            FormAbout.ShowDialog(Me)
        Catch ex As Exception
            msg = RM.GetString("An error occurred while trying to open the") & " " & modMain.ProgramNameMedium & " " & RM.GetString("screen.") & vbCrLf & vbCrLf & RM.GetString("Please contact JALNENEX and provide the following information:") & vbCrLf & vbCrLf & RM.GetString("Message") & ":  " & ex.Message & vbCrLf & RM.GetString("Stack Trace") & ":  " & ex.StackTrace
            MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, RM.GetString("Error Opening About") & " " & modMain.ProgramNameMedium)
        End Try

    End Sub

#End Region

#Region "Printing and PrintPreview Code"

    '''--- Print the Current/Active Form — or Print Preview.
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        HandlePrintAndPreview(False)

    End Sub

    '''--- Print Preview.
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        HandlePrintAndPreview(True)
    End Sub

    Public Sub HandlePrintAndPreview(ByVal WantsPreview As Boolean)
        '-------------------------------------------------------------------------
        '  Name:   HandlePrintAndPreview
        '  Input:  WantsPreview    To specify if user wants Preview (vs. Printing).
        ' Output:  No variables or values.
        'Purpose:  To enable printing or preview of the current screen.
        '-------------------------------------------------------------------------
        Dim Orientation As FarPoint.Win.Spread.PrintOrientation
        Dim ActiveScreen As String

        ' With no MDI child open, only the message is shown and nothing is printed.
        If MdiChildren.Count = 0 Then
            msg = RM.GetString("No printable screens are open.") & vbCrLf & vbCrLf & RM.GetString("Please open a printable screen and try again.")
            MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, RM.GetString("No Screen Open for Printing"))

        Else
            Orientation = Nothing
            Orientation = FarPoint.Win.Spread.PrintOrientation.Auto

            '''--- Determine the Orientation.
            Try
                ' Only frmFeeds prints in Landscape, and every other screen keeps Auto. The match
                ' uses the form's Name, so renaming a form changes its orientation.
                ActiveScreen = ActiveMdiChild.Name
                Select Case ActiveScreen

                    '''--- Anything else should have a default PrintOrientation of Auto.
                    Case Is = "frmFeeds"
                        '''--- The majority of the screens should be printed in Landscape mode.
                        Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape

                End Select

                '''--- Print each FPSpread on the screen (sometimes this is nested).
                For Each ctl As Control In ActiveMdiChild.Controls
                    ' Each spread found is printed separately, in control order, with the same
                    ' orientation.
                    If TypeOf ctl Is FarPoint.Win.Spread.FpSpread Then
                        Dim SP As FarPoint.Win.Spread.FpSpread = ctl
                        PrintFPSpread(SP, WantsPreview, Orientation)
                    End If

                    '''--- Screens with TableLayoutPanels — Feeds, Ingredients and Feedlot — have certain FPSpreads that are also nested inside of TableLayoutPanel object.
                    If TypeOf ctl Is TableLayoutPanel Then
                        ' Only one level of nesting is searched. Spreads directly inside a
                        ' TableLayoutPanel are printed, but deeper ones are not.
                        For Each NestedCtl As Control In ctl.Controls
                            If TypeOf NestedCtl Is FarPoint.Win.Spread.FpSpread Then
                                Dim NestedSP As FarPoint.Win.Spread.FpSpread = NestedCtl
                                PrintFPSpread(NestedSP, WantsPreview, Orientation)
                            End If
                        Next
                    End If
                Next

            Catch ex As Exception
                ' An error stops the loop, so spreads after the failing one are skipped.
                msg = RM.GetString("An error occurred while trying to print an") & " " & modMain.ProgramNameMedium & " " & RM.GetString("screen.") & vbCrLf & vbCrLf & RM.GetString("Please contact JALNENEX and provide the following information:") & vbCrLf & vbCrLf & RM.GetString("Message") & ":  " & ex.Message & vbCrLf & RM.GetString("Stack Trace") & ":  " & ex.StackTrace
                MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, RM.GetString("Error Printing Screen"))
            End Try

        End If

    End Sub

#End Region

#Region "Keyboard Capture Code"

    ''' <summary>
    ''' Handles the KeyDown event.
    ''' </summary>
    ''' <param name="sender">Object sender.</param>
    ''' <param name="e">KeyEventArgs e.</param>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

#End Region

    ''' <summary>
    ''' The license user details are copied to settings and saved at once, then the tooltip is
    ''' rebuilt.
    ''' </summary>
    Private Sub LicForm_UserInfoChanged(sender As Object, e As EventArgs) Handles LicForm.UserInfoChanged
        With LicForm
            My.Settings.UserName = .Name
            My.Settings.UserAddress = .Address
            My.Settings.UserAddress2 = .Address2
            My.Settings.UserCity = .City
            My.Settings.UserState = .State
            My.Settings.UserZip = .Zip
            My.Settings.UserCountry = .Country
            My.Settings.UserEmail = .Email
            My.Settings.UserPhone = .Phone
            My.Settings.CompanyName = .CompanyName
            My.Settings.CompanyPhone = .CompanyPhone
            ' License_Days_Remaining must be set before Set_Version_Info_Tooltip, which reads it.
            License_Days_Remaining = .DaysRemaining
        End With
        '''--- Force user data to be saved.
        My.Settings.Save()

        '''--- Set the Tooltip text with the version and license information.
        Set_Version_Info_Tooltip()
    End Sub

    ''' <summary>
    ''' The version date is the executable file's last write time, not a value built into the
    ''' program. With 30 days remaining, the expiration shown is today plus 30 days. A count of 0
    ''' shows today's date, and a negative count shows the Expired text.
    ''' </summary>
    Public Sub Set_Version_Info_Tooltip()
        Dim fi As IO.FileInfo
        fi = My.Computer.FileSystem.GetFileInfo(Application.ExecutablePath)
        '''--- Set the Tooltip text with the version and license information.
        If License_Days_Remaining > 0 Then
            '''--- Include days or expiration if > 0.
            TSSLabelVersion.ToolTipText =
                RM.GetString("Version Date") & ": " & fi.LastWriteTime.ToShortDateString & vbCrLf &
                RM.GetString("License Expiration") & ": " & Now.AddDays(License_Days_Remaining).ToShortDateString

        ElseIf License_Days_Remaining = 0 Then
            '''--- No license information if days of expiration is 0.
            TSSLabelVersion.ToolTipText =
                RM.GetString("Version Date") & ": " & fi.LastWriteTime.ToShortDateString & vbCrLf &
                RM.GetString("License Expiration") & ": " & Now.ToShortDateString

        Else
            '''--- Simply state "Expired" if days of expiration are less than 0.
            TSSLabelVersion.ToolTipText =
                RM.GetString("Version Date") & ": " & fi.LastWriteTime.ToShortDateString & vbCrLf &
                RM.GetString("License Expiration") & ": " & RM.GetString("Expired")

        End If
    End Sub

    ''' <summary>
    ''' Runs the password status check and then the FeedData table update, in that order.
    ''' </summary>
    Private Sub CheckDBPWStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckDBPWStatusToolStripMenuItem.Click
        Dim rslt As DBPWStatus
        Dim MsgError As String
        rslt = DBPasswordStatus(currentFarm, SQLDBPassword, True)

        '''--- Check if the FeedData table needs to be changed.
        MsgError = DBUpdateFeedDataTable()
    End Sub

    '''--- Handle actually Opening or Closing of frmFeedPricing Form.
    Private Sub FeedPricingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FeedPricingToolStripMenuItem.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        bLoaded = OpenFormOfSpecifiedType("frmFeedPricing", False, False)
        Me.Cursor = Cursors.Default
    End Sub


    '''--- Open the Import Recipe screen.
    Private Sub ImportRecipeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportRecipeToolStripMenuItem.Click
        Dim bLoaded As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Unlike the other screen openers, this passes True as the second argument of
        ' OpenFormOfSpecifiedType.
        bLoaded = OpenFormOfSpecifiedType("frmRecipesImport", True, False)
        Me.Cursor = Cursors.Default
    End Sub

End Class
