<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipesImport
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
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnImportRecipes = New System.Windows.Forms.Button()
        Me.lblRecipeNames = New System.Windows.Forms.Label()
        Me.lblFarm = New System.Windows.Forms.Label()
        Me.clbRecipes = New System.Windows.Forms.CheckedListBox()
        Me.btnSelectFarm = New System.Windows.Forms.Button()
        Me.txtFarm = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        Me.OpenFileDialog.Filter = """JALNENEX.Farm files|*.jalnenex_cattle_pro"""
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnImportRecipes, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblRecipeNames, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFarm, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.clbRecipes, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSelectFarm, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFarm, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(15, 11)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(546, 339)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Location = New System.Drawing.Point(411, 311)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(132, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.ToolTip.SetToolTip(Me.btnClose, "Close")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnImportRecipes
        '
        Me.btnImportRecipes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnImportRecipes.Location = New System.Drawing.Point(275, 311)
        Me.btnImportRecipes.Name = "btnImportRecipes"
        Me.btnImportRecipes.Size = New System.Drawing.Size(130, 25)
        Me.btnImportRecipes.TabIndex = 4
        Me.btnImportRecipes.Text = "Import Recipes"
        Me.ToolTip.SetToolTip(Me.btnImportRecipes, "Import the selected Recipes")
        Me.btnImportRecipes.UseVisualStyleBackColor = True
        '
        'lblRecipeNames
        '
        Me.lblRecipeNames.AutoSize = True
        Me.lblRecipeNames.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRecipeNames.Location = New System.Drawing.Point(3, 70)
        Me.lblRecipeNames.Name = "lblRecipeNames"
        Me.lblRecipeNames.Size = New System.Drawing.Size(130, 109)
        Me.lblRecipeNames.TabIndex = 1
        Me.lblRecipeNames.Text = "Recipes"
        Me.lblRecipeNames.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFarm
        '
        Me.lblFarm.AutoSize = True
        Me.lblFarm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFarm.Location = New System.Drawing.Point(3, 20)
        Me.lblFarm.Name = "lblFarm"
        Me.lblFarm.Size = New System.Drawing.Size(130, 30)
        Me.lblFarm.TabIndex = 0
        Me.lblFarm.Text = "Farm"
        Me.lblFarm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clbRecipes
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.clbRecipes, 2)
        Me.clbRecipes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbRecipes.FormattingEnabled = True
        Me.clbRecipes.Location = New System.Drawing.Point(139, 73)
        Me.clbRecipes.Name = "clbRecipes"
        Me.TableLayoutPanel1.SetRowSpan(Me.clbRecipes, 2)
        Me.clbRecipes.Size = New System.Drawing.Size(266, 212)
        Me.clbRecipes.TabIndex = 2
        '
        'btnSelectFarm
        '
        Me.btnSelectFarm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSelectFarm.Location = New System.Drawing.Point(139, 311)
        Me.btnSelectFarm.Name = "btnSelectFarm"
        Me.btnSelectFarm.Size = New System.Drawing.Size(130, 25)
        Me.btnSelectFarm.TabIndex = 3
        Me.btnSelectFarm.Text = "Select Farm"
        Me.btnSelectFarm.UseVisualStyleBackColor = True
        '
        'txtFarm
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtFarm, 2)
        Me.txtFarm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFarm.Location = New System.Drawing.Point(139, 23)
        Me.txtFarm.Name = "txtFarm"
        Me.txtFarm.Size = New System.Drawing.Size(266, 20)
        Me.txtFarm.TabIndex = 6
        Me.txtFarm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtFarm, "Farm file to import Recipes from")
        Me.ToolTip.ToolTipTitle = "Select a new Farm file to import Recipes from"
        '
        'frmRecipesImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 366)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmRecipesImport"
        Me.Text = "Import Recipe"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog As OpenFileDialog
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnClose As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents btnImportRecipes As Button
    Friend WithEvents lblRecipeNames As Label
    Friend WithEvents lblFarm As Label
    Friend WithEvents clbRecipes As CheckedListBox
    Friend WithEvents btnSelectFarm As Button
    Friend WithEvents txtFarm As TextBox
End Class
