<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeeds
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TSFeeds = New System.Windows.Forms.ToolStrip()
        Me.TSBCreateFeed = New System.Windows.Forms.ToolStripButton()
        Me.TSBRenameFeed = New System.Windows.Forms.ToolStripButton()
        Me.TSBDeleteFeed = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBImportFeeds = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFeedTypes = New System.Windows.Forms.Label()
        Me.comboFeedTypes = New System.Windows.Forms.ComboBox()
        Me.fpsFeeds = New FarPoint.Win.Spread.FpSpread()
        Me.fpsvFeeds = New FarPoint.Win.Spread.SheetView()
        Me.TSFeeds.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fpsFeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvFeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TSFeeds
        '
        Me.TSFeeds.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBCreateFeed, Me.TSBRenameFeed, Me.TSBDeleteFeed, Me.ToolStripSeparator1, Me.TSBImportFeeds})
        Me.TSFeeds.Location = New System.Drawing.Point(0, 0)
        Me.TSFeeds.Name = "TSFeeds"
        Me.TSFeeds.Size = New System.Drawing.Size(984, 25)
        Me.TSFeeds.TabIndex = 0
        '
        'TSBCreateFeed
        '
        Me.TSBCreateFeed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBCreateFeed.Name = "TSBCreateFeed"
        Me.TSBCreateFeed.Text = "Create Feed"
        '
        'TSBRenameFeed
        '
        Me.TSBRenameFeed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBRenameFeed.Name = "TSBRenameFeed"
        Me.TSBRenameFeed.Text = "Rename Feed"
        '
        'TSBDeleteFeed
        '
        Me.TSBDeleteFeed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBDeleteFeed.Name = "TSBDeleteFeed"
        Me.TSBDeleteFeed.Text = "Delete Feed"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'TSBImportFeeds
        '
        Me.TSBImportFeeds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBImportFeeds.Name = "TSBImportFeeds"
        Me.TSBImportFeeds.Text = "Import Feeds"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblFeedTypes, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.comboFeedTypes, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.fpsFeeds, 0, 1)
        Me.TableLayoutPanel1.SetColumnSpan(Me.fpsFeeds, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 436)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'lblFeedTypes
        '
        Me.lblFeedTypes.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFeedTypes.AutoSize = True
        Me.lblFeedTypes.Location = New System.Drawing.Point(3, 8)
        Me.lblFeedTypes.Name = "lblFeedTypes"
        Me.lblFeedTypes.Size = New System.Drawing.Size(124, 13)
        Me.lblFeedTypes.TabIndex = 0
        Me.lblFeedTypes.Text = "Feed Types"
        Me.lblFeedTypes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comboFeedTypes
        '
        Me.comboFeedTypes.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboFeedTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFeedTypes.Location = New System.Drawing.Point(133, 4)
        Me.comboFeedTypes.Name = "comboFeedTypes"
        Me.comboFeedTypes.Size = New System.Drawing.Size(200, 21)
        Me.comboFeedTypes.TabIndex = 1
        '
        'fpsFeeds
        '
        Me.fpsFeeds.AccessibleDescription = ""
        Me.fpsFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsFeeds.Location = New System.Drawing.Point(3, 33)
        Me.fpsFeeds.Name = "fpsFeeds"
        Me.fpsFeeds.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsvFeeds})
        Me.fpsFeeds.Size = New System.Drawing.Size(978, 400)
        Me.fpsFeeds.TabIndex = 2
        '
        'fpsvFeeds
        '
        Me.fpsvFeeds.Reset()
        Me.fpsvFeeds.SheetName = "Feeds"
        '
        'frmFeeds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 461)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TSFeeds)
        Me.Name = "frmFeeds"
        Me.Text = "Feeds"
        Me.TSFeeds.ResumeLayout(False)
        Me.TSFeeds.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.fpsFeeds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvFeeds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TSFeeds As ToolStrip
    Friend WithEvents TSBCreateFeed As ToolStripButton
    Friend WithEvents TSBRenameFeed As ToolStripButton
    Friend WithEvents TSBDeleteFeed As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSBImportFeeds As ToolStripButton
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblFeedTypes As Label
    Friend WithEvents comboFeedTypes As ComboBox
    Friend WithEvents fpsFeeds As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsvFeeds As FarPoint.Win.Spread.SheetView
End Class
