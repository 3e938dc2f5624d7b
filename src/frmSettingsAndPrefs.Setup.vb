' Builds the settings-and-preferences form's initial state: the constructor creates the designer
' controls and then calls SetUp, which restores the window's font, position, size and state from
' My.Settings and sets captions and tooltips through RM.GetString. SetUp then runs the per-tab
' setup routines in a fixed order and opens the user information tab.
' SetUp_User_and_Company_Settings fills the single-column fpUserInfo grid with one labelled row
' per contact field taken from My.Settings. The public Setting_Up flag is True while that grid is
' being filled and is set to False when it finishes.
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports System.Windows.Forms.ToolStripManager
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmSettingsAndPrefs
    Inherits System.Windows.Forms.Form

    Public EnteredPwd As String = ""
    Public HidePasswords As Boolean = True
    ''' <summary>
    ''' A general cell type with word wrap turned off; SetUp sets WordWrap to False before the grids
    ''' are populated.
    ''' </summary>
    Private noWrap As New FarPoint.Win.Spread.CellType.GeneralCellType
    ''' <summary>
    ''' Starts True so the form counts as setting up from construction;
    ''' SetUp_User_and_Company_Settings sets it again on entry and clears it on exit.
    ''' </summary>
    Public Setting_Up As Boolean = True

    ''' <summary>
    ''' InitializeComponent must run first, because SetUp writes to the designer-created controls
    ''' and would fail on controls that do not exist yet.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Call SetUp()

    End Sub

    Private Sub frmProgramSettings_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Records the settings screen as the current screen each time the form gains focus, not
        ' just once at construction.
        curScreen = "Settings"
    End Sub

    ''' <summary>
    ''' Layout is suspended for the whole method, so the many font, size and text changes below
    ''' cause one layout pass at ResumeLayout instead of one per change.
    ''' </summary>
    Public Sub SetUp()

        Me.SuspendLayout()

        Me.Font = My.Settings.ProgramFont
        Me.Location = My.Settings.frmSettingsAndPrefsLocation
        Me.Size = My.Settings.frmSettingsAndPrefsSize
        Me.WindowState = My.Settings.frmSettingsAndPrefsState

        Me.noWrap.WordWrap = False
        Me.fpUserInfo.InterfaceRenderer = ei
        Me.Text = RM.GetString("Settings & Preferences")

        With stcSettings
            ' The selected tab uses a bold copy of the program font, built from its name and size,
            ' so it stands out from the other tabs while matching their typeface and size.
            .SelectedTabFont = New Drawing.Font(My.Settings.ProgramFont.Name, My.Settings.ProgramFont.Size, FontStyle.Bold)
            .TabFont = My.Settings.ProgramFont
            .Font = My.Settings.ProgramFont

            ' Only tabs 0, 1, 3, 7, 14 and 15 get captions here; other tabs keep their designer
            ' text.
            .Tabs(0).Text = RM.GetString("User Information")
            .Tabs(1).Text = RM.GetString("Program Settings")
            .Tabs(3).Text = RM.GetString("Fonts and Colors")
            .Tabs(7).Text = RM.GetString("Recipe Screen Settings")
            .Tabs(14).Text = RM.GetString("Advanced Settings")
            .Tabs(15).Text = RM.GetString("Calculation Settings")

        End With

        With fpUserInfo
            .Font = My.Settings.ProgramFont
            ' Each sheet's alternating row style 0 takes the odd-row colour and style 1 the
            ' even-row colour, giving striped rows.
            For iSheet As Int32 = 0 To .Sheets.Count - 1
                .Sheets(iSheet).AlternatingRows(0).BackColor = My.Settings.OddRowColor
                .Sheets(iSheet).AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            Next
        End With

        Me.lblUserID.Text = RM.GetString("User ID")
        Me.btnSetUserID.Text = RM.GetString("Set User ID")
        Me.lblUserID.BackColor = Color.Transparent

        Me.lblUnits.Text = RM.GetString("Units")
        Me.lblMetric.Text = RM.GetString("Metric/English")
        Me.lblCurrency.Text = RM.GetString("Currency Units")
        Me.lblMinorCurrency.Text = RM.GetString("Minor Currency Units")
        Me.lblDefaultOpeningScreen.Text = RM.GetString("Default Opening Screen")

        ' Folder captions are assembled from translated pieces around ProgramNameMedium, so the
        ' program name itself is never passed to RM.GetString.
        Me.lblJALNENEXFolderLocation.Text = ProgramNameMedium + " " + _
                                            RM.GetString("Folder Location")
        Me.btn_Set_JALNENEX_Pro_Folder.Text = RM.GetString("Set") + " " + ProgramNameMedium + " " + _
                                            RM.GetString("Folder Location")
        Me.btn_Backup_JALNENEX_Pro_Folder.Text = RM.GetString("Backup Entire") + " " + ProgramNameMedium + " " + _
                                            RM.GetString("Folder")

        Me.lblProgramFont.Text = RM.GetString("Program Font")
        Me.btnProgramFont.Text = RM.GetString("Set Normal Font")
        Me.btnProgramFontEmphatic.Text = RM.GetString("Set Emphatic Font")
        txtProgramFont.Font = My.Settings.ProgramFont
        ' The text box shows the font in its own typeface as name, " - ", size and the point
        ' suffix; a 10-point font reads as its name followed by " - 10pt".
        txtProgramFont.Text = My.Settings.ProgramFont.Name + " - " + CType( _
                              My.Settings.ProgramFont.Size, String) + RM.GetString("pt")

        txtProgramFontEmphatic.Font = My.Settings.ProgramFontEmphatic
        txtProgramFontEmphatic.Text = My.Settings.ProgramFontEmphatic.Name + " - " + CType( _
                              My.Settings.ProgramFontEmphatic.Size, String) + RM.GetString("pt")

        Me.lblRowHeightMultiplier.Text = RM.GetString("Grid Row Height Multiplier")
        Me.ToolTip1.SetToolTip(Me.lblRowHeightMultiplier, RM.GetString("The grid row height multiplier increases Or decreases the row heights In all grids In the program.  A larger multiplier makes the row heights taller."))

        Me.nudRowHeightMultiplier.Value = My.Settings.RowHeightMultiplier
        Me.ToolTip1.SetToolTip(Me.nudRowHeightMultiplier, RM.GetString("Enter a value For the grid row height multiplier."))

        Me.lblGridRowColors.Text = RM.GetString("Grid Row Colors")
        Me.lblOddRowColor.Text = RM.GetString("Odd Row Color")
        Me.lblEvenRowColor.Text = RM.GetString("Even Row Color")
        Me.btnOddRowColor.Text = RM.GetString("Set Odd Row Color")
        Me.btnEvenRowColor.Text = RM.GetString("Set Even Row Color")
        Me.btnRowColorsDefaults.Text = RM.GetString("Use Default Grid Row Colors")

        Me.lblIndicatorCellBackColors.Text = RM.GetString("Indicator Cell Background Colors")
        Me.ToolTip1.SetToolTip(Me.lblIndicatorCellBackColors, RM.GetString("Indicator cells alert the user To an Error Or valid condition.  For example, indicating whether a Recipe totals 100%."))
        Me.lblErrorBackColor.Text = RM.GetString("Error Color")
        Me.ToolTip1.SetToolTip(Me.lblErrorBackColor, RM.GetString("Background color used To indicate an Error condition."))
        Me.panErrorBackColor.BackColor = My.Settings.CellErrorBackColor
        Me.ToolTip1.SetToolTip(Me.panErrorBackColor, RM.GetString("Background color used To indicate an Error condition."))
        Me.lblValidBackColor.Text = RM.GetString("Valid Color")
        Me.ToolTip1.SetToolTip(Me.lblValidBackColor, RM.GetString("Background color used To indicate a valid condition."))
        Me.panValidBackColor.BackColor = My.Settings.CellValidBackColor
        Me.ToolTip1.SetToolTip(Me.panValidBackColor, RM.GetString("Background color used To indicate a valid condition."))
        Me.btnErrorBackColor.Text = RM.GetString("Set Error Color")
        Me.ToolTip1.SetToolTip(Me.btnErrorBackColor, RM.GetString("Click To Set the Error condition background color."))
        Me.btnValidBackColor.Text = RM.GetString("Set Valid Color")
        Me.ToolTip1.SetToolTip(Me.btnValidBackColor, RM.GetString("Click To Set the valid condition background color."))
        Me.btnDefaultIndicatorCellBackColors.Text = RM.GetString("Use Default Indicator Cell Background Colors")
        Me.ToolTip1.SetToolTip(Me.btnDefaultIndicatorCellBackColors, RM.GetString("Click To reset the indicator cell background colors To their Default values."))
        Me.lblDefinedBy.Text = RM.GetString("Enter By")

        Me.grpRationAmountColumns.Text = RM.GetString("Ration Amount Columns")
        Me.chkShowDMJalnenex.Text = RM.GetString("Dry Matter")
        Me.chkShowAFJalnenex.Text = RM.GetString("As-Fed")
        Me.chkShowDMPers.Text = RM.GetString("% Dry Matter")
        Me.chkShowAFPers.Text = RM.GetString("% As-Fed")

        ' The tab setup routines run in this fixed order after the shared captions are in place;
        ' the form then opens on tab 0 whatever tab the designer left selected.
        Me.SetUp_User_and_Company_Settings()
        Me.SetUp_Program_Settings()
        Me.SetUp_Fonts_and_Colors()
        Me.SetUp_Recipes_Settings()
        Me.SetUp_Advanced_Settings_Tab()
        Me.SetUp_Calculation_Settings()
        Me.stcSettings.SelectedTabIndex = 0 ' Start on the user info tab.

        ' The first column is extended again after every tab has been set up, so the user grid's
        ' final layout reflects all the changes above.
        AppearanceFunctions.ExtendColumn(Me.fpUserInfo, 0, 0)

        Me.ResumeLayout()

        ' Processes pending window messages so the resumed layout is painted before control
        ' returns to the caller.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Fills the user and company grid from My.Settings and makes its single column editable.
    ''' </summary>
    Public Sub SetUp_User_and_Company_Settings()
        Setting_Up = True

        With fpUserInfo
            .Font = My.Settings.ProgramFont

            ' Cell buttons are drawn only in the current cell; typing replaces the cell's
            ' contents; the grid stays in edit mode.
            .ButtonDrawMode = ButtonDrawModes.CurrentCell
            .EditModeReplace = True
            .EditModePermanent = True
            .VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        End With

        ' One text cell type instance is shared by every row set below.
        Dim cellTypeText As New FarPoint.Win.Spread.CellType.TextCellType

        txtUserID.Text = My.Settings.UserID

        With fpUserInfo.Sheets(0)
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor

            .RowHeader.Visible = True
            ' Row header labels come from the Label values set below rather than automatic row
            ' numbers.
            .RowHeader.AutoText = HeaderAutoText.Blank 'so the numbers are not shown on the *row* headers.

            .RowHeader.DefaultStyle.Renderer = erhr
            .Columns.Count = 1

            Dim row As Int32

            row = 0
            ' Each row gets a translated label for display and an untranslated Tag naming the
            ' field, so code that matches rows can use the Tag no matter which language is active.
            .Rows(row).Label = RM.GetString("User Name")
            .Rows(row).Tag = "User Name"
            row += 1

            .Rows(row).Label = RM.GetString("Address")
            .Rows(row).Tag = "Address"
            row += 1

            .Rows(row).Label = RM.GetString("Address-2")
            .Rows(row).Tag = "Address-2"
            row += 1

            .Rows(row).Label = RM.GetString("City")
            .Rows(row).Tag = "City"
            row += 1

            .Rows(row).Label = RM.GetString("State")
            .Rows(row).Tag = "State"
            row += 1

            .Rows(row).Label = RM.GetString("Zip")
            .Rows(row).Tag = "Zip"
            row += 1

            .Rows(row).Label = RM.GetString("Country")
            .Rows(row).Tag = "Country"
            row += 1

            .Rows(row).Label = RM.GetString("Phone")
            .Rows(row).Tag = "Phone"
            row += 1

            .Rows(row).Label = RM.GetString("Fax")
            .Rows(row).Tag = "Fax"
            row += 1

            .Rows(row).Label = RM.GetString("E-Mail")
            .Rows(row).Tag = "E-Mail"
            row += 1

            .Rows(row).Label = RM.GetString("Company Name")
            .Rows(row).Tag = "Company Name"
            row += 1

            .Rows(row).Label = RM.GetString("Company Phone")
            .Rows(row).Tag = "Company Phone"
            row += 1

            .Rows(row).Label = RM.GetString("Company Fax")
            ' The final row, which shows Company Fax, is tagged "Last Row" instead of its field
            ' name.
            .Rows(row).Tag = "Last Row"
            row += 1

            ' Values are written by position and must stay in the same order as the labels above;
            ' inserting a label without a matching value here would shift every later value onto
            ' the wrong row.
            row = 0
            .Cells(row, 0).Value = My.Settings.UserName
            row += 1
            .Cells(row, 0).Value = My.Settings.UserAddress
            row += 1
            .Cells(row, 0).Value = My.Settings.UserAddress2
            row += 1
            .Cells(row, 0).Value = My.Settings.UserCity
            row += 1
            .Cells(row, 0).Value = My.Settings.UserState
            row += 1
            .Cells(row, 0).Value = My.Settings.UserZip
            row += 1
            .Cells(row, 0).Value = My.Settings.UserCountry
            row += 1
            .Cells(row, 0).Value = My.Settings.UserPhone
            row += 1
            .Cells(row, 0).Value = My.Settings.UserFax
            row += 1
            .Cells(row, 0).Value = My.Settings.UserEmail
            row += 1
            .Cells(row, 0).Value = My.Settings.CompanyName
            row += 1
            .Cells(row, 0).Value = My.Settings.CompanyPhone
            row += 1
            .Cells(row, 0).Value = My.Settings.CompanyFax
            row += 1

            ' The counter ends at 13 after the thirteen values, so the sheet ends with exactly
            ' these rows and drops any extra rows left over from design time.
            .Rows.Count = row

            For iRow As Int32 = 0 To .Rows.Count - 1
                .Cells(iRow, 0).CellType = cellTypeText
            Next

            ' Widens the row header to 110% of its preferred width; a preferred width of 100
            ' pixels becomes 110, leaving room beyond the longest translated label.
            .RowHeader.Columns(0).Width = 1.1 * .RowHeader.Columns(0).GetPreferredWidth

            .Columns(0).HorizontalAlignment = CellHorizontalAlignment.Center
            ' The value column is unlocked so users can edit the entries in place; its text is
            ' centred.
            .Columns(0).Locked = False
        End With
        ' Extends the first column now that the row header width is final.
        AppearanceFunctions.ExtendColumn(fpUserInfo, 0, 0)

        Me.btnTesting.Visible = False

        ' Cleared only after every cell has been filled, so anything reading Setting_Up sees True
        ' for the whole time values are being loaded.
        Setting_Up = False
    End Sub

End Class
