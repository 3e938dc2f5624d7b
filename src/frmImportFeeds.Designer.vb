<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportFeeds
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlpPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.fpSelectedFeeds = New FarPoint.Win.Spread.FpSpread()
        Me.fpSelectedFeeds_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tlpUR = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSearchIn = New System.Windows.Forms.Label()
        Me.clbFeedLocations = New System.Windows.Forms.CheckedListBox()
        Me.tlpUL = New System.Windows.Forms.TableLayoutPanel()
        Me.cboFeedType = New System.Windows.Forms.ComboBox()
        Me.lblFeedType = New System.Windows.Forms.Label()
        Me.lblSearchFor = New System.Windows.Forms.Label()
        Me.txtSearchFor = New System.Windows.Forms.TextBox()
        Me.fpAvailableFeeds = New FarPoint.Win.Spread.FpSpread()
        Me.fpAvailableFeeds_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblSelectedFeeds = New System.Windows.Forms.Label()
        Me.tlpBottom = New System.Windows.Forms.TableLayoutPanel()
        Me.btnTransferToFarm = New System.Windows.Forms.Button()
        Me.btnClearSelectedFeeds = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.prgAvailableFeeds = New System.Windows.Forms.ProgressBar()
        Me.lblAvailableFeeds = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tlpPanel.SuspendLayout()
        CType(Me.fpSelectedFeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSelectedFeeds_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpUR.SuspendLayout()
        Me.tlpUL.SuspendLayout()
        CType(Me.fpAvailableFeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpAvailableFeeds_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpPanel
        '
        Me.tlpPanel.BackColor = System.Drawing.Color.Transparent
        Me.tlpPanel.ColumnCount = 2
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPanel.Controls.Add(Me.fpSelectedFeeds, 0, 5)
        Me.tlpPanel.Controls.Add(Me.tlpUR, 1, 0)
        Me.tlpPanel.Controls.Add(Me.tlpUL, 0, 0)
        Me.tlpPanel.Controls.Add(Me.fpAvailableFeeds, 0, 2)
        Me.tlpPanel.Controls.Add(Me.lblSelectedFeeds, 0, 4)
        Me.tlpPanel.Controls.Add(Me.tlpBottom, 0, 6)
        Me.tlpPanel.Controls.Add(Me.prgAvailableFeeds, 0, 3)
        Me.tlpPanel.Controls.Add(Me.lblAvailableFeeds, 0, 1)
        Me.tlpPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPanel.Location = New System.Drawing.Point(4, 4)
        Me.tlpPanel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpPanel.Name = "tlpPanel"
        Me.tlpPanel.RowCount = 7
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.tlpPanel.Size = New System.Drawing.Size(729, 468)
        Me.tlpPanel.TabIndex = 1
        '
        'fpSelectedFeeds
        '
        Me.fpSelectedFeeds.AccessibleDescription = ""
        Me.fpSelectedFeeds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpPanel.SetColumnSpan(Me.fpSelectedFeeds, 2)
        Me.fpSelectedFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpSelectedFeeds.EditModePermanent = True
        Me.fpSelectedFeeds.EditModeReplace = True
        Me.fpSelectedFeeds.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSelectedFeeds.Location = New System.Drawing.Point(4, 348)
        Me.fpSelectedFeeds.Margin = New System.Windows.Forms.Padding(4)
        Me.fpSelectedFeeds.Name = "fpSelectedFeeds"
        Me.fpSelectedFeeds.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpSelectedFeeds_Sheet1})
        Me.fpSelectedFeeds.Size = New System.Drawing.Size(721, 62)
        Me.fpSelectedFeeds.TabIndex = 37
        Me.fpSelectedFeeds.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.AsNeeded
        Me.fpSelectedFeeds.TabStripRatio = 0.9R
        Me.fpSelectedFeeds.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSelectedFeeds.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'fpSelectedFeeds_Sheet1
        '
        Me.fpSelectedFeeds_Sheet1.Reset()
        Me.fpSelectedFeeds_Sheet1.SheetName = "Sheet1"
        Me.fpSelectedFeeds_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpSelectedFeeds_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("dotCattleSkin", System.Drawing.Color.White, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "HeaderDefault", "", "HeaderDefault", "DataAreaDefault", "HeaderDefault")
        Me.fpSelectedFeeds_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpSelectedFeeds_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpSelectedFeeds_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpSelectedFeeds_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpSelectedFeeds_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpSelectedFeeds_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpSelectedFeeds_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpSelectedFeeds_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpSelectedFeeds_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fpSelectedFeeds_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpSelectedFeeds_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpSelectedFeeds_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpSelectedFeeds_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpSelectedFeeds_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpSelectedFeeds_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.fpSelectedFeeds_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpSelectedFeeds_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpSelectedFeeds_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpSelectedFeeds_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpSelectedFeeds_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.fpSelectedFeeds_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpSelectedFeeds_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpSelectedFeeds_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpSelectedFeeds_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpSelectedFeeds_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpSelectedFeeds_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpSelectedFeeds_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.fpSelectedFeeds_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpSelectedFeeds_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpSelectedFeeds_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpSelectedFeeds_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpSelectedFeeds_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpSelectedFeeds_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpSelectedFeeds_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpSelectedFeeds_Sheet1.SheetCornerStyle.Locked = False
        Me.fpSelectedFeeds_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpSelectedFeeds_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.fpSelectedFeeds_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpSelectedFeeds_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpSelectedFeeds_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tlpUR
        '
        Me.tlpUR.BackColor = System.Drawing.Color.Transparent
        Me.tlpUR.ColumnCount = 2
        Me.tlpUR.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.63158!))
        Me.tlpUR.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.36842!))
        Me.tlpUR.Controls.Add(Me.lblSearchIn, 0, 0)
        Me.tlpUR.Controls.Add(Me.clbFeedLocations, 1, 0)
        Me.tlpUR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpUR.Location = New System.Drawing.Point(366, 3)
        Me.tlpUR.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpUR.Name = "tlpUR"
        Me.tlpUR.RowCount = 1
        Me.tlpUR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpUR.Size = New System.Drawing.Size(361, 99)
        Me.tlpUR.TabIndex = 35
        '
        'lblSearchIn
        '
        Me.lblSearchIn.AutoSize = True
        Me.lblSearchIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSearchIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchIn.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblSearchIn.Location = New System.Drawing.Point(7, 8)
        Me.lblSearchIn.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.lblSearchIn.Name = "lblSearchIn"
        Me.lblSearchIn.Size = New System.Drawing.Size(103, 83)
        Me.lblSearchIn.TabIndex = 1
        Me.lblSearchIn.Text = "Feedbanks To Search In"
        Me.lblSearchIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSearchIn, "Select Feedbanks to search in")
        '
        'clbFeedLocations
        '
        Me.clbFeedLocations.CheckOnClick = True
        Me.clbFeedLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbFeedLocations.FormattingEnabled = True
        Me.clbFeedLocations.Location = New System.Drawing.Point(121, 4)
        Me.clbFeedLocations.Margin = New System.Windows.Forms.Padding(4)
        Me.clbFeedLocations.Name = "clbFeedLocations"
        Me.clbFeedLocations.Size = New System.Drawing.Size(236, 91)
        Me.clbFeedLocations.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.clbFeedLocations, "Select Feedbanks to search in")
        '
        'tlpUL
        '
        Me.tlpUL.BackColor = System.Drawing.Color.Transparent
        Me.tlpUL.ColumnCount = 2
        Me.tlpUL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.63918!))
        Me.tlpUL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.36082!))
        Me.tlpUL.Controls.Add(Me.cboFeedType, 1, 1)
        Me.tlpUL.Controls.Add(Me.lblFeedType, 0, 1)
        Me.tlpUL.Controls.Add(Me.lblSearchFor, 0, 0)
        Me.tlpUL.Controls.Add(Me.txtSearchFor, 1, 0)
        Me.tlpUL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpUL.Location = New System.Drawing.Point(2, 3)
        Me.tlpUL.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpUL.Name = "tlpUL"
        Me.tlpUL.RowCount = 2
        Me.tlpUL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpUL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpUL.Size = New System.Drawing.Size(360, 99)
        Me.tlpUL.TabIndex = 34
        '
        'cboFeedType
        '
        Me.cboFeedType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboFeedType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFeedType.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFeedType.FormattingEnabled = True
        Me.cboFeedType.Location = New System.Drawing.Point(113, 65)
        Me.cboFeedType.Margin = New System.Windows.Forms.Padding(7, 16, 7, 12)
        Me.cboFeedType.Name = "cboFeedType"
        Me.cboFeedType.Size = New System.Drawing.Size(240, 25)
        Me.cboFeedType.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cboFeedType, "Select Feed Type to search for")
        '
        'lblFeedType
        '
        Me.lblFeedType.AutoSize = True
        Me.lblFeedType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedType.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeedType.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblFeedType.Location = New System.Drawing.Point(7, 57)
        Me.lblFeedType.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.lblFeedType.Name = "lblFeedType"
        Me.lblFeedType.Size = New System.Drawing.Size(92, 34)
        Me.lblFeedType.TabIndex = 2
        Me.lblFeedType.Text = "Feed Type"
        Me.lblFeedType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFeedType, "Select Feed Type to search for")
        '
        'lblSearchFor
        '
        Me.lblSearchFor.AutoSize = True
        Me.lblSearchFor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSearchFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchFor.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblSearchFor.Location = New System.Drawing.Point(7, 8)
        Me.lblSearchFor.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.lblSearchFor.Name = "lblSearchFor"
        Me.lblSearchFor.Size = New System.Drawing.Size(92, 33)
        Me.lblSearchFor.TabIndex = 0
        Me.lblSearchFor.Text = "Search For"
        Me.lblSearchFor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSearchFor, "Enter text to search for")
        '
        'txtSearchFor
        '
        Me.txtSearchFor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchFor.Location = New System.Drawing.Point(113, 16)
        Me.txtSearchFor.Margin = New System.Windows.Forms.Padding(7, 16, 7, 12)
        Me.txtSearchFor.Name = "txtSearchFor"
        Me.txtSearchFor.Size = New System.Drawing.Size(240, 23)
        Me.txtSearchFor.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtSearchFor, "Enter text to search for")
        '
        'fpAvailableFeeds
        '
        Me.fpAvailableFeeds.AccessibleDescription = ""
        Me.fpAvailableFeeds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpPanel.SetColumnSpan(Me.fpAvailableFeeds, 2)
        Me.fpAvailableFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpAvailableFeeds.EditModePermanent = True
        Me.fpAvailableFeeds.EditModeReplace = True
        Me.fpAvailableFeeds.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpAvailableFeeds.Location = New System.Drawing.Point(4, 141)
        Me.fpAvailableFeeds.Margin = New System.Windows.Forms.Padding(4)
        Me.fpAvailableFeeds.Name = "fpAvailableFeeds"
        Me.fpAvailableFeeds.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpAvailableFeeds_Sheet1})
        Me.fpAvailableFeeds.Size = New System.Drawing.Size(721, 155)
        Me.fpAvailableFeeds.TabIndex = 11
        Me.fpAvailableFeeds.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.AsNeeded
        Me.fpAvailableFeeds.TabStripRatio = 0.9R
        Me.fpAvailableFeeds.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpAvailableFeeds.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'fpAvailableFeeds_Sheet1
        '
        Me.fpAvailableFeeds_Sheet1.Reset()
        Me.fpAvailableFeeds_Sheet1.SheetName = "Sheet1"
        Me.fpAvailableFeeds_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpAvailableFeeds_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("dotCattleSkin", System.Drawing.Color.White, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "HeaderDefault", "", "HeaderDefault", "DataAreaDefault", "HeaderDefault")
        Me.fpAvailableFeeds_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpAvailableFeeds_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpAvailableFeeds_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpAvailableFeeds_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpAvailableFeeds_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpAvailableFeeds_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpAvailableFeeds_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpAvailableFeeds_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpAvailableFeeds_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fpAvailableFeeds_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpAvailableFeeds_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpAvailableFeeds_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpAvailableFeeds_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpAvailableFeeds_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpAvailableFeeds_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.fpAvailableFeeds_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpAvailableFeeds_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpAvailableFeeds_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpAvailableFeeds_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpAvailableFeeds_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.fpAvailableFeeds_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpAvailableFeeds_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpAvailableFeeds_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpAvailableFeeds_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpAvailableFeeds_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpAvailableFeeds_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpAvailableFeeds_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.fpAvailableFeeds_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpAvailableFeeds_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpAvailableFeeds_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpAvailableFeeds_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpAvailableFeeds_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpAvailableFeeds_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpAvailableFeeds_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpAvailableFeeds_Sheet1.SheetCornerStyle.Locked = False
        Me.fpAvailableFeeds_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpAvailableFeeds_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.fpAvailableFeeds_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpAvailableFeeds_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpAvailableFeeds_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblSelectedFeeds
        '
        Me.lblSelectedFeeds.AutoSize = True
        Me.tlpPanel.SetColumnSpan(Me.lblSelectedFeeds, 2)
        Me.lblSelectedFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelectedFeeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedFeeds.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblSelectedFeeds.Location = New System.Drawing.Point(4, 320)
        Me.lblSelectedFeeds.Margin = New System.Windows.Forms.Padding(4, 8, 4, 4)
        Me.lblSelectedFeeds.Name = "lblSelectedFeeds"
        Me.lblSelectedFeeds.Size = New System.Drawing.Size(721, 20)
        Me.lblSelectedFeeds.TabIndex = 36
        Me.lblSelectedFeeds.Text = "Selected Feeds (0)"
        Me.lblSelectedFeeds.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tlpBottom
        '
        Me.tlpBottom.ColumnCount = 3
        Me.tlpPanel.SetColumnSpan(Me.tlpBottom, 2)
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpBottom.Controls.Add(Me.btnTransferToFarm, 0, 0)
        Me.tlpBottom.Controls.Add(Me.btnClearSelectedFeeds, 1, 0)
        Me.tlpBottom.Controls.Add(Me.btnCancel, 2, 0)
        Me.tlpBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBottom.Location = New System.Drawing.Point(2, 417)
        Me.tlpBottom.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpBottom.Name = "tlpBottom"
        Me.tlpBottom.RowCount = 1
        Me.tlpBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBottom.Size = New System.Drawing.Size(725, 48)
        Me.tlpBottom.TabIndex = 38
        '
        'btnTransferToFarm
        '
        Me.btnTransferToFarm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTransferToFarm.ForeColor = System.Drawing.Color.Black
        Me.btnTransferToFarm.Location = New System.Drawing.Point(11, 8)
        Me.btnTransferToFarm.Margin = New System.Windows.Forms.Padding(11, 8, 11, 8)
        Me.btnTransferToFarm.Name = "btnTransferToFarm"
        Me.btnTransferToFarm.Size = New System.Drawing.Size(219, 32)
        Me.btnTransferToFarm.TabIndex = 29
        Me.btnTransferToFarm.Text = "Transfer Selected Feeds to Farm"
        Me.ToolTip1.SetToolTip(Me.btnTransferToFarm, "Begin the transfer of Feeds to the Feedlot.  Will check for duplicates.")
        Me.btnTransferToFarm.UseVisualStyleBackColor = True
        '
        'btnClearSelectedFeeds
        '
        Me.btnClearSelectedFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClearSelectedFeeds.ForeColor = System.Drawing.Color.Black
        Me.btnClearSelectedFeeds.Location = New System.Drawing.Point(252, 8)
        Me.btnClearSelectedFeeds.Margin = New System.Windows.Forms.Padding(11, 8, 11, 8)
        Me.btnClearSelectedFeeds.Name = "btnClearSelectedFeeds"
        Me.btnClearSelectedFeeds.Size = New System.Drawing.Size(219, 32)
        Me.btnClearSelectedFeeds.TabIndex = 30
        Me.btnClearSelectedFeeds.Text = "Clear Selected Feeds"
        Me.ToolTip1.SetToolTip(Me.btnClearSelectedFeeds, "Clear selected Feeds")
        Me.btnClearSelectedFeeds.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(493, 8)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(11, 8, 11, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(221, 32)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close the screen without further action")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'prgAvailableFeeds
        '
        Me.tlpPanel.SetColumnSpan(Me.prgAvailableFeeds, 2)
        Me.prgAvailableFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prgAvailableFeeds.Location = New System.Drawing.Point(2, 303)
        Me.prgAvailableFeeds.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.prgAvailableFeeds.Name = "prgAvailableFeeds"
        Me.prgAvailableFeeds.Size = New System.Drawing.Size(725, 6)
        Me.prgAvailableFeeds.TabIndex = 39
        '
        'lblAvailableFeeds
        '
        Me.lblAvailableFeeds.AutoSize = True
        Me.tlpPanel.SetColumnSpan(Me.lblAvailableFeeds, 2)
        Me.lblAvailableFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAvailableFeeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailableFeeds.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblAvailableFeeds.Location = New System.Drawing.Point(4, 113)
        Me.lblAvailableFeeds.Margin = New System.Windows.Forms.Padding(4, 8, 4, 4)
        Me.lblAvailableFeeds.Name = "lblAvailableFeeds"
        Me.lblAvailableFeeds.Size = New System.Drawing.Size(721, 20)
        Me.lblAvailableFeeds.TabIndex = 40
        Me.lblAvailableFeeds.Text = "Available Feeds (0)"
        Me.lblAvailableFeeds.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frmImportFeeds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(737, 476)
        Me.Controls.Add(Me.tlpPanel)
        Me.ForeColor = System.Drawing.SystemColors.Control
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(603, 486)
        Me.Name = "frmImportFeeds"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Feeds to Feedlot"
        Me.tlpPanel.ResumeLayout(False)
        Me.tlpPanel.PerformLayout()
        CType(Me.fpSelectedFeeds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSelectedFeeds_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpUR.ResumeLayout(False)
        Me.tlpUR.PerformLayout()
        Me.tlpUL.ResumeLayout(False)
        Me.tlpUL.PerformLayout()
        CType(Me.fpAvailableFeeds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpAvailableFeeds_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpFarm As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpLocations As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpFeeds As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpFLs As FarPoint.Win.Spread.FpSpread
    Friend WithEvents tlpPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents fpAvailableFeeds As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpAvailableFeeds_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnTransferToFarm As System.Windows.Forms.Button
    Friend WithEvents btnClearSelectedFeeds As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tlpUL As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cboFeedType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFeedType As System.Windows.Forms.Label
    Friend WithEvents lblSearchFor As System.Windows.Forms.Label
    Friend WithEvents txtSearchFor As System.Windows.Forms.TextBox
    Friend WithEvents tlpUR As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSearchIn As System.Windows.Forms.Label
    Friend WithEvents clbFeedLocations As System.Windows.Forms.CheckedListBox
    Friend WithEvents fpSelectedFeeds As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSelectedFeeds_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblSelectedFeeds As System.Windows.Forms.Label
    Friend WithEvents tlpBottom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents prgAvailableFeeds As System.Windows.Forms.ProgressBar
    Friend WithEvents lblAvailableFeeds As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
