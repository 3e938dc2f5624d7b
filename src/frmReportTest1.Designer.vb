<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportTest1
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
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me._JALNENEX_FeedlotDataSet = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSet()
        Me.CattleGroupsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CattleGroupsTableAdapter = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.CattleGroupsTableAdapter()
        CType(Me._JALNENEX_FeedlotDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CattleGroupsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "CattleGroups"
        ReportDataSource1.Value = Me.CattleGroupsBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "JALNENEX.Feedlot.rptTest1.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(896, 486)
        Me.ReportViewer1.TabIndex = 0
        '
        '_JALNENEX_FeedlotDataSet
        '
        Me._JALNENEX_FeedlotDataSet.DataSetName = "_JALNENEX_FeedlotDataSet"
        Me._JALNENEX_FeedlotDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CattleGroupsBindingSource
        '
        Me.CattleGroupsBindingSource.DataMember = "CattleGroups"
        Me.CattleGroupsBindingSource.DataSource = Me._JALNENEX_FeedlotDataSet
        '
        'CattleGroupsTableAdapter
        '
        Me.CattleGroupsTableAdapter.ClearBeforeFill = True
        '
        'frmReportTest1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 486)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Name = "frmReportTest1"
        Me.Text = "frmReportTest1"
        CType(Me._JALNENEX_FeedlotDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CattleGroupsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents CattleGroupsBindingSource As BindingSource
    Friend WithEvents _JALNENEX_FeedlotDataSet As _JALNENEX_FeedlotDataSet
    Friend WithEvents CattleGroupsTableAdapter As _JALNENEX_FeedlotDataSetTableAdapters.CattleGroupsTableAdapter
End Class
