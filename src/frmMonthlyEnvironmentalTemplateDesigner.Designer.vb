<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlyEnvironmentalTemplateDesigner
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblTemplate = New System.Windows.Forms.Label()
        Me.cboTemplates = New System.Windows.Forms.ComboBox()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnRename = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.fpsEnvTemplate = New FarPoint.Win.Spread.FpSpread()
        Me.fpsvEnvTemplate = New FarPoint.Win.Spread.SheetView()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.fpsEnvTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvEnvTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.fpsEnvTemplate, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 361)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.lblTemplate)
        Me.FlowLayoutPanel1.Controls.Add(Me.cboTemplates)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCreate)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCopy)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnRename)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnDelete)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(978, 30)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'lblTemplate
        '
        Me.lblTemplate.AutoSize = True
        Me.lblTemplate.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.TabIndex = 0
        Me.lblTemplate.Text = "Template"
        '
        'cboTemplates
        '
        Me.cboTemplates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTemplates.Name = "cboTemplates"
        Me.cboTemplates.Size = New System.Drawing.Size(250, 21)
        Me.cboTemplates.TabIndex = 1
        '
        'btnCreate
        '
        Me.btnCreate.AutoSize = True
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.TabIndex = 2
        Me.btnCreate.Text = "Create"
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.AutoSize = True
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.TabIndex = 3
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnRename
        '
        Me.btnRename.AutoSize = True
        Me.btnRename.Name = "btnRename"
        Me.btnRename.TabIndex = 4
        Me.btnRename.Text = "Rename"
        Me.btnRename.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.AutoSize = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'fpsEnvTemplate
        '
        Me.fpsEnvTemplate.AccessibleDescription = ""
        Me.fpsEnvTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsEnvTemplate.Location = New System.Drawing.Point(3, 39)
        Me.fpsEnvTemplate.Name = "fpsEnvTemplate"
        Me.fpsEnvTemplate.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsvEnvTemplate})
        Me.fpsEnvTemplate.Size = New System.Drawing.Size(978, 319)
        Me.fpsEnvTemplate.TabIndex = 1
        '
        'fpsvEnvTemplate
        '
        Me.fpsvEnvTemplate.Reset()
        Me.fpsvEnvTemplate.SheetName = "Environmental Template"
        '
        'frmMonthlyEnvironmentalTemplateDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 361)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmMonthlyEnvironmentalTemplateDesigner"
        Me.Text = "Environmental Templates"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.fpsEnvTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvEnvTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lblTemplate As Label
    Friend WithEvents cboTemplates As ComboBox
    Friend WithEvents btnCreate As Button
    Friend WithEvents btnCopy As Button
    Friend WithEvents btnRename As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents fpsEnvTemplate As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsvEnvTemplate As FarPoint.Win.Spread.SheetView
End Class
