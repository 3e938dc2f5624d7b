<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditFeed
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.tlpPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.fpFeed = New FarPoint.Win.Spread.FpSpread()
        Me.fpFeed_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnNotes = New System.Windows.Forms.Button()
        Me.btnCalculate_CHO_B3_kd = New System.Windows.Forms.Button()
        Me.tlpPanel.SuspendLayout()
        CType(Me.fpFeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpFeed_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpPanel
        '
        Me.tlpPanel.BackColor = System.Drawing.Color.Transparent
        Me.tlpPanel.ColumnCount = 9
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPanel.Controls.Add(Me.txtNotes, 0, 5)
        Me.tlpPanel.Controls.Add(Me.btnCancel, 6, 7)
        Me.tlpPanel.Controls.Add(Me.btnOK, 0, 7)
        Me.tlpPanel.Controls.Add(Me.fpFeed, 0, 0)
        Me.tlpPanel.Controls.Add(Me.btnPrint, 3, 7)
        Me.tlpPanel.Controls.Add(Me.btnNotes, 0, 4)
        Me.tlpPanel.Controls.Add(Me.btnCalculate_CHO_B3_kd, 3, 2)
        Me.tlpPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPanel.Location = New System.Drawing.Point(0, 0)
        Me.tlpPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpPanel.Name = "tlpPanel"
        Me.tlpPanel.RowCount = 9
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPanel.Size = New System.Drawing.Size(968, 894)
        Me.tlpPanel.TabIndex = 0
        '
        'txtNotes
        '
        Me.tlpPanel.SetColumnSpan(Me.txtNotes, 9)
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(10, 639)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(10)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(948, 155)
        Me.txtNotes.TabIndex = 29
        '
        'btnCancel
        '
        Me.tlpPanel.SetColumnSpan(Me.btnCancel, 3)
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(681, 829)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(39, 5, 39, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(248, 40)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.tlpPanel.SetColumnSpan(Me.btnOK, 3)
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(39, 829)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(39, 5, 39, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(243, 40)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'fpFeed
        '
        Me.fpFeed.AccessibleDescription = ""
        Me.fpFeed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpPanel.SetColumnSpan(Me.fpFeed, 9)
        Me.fpFeed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpFeed.EditModeReplace = True
        Me.fpFeed.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpFeed.Location = New System.Drawing.Point(10, 10)
        Me.fpFeed.Margin = New System.Windows.Forms.Padding(10)
        Me.fpFeed.Name = "fpFeed"
        Me.fpFeed.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpFeed_Sheet1})
        Me.fpFeed.Size = New System.Drawing.Size(948, 474)
        Me.fpFeed.TabIndex = 5
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fpFeed.TextTipAppearance = TipAppearance1
        Me.fpFeed.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpFeed.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'fpFeed_Sheet1
        '
        Me.fpFeed_Sheet1.Reset()
        Me.fpFeed_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpFeed_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpFeed_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("dotCattleSkin", System.Drawing.Color.White, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "HeaderDefault", "", "HeaderDefault", "DataAreaDefault", "HeaderDefault")
        Me.fpFeed_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpFeed_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpFeed_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fpFeed_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpFeed_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fpFeed_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpFeed_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpFeed_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.fpFeed_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpFeed_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpFeed_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpFeed_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpFeed_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpFeed_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.fpFeed_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpFeed_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.fpFeed_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpFeed_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpFeed_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpFeed_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.fpFeed_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpFeed_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpFeed_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpFeed_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpFeed_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpFeed_Sheet1.SheetCornerStyle.Locked = False
        Me.fpFeed_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fpFeed_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.fpFeed_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fpFeed_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnPrint
        '
        Me.tlpPanel.SetColumnSpan(Me.btnPrint, 3)
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(360, 829)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(39, 5, 39, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(243, 40)
        Me.btnPrint.TabIndex = 7
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnNotes
        '
        Me.tlpPanel.SetColumnSpan(Me.btnNotes, 9)
        Me.btnNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.btnNotes.Location = New System.Drawing.Point(10, 584)
        Me.btnNotes.Margin = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(948, 40)
        Me.btnNotes.TabIndex = 30
        Me.btnNotes.Text = "SHOW NOTES"
        Me.btnNotes.UseVisualStyleBackColor = True
        '
        'btnCalculate_CHO_B3_kd
        '
        Me.tlpPanel.SetColumnSpan(Me.btnCalculate_CHO_B3_kd, 3)
        Me.btnCalculate_CHO_B3_kd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCalculate_CHO_B3_kd.Location = New System.Drawing.Point(324, 507)
        Me.btnCalculate_CHO_B3_kd.Name = "btnCalculate_CHO_B3_kd"
        Me.btnCalculate_CHO_B3_kd.Size = New System.Drawing.Size(315, 5)
        Me.btnCalculate_CHO_B3_kd.TabIndex = 31
        Me.btnCalculate_CHO_B3_kd.Text = "Calculate CHO-B3 kd Value"
        Me.btnCalculate_CHO_B3_kd.UseVisualStyleBackColor = True
        Me.btnCalculate_CHO_B3_kd.Visible = False
        Me.btnCalculate_CHO_B3_kd.Enabled = False
        '
        'frmEditFeed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(968, 894)
        Me.Controls.Add(Me.tlpPanel)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(841, 924)
        Me.Name = "frmEditFeed"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Feed"
        Me.tlpPanel.ResumeLayout(False)
        Me.tlpPanel.PerformLayout()
        CType(Me.fpFeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpFeed_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fpFeeds As FarPoint.Win.Spread.FpSpread
    Friend WithEvents tlpPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents fpFeed As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpFeed_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnNotes As System.Windows.Forms.Button
    Friend WithEvents btnCalculate_CHO_B3_kd As System.Windows.Forms.Button
End Class
