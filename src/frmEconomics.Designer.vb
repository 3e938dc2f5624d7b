<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEconomics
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
        Me.TSEconomics = New System.Windows.Forms.ToolStrip()
        Me.TSBCreateEconomics = New System.Windows.Forms.ToolStripButton()
        Me.TSBCopyEconomics = New System.Windows.Forms.ToolStripButton()
        Me.TSBRenameEconomics = New System.Windows.Forms.ToolStripButton()
        Me.TSBDeleteEconomics = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblEconomicsCombo = New System.Windows.Forms.Label()
        Me.comboEconomics = New System.Windows.Forms.ComboBox()
        Me.fpsEconomics = New FarPoint.Win.Spread.FpSpread()
        Me.fpsvEconomics = New FarPoint.Win.Spread.SheetView()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.TSEconomics.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fpsEconomics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvEconomics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TSEconomics
        '
        Me.TSEconomics.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSEconomics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBCreateEconomics, Me.TSBCopyEconomics, Me.TSBRenameEconomics, Me.TSBDeleteEconomics})
        Me.TSEconomics.Location = New System.Drawing.Point(0, 0)
        Me.TSEconomics.Name = "TSEconomics"
        Me.TSEconomics.Size = New System.Drawing.Size(464, 38)
        Me.TSEconomics.TabIndex = 0
        '
        'TSBCreateEconomics
        '
        Me.TSBCreateEconomics.Image = My.Resources.Create
        Me.TSBCreateEconomics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBCreateEconomics.Name = "TSBCreateEconomics"
        Me.TSBCreateEconomics.Text = "Create Template"
        Me.TSBCreateEconomics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSBCopyEconomics
        '
        Me.TSBCopyEconomics.Image = My.Resources.Copy
        Me.TSBCopyEconomics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBCopyEconomics.Name = "TSBCopyEconomics"
        Me.TSBCopyEconomics.Text = "Copy Template"
        Me.TSBCopyEconomics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSBRenameEconomics
        '
        Me.TSBRenameEconomics.Image = My.Resources.Rename
        Me.TSBRenameEconomics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBRenameEconomics.Name = "TSBRenameEconomics"
        Me.TSBRenameEconomics.Text = "Rename Template"
        Me.TSBRenameEconomics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSBDeleteEconomics
        '
        Me.TSBDeleteEconomics.Image = My.Resources.Delete
        Me.TSBDeleteEconomics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBDeleteEconomics.Name = "TSBDeleteEconomics"
        Me.TSBDeleteEconomics.Text = "Delete Template"
        Me.TSBDeleteEconomics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblEconomicsCombo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.comboEconomics, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.fpsEconomics, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNotes, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNotes, 0, 3)
        Me.TableLayoutPanel1.SetColumnSpan(Me.fpsEconomics, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblNotes, 2)
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtNotes, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 38)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(464, 592)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'lblEconomicsCombo
        '
        Me.lblEconomicsCombo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEconomicsCombo.AutoSize = True
        Me.lblEconomicsCombo.Name = "lblEconomicsCombo"
        Me.lblEconomicsCombo.TabIndex = 0
        Me.lblEconomicsCombo.Text = "Economic Template"
        '
        'comboEconomics
        '
        Me.comboEconomics.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.comboEconomics.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboEconomics.Name = "comboEconomics"
        Me.comboEconomics.TabIndex = 1
        '
        'fpsEconomics
        '
        Me.fpsEconomics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsEconomics.Name = "fpsEconomics"
        Me.fpsEconomics.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsvEconomics})
        Me.fpsEconomics.TabIndex = 2
        '
        'fpsvEconomics
        '
        Me.fpsvEconomics.Reset()
        Me.fpsvEconomics.SheetName = "Economics"
        '
        'lblNotes
        '
        Me.lblNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabIndex = 3
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.TabIndex = 4
        '
        'frmEconomics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 630)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TSEconomics)
        Me.Icon = My.Resources.JALNENEX_GrowingCattle_Icon
        Me.Name = "frmEconomics"
        Me.Text = "Economic Templates"
        Me.TSEconomics.ResumeLayout(False)
        Me.TSEconomics.PerformLayout()
        CType(Me.fpsEconomics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvEconomics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TSEconomics As ToolStrip
    Friend WithEvents TSBCreateEconomics As ToolStripButton
    Friend WithEvents TSBCopyEconomics As ToolStripButton
    Friend WithEvents TSBRenameEconomics As ToolStripButton
    Friend WithEvents TSBDeleteEconomics As ToolStripButton
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblEconomicsCombo As Label
    Friend WithEvents comboEconomics As ComboBox
    Friend WithEvents fpsEconomics As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsvEconomics As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblNotes As Label
    Friend WithEvents txtNotes As TextBox
End Class
