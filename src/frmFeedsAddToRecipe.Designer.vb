<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeedsAddToRecipe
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeedsAddToRecipe))
        Me.ChkdListBoxFeedsToAdd = New System.Windows.Forms.CheckedListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TLPFeedsToAdd = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnClearAll = New System.Windows.Forms.Button()
        Me.ToolTipFeedsAddToRecipe = New System.Windows.Forms.ToolTip(Me.components)
        Me.TLPFeedsToAdd.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChkdListBoxFeedsToAdd
        '
        Me.ChkdListBoxFeedsToAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkdListBoxFeedsToAdd.CheckOnClick = True
        Me.TLPFeedsToAdd.SetColumnSpan(Me.ChkdListBoxFeedsToAdd, 3)
        Me.ChkdListBoxFeedsToAdd.FormattingEnabled = True
        Me.ChkdListBoxFeedsToAdd.Location = New System.Drawing.Point(3, 3)
        Me.ChkdListBoxFeedsToAdd.Name = "ChkdListBoxFeedsToAdd"
        Me.ChkdListBoxFeedsToAdd.Size = New System.Drawing.Size(296, 169)
        Me.ChkdListBoxFeedsToAdd.TabIndex = 0
        Me.ToolTipFeedsAddToRecipe.SetToolTip(Me.ChkdListBoxFeedsToAdd, "Check one or more Feeds to add to the current Recipe")
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(3, 182)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(135, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.ToolTipFeedsAddToRecipe.SetToolTip(Me.btnOK, "Click to add the currently checked Feeds to the current Recipe and  exit")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TLPFeedsToAdd
        '
        Me.TLPFeedsToAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPFeedsToAdd.ColumnCount = 3
        Me.TLPFeedsToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLPFeedsToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPFeedsToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLPFeedsToAdd.Controls.Add(Me.ChkdListBoxFeedsToAdd, 0, 0)
        Me.TLPFeedsToAdd.Controls.Add(Me.btnOK, 0, 1)
        Me.TLPFeedsToAdd.Controls.Add(Me.btnCancel, 0, 3)
        Me.TLPFeedsToAdd.Controls.Add(Me.btnSelectAll, 2, 1)
        Me.TLPFeedsToAdd.Controls.Add(Me.btnClearAll, 2, 3)
        Me.TLPFeedsToAdd.Location = New System.Drawing.Point(12, 13)
        Me.TLPFeedsToAdd.Name = "TLPFeedsToAdd"
        Me.TLPFeedsToAdd.RowCount = 4
        Me.TLPFeedsToAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPFeedsToAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPFeedsToAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TLPFeedsToAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPFeedsToAdd.Size = New System.Drawing.Size(302, 244)
        Me.TLPFeedsToAdd.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(3, 217)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(135, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.ToolTipFeedsAddToRecipe.SetToolTip(Me.btnCancel, "Exit without adding any Feeds to the current Recipe")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.Location = New System.Drawing.Point(164, 182)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(135, 24)
        Me.btnSelectAll.TabIndex = 2
        Me.btnSelectAll.Text = "Select All"
        Me.ToolTipFeedsAddToRecipe.SetToolTip(Me.btnSelectAll, "Check all of the Feeds")
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnClearAll
        '
        Me.btnClearAll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearAll.Location = New System.Drawing.Point(164, 217)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(135, 24)
        Me.btnClearAll.TabIndex = 4
        Me.btnClearAll.Text = "Clear All"
        Me.ToolTipFeedsAddToRecipe.SetToolTip(Me.btnClearAll, "Uncheck all of the Feeds")
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'frmFeedsAddToRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 268)
        Me.Controls.Add(Me.TLPFeedsToAdd)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmFeedsAddToRecipeLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.frmFeedsAddToRecipeLocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFeedsAddToRecipe"
        Me.Text = "Add Feeds to Recipe"
        Me.ToolTipFeedsAddToRecipe.SetToolTip(Me, "Add one or more Feeds to the current Recipe")
        Me.TLPFeedsToAdd.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ChkdListBoxFeedsToAdd As CheckedListBox
    Friend WithEvents TLPFeedsToAdd As TableLayoutPanel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents btnClearAll As Button
    Friend WithEvents ToolTipFeedsAddToRecipe As ToolTip
End Class
