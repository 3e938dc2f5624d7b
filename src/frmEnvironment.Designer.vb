<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnvironment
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
        Dim EnvIDLabel As System.Windows.Forms.Label
        Dim EnvNameLabel As System.Windows.Forms.Label
        Dim EnvIndexLabel As System.Windows.Forms.Label
        Dim LastUpdateDateLabel As System.Windows.Forms.Label
        Dim NotesLabel As System.Windows.Forms.Label
        Dim JanTempLabel As System.Windows.Forms.Label
        Dim FebTempLabel As System.Windows.Forms.Label
        Dim MarTempLabel As System.Windows.Forms.Label
        Dim AprTempLabel As System.Windows.Forms.Label
        Dim MayTempLabel As System.Windows.Forms.Label
        Dim JunTempLabel As System.Windows.Forms.Label
        Dim JulTempLabel As System.Windows.Forms.Label
        Dim AugTempLabel As System.Windows.Forms.Label
        Dim SepTempLabel As System.Windows.Forms.Label
        Dim OctTempLabel As System.Windows.Forms.Label
        Dim NovTempLabel As System.Windows.Forms.Label
        Dim DecTempLabel As System.Windows.Forms.Label
        Dim JanWindSpdLabel As System.Windows.Forms.Label
        Dim FebWindSpdLabel As System.Windows.Forms.Label
        Dim MarWindSpdLabel As System.Windows.Forms.Label
        Dim AprWindSpdLabel As System.Windows.Forms.Label
        Dim MayWindSpdLabel As System.Windows.Forms.Label
        Dim JunWindSpdLabel As System.Windows.Forms.Label
        Dim JulWindSpdLabel As System.Windows.Forms.Label
        Dim AugWindSpdLabel As System.Windows.Forms.Label
        Dim SepWindSpdLabel As System.Windows.Forms.Label
        Dim OctWindSpdLabel As System.Windows.Forms.Label
        Dim NovWindSpdLabel As System.Windows.Forms.Label
        Dim DecWindSpdLabel As System.Windows.Forms.Label
        Dim JanMudDepthLabel As System.Windows.Forms.Label
        Dim FebMudDepthLabel As System.Windows.Forms.Label
        Dim MarMudDepthLabel As System.Windows.Forms.Label
        Dim AprMudDepthLabel As System.Windows.Forms.Label
        Dim MayMudDepthLabel As System.Windows.Forms.Label
        Dim JunMudDepthLabel As System.Windows.Forms.Label
        Dim JulMudDepthLabel As System.Windows.Forms.Label
        Dim AugMudDepthLabel As System.Windows.Forms.Label
        Dim SepMudDepthLabel As System.Windows.Forms.Label
        Dim OctMudDepthLabel As System.Windows.Forms.Label
        Dim NovMudDepthLabel As System.Windows.Forms.Label
        Dim DecMudDepthLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnvironment))
        Me._JALNENEX_FeedlotDataSet = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSet()
        Me.EnvironmentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnvironmentTableAdapter = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.EnvironmentTableAdapter()
        Me.TableAdapterManager = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.TableAdapterManager()
        Me.EnvironmentBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.EnvIDTextBox = New System.Windows.Forms.TextBox()
        Me.EnvNameTextBox = New System.Windows.Forms.TextBox()
        Me.EnvIndexTextBox = New System.Windows.Forms.TextBox()
        Me.LastUpdateDateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.JanTempTextBox = New System.Windows.Forms.TextBox()
        Me.FebTempTextBox = New System.Windows.Forms.TextBox()
        Me.MarTempTextBox = New System.Windows.Forms.TextBox()
        Me.AprTempTextBox = New System.Windows.Forms.TextBox()
        Me.MayTempTextBox = New System.Windows.Forms.TextBox()
        Me.JunTempTextBox = New System.Windows.Forms.TextBox()
        Me.JulTempTextBox = New System.Windows.Forms.TextBox()
        Me.AugTempTextBox = New System.Windows.Forms.TextBox()
        Me.SepTempTextBox = New System.Windows.Forms.TextBox()
        Me.OctTempTextBox = New System.Windows.Forms.TextBox()
        Me.NovTempTextBox = New System.Windows.Forms.TextBox()
        Me.DecTempTextBox = New System.Windows.Forms.TextBox()
        Me.JanWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.FebWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.MarWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.AprWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.MayWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.JunWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.JulWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.AugWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.SepWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.OctWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.NovWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.DecWindSpdTextBox = New System.Windows.Forms.TextBox()
        Me.JanMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.FebMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.MarMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.AprMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.MayMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.JunMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.JulMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.AugMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.SepMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.OctMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.NovMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.DecMudDepthTextBox = New System.Windows.Forms.TextBox()
        Me.EnvironmentBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        EnvIDLabel = New System.Windows.Forms.Label()
        EnvNameLabel = New System.Windows.Forms.Label()
        EnvIndexLabel = New System.Windows.Forms.Label()
        LastUpdateDateLabel = New System.Windows.Forms.Label()
        NotesLabel = New System.Windows.Forms.Label()
        JanTempLabel = New System.Windows.Forms.Label()
        FebTempLabel = New System.Windows.Forms.Label()
        MarTempLabel = New System.Windows.Forms.Label()
        AprTempLabel = New System.Windows.Forms.Label()
        MayTempLabel = New System.Windows.Forms.Label()
        JunTempLabel = New System.Windows.Forms.Label()
        JulTempLabel = New System.Windows.Forms.Label()
        AugTempLabel = New System.Windows.Forms.Label()
        SepTempLabel = New System.Windows.Forms.Label()
        OctTempLabel = New System.Windows.Forms.Label()
        NovTempLabel = New System.Windows.Forms.Label()
        DecTempLabel = New System.Windows.Forms.Label()
        JanWindSpdLabel = New System.Windows.Forms.Label()
        FebWindSpdLabel = New System.Windows.Forms.Label()
        MarWindSpdLabel = New System.Windows.Forms.Label()
        AprWindSpdLabel = New System.Windows.Forms.Label()
        MayWindSpdLabel = New System.Windows.Forms.Label()
        JunWindSpdLabel = New System.Windows.Forms.Label()
        JulWindSpdLabel = New System.Windows.Forms.Label()
        AugWindSpdLabel = New System.Windows.Forms.Label()
        SepWindSpdLabel = New System.Windows.Forms.Label()
        OctWindSpdLabel = New System.Windows.Forms.Label()
        NovWindSpdLabel = New System.Windows.Forms.Label()
        DecWindSpdLabel = New System.Windows.Forms.Label()
        JanMudDepthLabel = New System.Windows.Forms.Label()
        FebMudDepthLabel = New System.Windows.Forms.Label()
        MarMudDepthLabel = New System.Windows.Forms.Label()
        AprMudDepthLabel = New System.Windows.Forms.Label()
        MayMudDepthLabel = New System.Windows.Forms.Label()
        JunMudDepthLabel = New System.Windows.Forms.Label()
        JulMudDepthLabel = New System.Windows.Forms.Label()
        AugMudDepthLabel = New System.Windows.Forms.Label()
        SepMudDepthLabel = New System.Windows.Forms.Label()
        OctMudDepthLabel = New System.Windows.Forms.Label()
        NovMudDepthLabel = New System.Windows.Forms.Label()
        DecMudDepthLabel = New System.Windows.Forms.Label()
        CType(Me._JALNENEX_FeedlotDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnvironmentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnvironmentBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EnvironmentBindingNavigator.SuspendLayout()
        Me.SuspendLayout()
        '
        'EnvIDLabel
        '
        EnvIDLabel.AutoSize = True
        EnvIDLabel.Location = New System.Drawing.Point(13, 1030)
        EnvIDLabel.Name = "EnvIDLabel"
        EnvIDLabel.Size = New System.Drawing.Size(43, 13)
        EnvIDLabel.TabIndex = 75
        EnvIDLabel.Text = "Env ID:"
        '
        'EnvNameLabel
        '
        EnvNameLabel.AutoSize = True
        EnvNameLabel.Location = New System.Drawing.Point(13, 69)
        EnvNameLabel.Name = "EnvNameLabel"
        EnvNameLabel.Size = New System.Drawing.Size(60, 13)
        EnvNameLabel.TabIndex = 1
        EnvNameLabel.Text = "Env Name:"
        '
        'EnvIndexLabel
        '
        EnvIndexLabel.AutoSize = True
        EnvIndexLabel.Location = New System.Drawing.Point(13, 1056)
        EnvIndexLabel.Name = "EnvIndexLabel"
        EnvIndexLabel.Size = New System.Drawing.Size(58, 13)
        EnvIndexLabel.TabIndex = 77
        EnvIndexLabel.Text = "Env Index:"
        '
        'LastUpdateDateLabel
        '
        LastUpdateDateLabel.AutoSize = True
        LastUpdateDateLabel.Location = New System.Drawing.Point(13, 1083)
        LastUpdateDateLabel.Name = "LastUpdateDateLabel"
        LastUpdateDateLabel.Size = New System.Drawing.Size(94, 13)
        LastUpdateDateLabel.TabIndex = 79
        LastUpdateDateLabel.Text = "Last Update Date:"
        '
        'NotesLabel
        '
        NotesLabel.AutoSize = True
        NotesLabel.Location = New System.Drawing.Point(13, 1108)
        NotesLabel.Name = "NotesLabel"
        NotesLabel.Size = New System.Drawing.Size(38, 13)
        NotesLabel.TabIndex = 81
        NotesLabel.Text = "Notes:"
        '
        'JanTempLabel
        '
        JanTempLabel.AutoSize = True
        JanTempLabel.Location = New System.Drawing.Point(13, 94)
        JanTempLabel.Name = "JanTempLabel"
        JanTempLabel.Size = New System.Drawing.Size(57, 13)
        JanTempLabel.TabIndex = 3
        JanTempLabel.Text = "Jan Temp:"
        '
        'FebTempLabel
        '
        FebTempLabel.AutoSize = True
        FebTempLabel.Location = New System.Drawing.Point(13, 120)
        FebTempLabel.Name = "FebTempLabel"
        FebTempLabel.Size = New System.Drawing.Size(58, 13)
        FebTempLabel.TabIndex = 5
        FebTempLabel.Text = "Feb Temp:"
        '
        'MarTempLabel
        '
        MarTempLabel.AutoSize = True
        MarTempLabel.Location = New System.Drawing.Point(13, 146)
        MarTempLabel.Name = "MarTempLabel"
        MarTempLabel.Size = New System.Drawing.Size(58, 13)
        MarTempLabel.TabIndex = 7
        MarTempLabel.Text = "Mar Temp:"
        '
        'AprTempLabel
        '
        AprTempLabel.AutoSize = True
        AprTempLabel.Location = New System.Drawing.Point(13, 172)
        AprTempLabel.Name = "AprTempLabel"
        AprTempLabel.Size = New System.Drawing.Size(56, 13)
        AprTempLabel.TabIndex = 9
        AprTempLabel.Text = "Apr Temp:"
        '
        'MayTempLabel
        '
        MayTempLabel.AutoSize = True
        MayTempLabel.Location = New System.Drawing.Point(13, 198)
        MayTempLabel.Name = "MayTempLabel"
        MayTempLabel.Size = New System.Drawing.Size(60, 13)
        MayTempLabel.TabIndex = 11
        MayTempLabel.Text = "May Temp:"
        '
        'JunTempLabel
        '
        JunTempLabel.AutoSize = True
        JunTempLabel.Location = New System.Drawing.Point(13, 224)
        JunTempLabel.Name = "JunTempLabel"
        JunTempLabel.Size = New System.Drawing.Size(57, 13)
        JunTempLabel.TabIndex = 13
        JunTempLabel.Text = "Jun Temp:"
        '
        'JulTempLabel
        '
        JulTempLabel.AutoSize = True
        JulTempLabel.Location = New System.Drawing.Point(13, 250)
        JulTempLabel.Name = "JulTempLabel"
        JulTempLabel.Size = New System.Drawing.Size(53, 13)
        JulTempLabel.TabIndex = 15
        JulTempLabel.Text = "Jul Temp:"
        '
        'AugTempLabel
        '
        AugTempLabel.AutoSize = True
        AugTempLabel.Location = New System.Drawing.Point(13, 276)
        AugTempLabel.Name = "AugTempLabel"
        AugTempLabel.Size = New System.Drawing.Size(59, 13)
        AugTempLabel.TabIndex = 17
        AugTempLabel.Text = "Aug Temp:"
        '
        'SepTempLabel
        '
        SepTempLabel.AutoSize = True
        SepTempLabel.Location = New System.Drawing.Point(13, 302)
        SepTempLabel.Name = "SepTempLabel"
        SepTempLabel.Size = New System.Drawing.Size(59, 13)
        SepTempLabel.TabIndex = 19
        SepTempLabel.Text = "Sep Temp:"
        '
        'OctTempLabel
        '
        OctTempLabel.AutoSize = True
        OctTempLabel.Location = New System.Drawing.Point(13, 328)
        OctTempLabel.Name = "OctTempLabel"
        OctTempLabel.Size = New System.Drawing.Size(57, 13)
        OctTempLabel.TabIndex = 21
        OctTempLabel.Text = "Oct Temp:"
        '
        'NovTempLabel
        '
        NovTempLabel.AutoSize = True
        NovTempLabel.Location = New System.Drawing.Point(13, 354)
        NovTempLabel.Name = "NovTempLabel"
        NovTempLabel.Size = New System.Drawing.Size(60, 13)
        NovTempLabel.TabIndex = 23
        NovTempLabel.Text = "Nov Temp:"
        '
        'DecTempLabel
        '
        DecTempLabel.AutoSize = True
        DecTempLabel.Location = New System.Drawing.Point(13, 380)
        DecTempLabel.Name = "DecTempLabel"
        DecTempLabel.Size = New System.Drawing.Size(60, 13)
        DecTempLabel.TabIndex = 25
        DecTempLabel.Text = "Dec Temp:"
        '
        'JanWindSpdLabel
        '
        JanWindSpdLabel.AutoSize = True
        JanWindSpdLabel.Location = New System.Drawing.Point(13, 406)
        JanWindSpdLabel.Name = "JanWindSpdLabel"
        JanWindSpdLabel.Size = New System.Drawing.Size(77, 13)
        JanWindSpdLabel.TabIndex = 27
        JanWindSpdLabel.Text = "Jan Wind Spd:"
        '
        'FebWindSpdLabel
        '
        FebWindSpdLabel.AutoSize = True
        FebWindSpdLabel.Location = New System.Drawing.Point(13, 432)
        FebWindSpdLabel.Name = "FebWindSpdLabel"
        FebWindSpdLabel.Size = New System.Drawing.Size(78, 13)
        FebWindSpdLabel.TabIndex = 29
        FebWindSpdLabel.Text = "Feb Wind Spd:"
        '
        'MarWindSpdLabel
        '
        MarWindSpdLabel.AutoSize = True
        MarWindSpdLabel.Location = New System.Drawing.Point(13, 458)
        MarWindSpdLabel.Name = "MarWindSpdLabel"
        MarWindSpdLabel.Size = New System.Drawing.Size(78, 13)
        MarWindSpdLabel.TabIndex = 31
        MarWindSpdLabel.Text = "Mar Wind Spd:"
        '
        'AprWindSpdLabel
        '
        AprWindSpdLabel.AutoSize = True
        AprWindSpdLabel.Location = New System.Drawing.Point(13, 484)
        AprWindSpdLabel.Name = "AprWindSpdLabel"
        AprWindSpdLabel.Size = New System.Drawing.Size(76, 13)
        AprWindSpdLabel.TabIndex = 33
        AprWindSpdLabel.Text = "Apr Wind Spd:"
        '
        'MayWindSpdLabel
        '
        MayWindSpdLabel.AutoSize = True
        MayWindSpdLabel.Location = New System.Drawing.Point(13, 510)
        MayWindSpdLabel.Name = "MayWindSpdLabel"
        MayWindSpdLabel.Size = New System.Drawing.Size(80, 13)
        MayWindSpdLabel.TabIndex = 35
        MayWindSpdLabel.Text = "May Wind Spd:"
        '
        'JunWindSpdLabel
        '
        JunWindSpdLabel.AutoSize = True
        JunWindSpdLabel.Location = New System.Drawing.Point(13, 536)
        JunWindSpdLabel.Name = "JunWindSpdLabel"
        JunWindSpdLabel.Size = New System.Drawing.Size(77, 13)
        JunWindSpdLabel.TabIndex = 37
        JunWindSpdLabel.Text = "Jun Wind Spd:"
        '
        'JulWindSpdLabel
        '
        JulWindSpdLabel.AutoSize = True
        JulWindSpdLabel.Location = New System.Drawing.Point(13, 562)
        JulWindSpdLabel.Name = "JulWindSpdLabel"
        JulWindSpdLabel.Size = New System.Drawing.Size(73, 13)
        JulWindSpdLabel.TabIndex = 39
        JulWindSpdLabel.Text = "Jul Wind Spd:"
        '
        'AugWindSpdLabel
        '
        AugWindSpdLabel.AutoSize = True
        AugWindSpdLabel.Location = New System.Drawing.Point(13, 588)
        AugWindSpdLabel.Name = "AugWindSpdLabel"
        AugWindSpdLabel.Size = New System.Drawing.Size(79, 13)
        AugWindSpdLabel.TabIndex = 41
        AugWindSpdLabel.Text = "Aug Wind Spd:"
        '
        'SepWindSpdLabel
        '
        SepWindSpdLabel.AutoSize = True
        SepWindSpdLabel.Location = New System.Drawing.Point(13, 614)
        SepWindSpdLabel.Name = "SepWindSpdLabel"
        SepWindSpdLabel.Size = New System.Drawing.Size(79, 13)
        SepWindSpdLabel.TabIndex = 43
        SepWindSpdLabel.Text = "Sep Wind Spd:"
        '
        'OctWindSpdLabel
        '
        OctWindSpdLabel.AutoSize = True
        OctWindSpdLabel.Location = New System.Drawing.Point(13, 640)
        OctWindSpdLabel.Name = "OctWindSpdLabel"
        OctWindSpdLabel.Size = New System.Drawing.Size(77, 13)
        OctWindSpdLabel.TabIndex = 45
        OctWindSpdLabel.Text = "Oct Wind Spd:"
        '
        'NovWindSpdLabel
        '
        NovWindSpdLabel.AutoSize = True
        NovWindSpdLabel.Location = New System.Drawing.Point(13, 666)
        NovWindSpdLabel.Name = "NovWindSpdLabel"
        NovWindSpdLabel.Size = New System.Drawing.Size(80, 13)
        NovWindSpdLabel.TabIndex = 47
        NovWindSpdLabel.Text = "Nov Wind Spd:"
        '
        'DecWindSpdLabel
        '
        DecWindSpdLabel.AutoSize = True
        DecWindSpdLabel.Location = New System.Drawing.Point(13, 692)
        DecWindSpdLabel.Name = "DecWindSpdLabel"
        DecWindSpdLabel.Size = New System.Drawing.Size(80, 13)
        DecWindSpdLabel.TabIndex = 49
        DecWindSpdLabel.Text = "Dec Wind Spd:"
        '
        'JanMudDepthLabel
        '
        JanMudDepthLabel.AutoSize = True
        JanMudDepthLabel.Location = New System.Drawing.Point(13, 718)
        JanMudDepthLabel.Name = "JanMudDepthLabel"
        JanMudDepthLabel.Size = New System.Drawing.Size(83, 13)
        JanMudDepthLabel.TabIndex = 51
        JanMudDepthLabel.Text = "Jan Mud Depth:"
        '
        'FebMudDepthLabel
        '
        FebMudDepthLabel.AutoSize = True
        FebMudDepthLabel.Location = New System.Drawing.Point(13, 744)
        FebMudDepthLabel.Name = "FebMudDepthLabel"
        FebMudDepthLabel.Size = New System.Drawing.Size(84, 13)
        FebMudDepthLabel.TabIndex = 53
        FebMudDepthLabel.Text = "Feb Mud Depth:"
        '
        'MarMudDepthLabel
        '
        MarMudDepthLabel.AutoSize = True
        MarMudDepthLabel.Location = New System.Drawing.Point(13, 770)
        MarMudDepthLabel.Name = "MarMudDepthLabel"
        MarMudDepthLabel.Size = New System.Drawing.Size(84, 13)
        MarMudDepthLabel.TabIndex = 55
        MarMudDepthLabel.Text = "Mar Mud Depth:"
        '
        'AprMudDepthLabel
        '
        AprMudDepthLabel.AutoSize = True
        AprMudDepthLabel.Location = New System.Drawing.Point(13, 796)
        AprMudDepthLabel.Name = "AprMudDepthLabel"
        AprMudDepthLabel.Size = New System.Drawing.Size(82, 13)
        AprMudDepthLabel.TabIndex = 57
        AprMudDepthLabel.Text = "Apr Mud Depth:"
        '
        'MayMudDepthLabel
        '
        MayMudDepthLabel.AutoSize = True
        MayMudDepthLabel.Location = New System.Drawing.Point(13, 822)
        MayMudDepthLabel.Name = "MayMudDepthLabel"
        MayMudDepthLabel.Size = New System.Drawing.Size(86, 13)
        MayMudDepthLabel.TabIndex = 59
        MayMudDepthLabel.Text = "May Mud Depth:"
        '
        'JunMudDepthLabel
        '
        JunMudDepthLabel.AutoSize = True
        JunMudDepthLabel.Location = New System.Drawing.Point(13, 848)
        JunMudDepthLabel.Name = "JunMudDepthLabel"
        JunMudDepthLabel.Size = New System.Drawing.Size(83, 13)
        JunMudDepthLabel.TabIndex = 61
        JunMudDepthLabel.Text = "Jun Mud Depth:"
        '
        'JulMudDepthLabel
        '
        JulMudDepthLabel.AutoSize = True
        JulMudDepthLabel.Location = New System.Drawing.Point(13, 874)
        JulMudDepthLabel.Name = "JulMudDepthLabel"
        JulMudDepthLabel.Size = New System.Drawing.Size(79, 13)
        JulMudDepthLabel.TabIndex = 63
        JulMudDepthLabel.Text = "Jul Mud Depth:"
        '
        'AugMudDepthLabel
        '
        AugMudDepthLabel.AutoSize = True
        AugMudDepthLabel.Location = New System.Drawing.Point(13, 900)
        AugMudDepthLabel.Name = "AugMudDepthLabel"
        AugMudDepthLabel.Size = New System.Drawing.Size(85, 13)
        AugMudDepthLabel.TabIndex = 65
        AugMudDepthLabel.Text = "Aug Mud Depth:"
        '
        'SepMudDepthLabel
        '
        SepMudDepthLabel.AutoSize = True
        SepMudDepthLabel.Location = New System.Drawing.Point(13, 926)
        SepMudDepthLabel.Name = "SepMudDepthLabel"
        SepMudDepthLabel.Size = New System.Drawing.Size(85, 13)
        SepMudDepthLabel.TabIndex = 67
        SepMudDepthLabel.Text = "Sep Mud Depth:"
        '
        'OctMudDepthLabel
        '
        OctMudDepthLabel.AutoSize = True
        OctMudDepthLabel.Location = New System.Drawing.Point(13, 952)
        OctMudDepthLabel.Name = "OctMudDepthLabel"
        OctMudDepthLabel.Size = New System.Drawing.Size(83, 13)
        OctMudDepthLabel.TabIndex = 69
        OctMudDepthLabel.Text = "Oct Mud Depth:"
        '
        'NovMudDepthLabel
        '
        NovMudDepthLabel.AutoSize = True
        NovMudDepthLabel.Location = New System.Drawing.Point(13, 978)
        NovMudDepthLabel.Name = "NovMudDepthLabel"
        NovMudDepthLabel.Size = New System.Drawing.Size(86, 13)
        NovMudDepthLabel.TabIndex = 71
        NovMudDepthLabel.Text = "Nov Mud Depth:"
        '
        'DecMudDepthLabel
        '
        DecMudDepthLabel.AutoSize = True
        DecMudDepthLabel.Location = New System.Drawing.Point(13, 1004)
        DecMudDepthLabel.Name = "DecMudDepthLabel"
        DecMudDepthLabel.Size = New System.Drawing.Size(86, 13)
        DecMudDepthLabel.TabIndex = 73
        DecMudDepthLabel.Text = "Dec Mud Depth:"
        '
        '_JALNENEX_FeedlotDataSet
        '
        Me._JALNENEX_FeedlotDataSet.DataSetName = "_JALNENEX_FeedlotDataSet"
        Me._JALNENEX_FeedlotDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'EnvironmentBindingSource
        '
        Me.EnvironmentBindingSource.DataMember = "Environment"
        Me.EnvironmentBindingSource.DataSource = Me._JALNENEX_FeedlotDataSet
        '
        'EnvironmentTableAdapter
        '
        Me.EnvironmentTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.BreedTypesTableAdapter = Nothing
        Me.TableAdapterManager.CattleGroupsTableAdapter = Nothing
        Me.TableAdapterManager.CoatConditionTableAdapter = Nothing
        Me.TableAdapterManager.CurrenciesTableAdapter = Nothing
        Me.TableAdapterManager.DecimalFormatsTableAdapter = Nothing
        Me.TableAdapterManager.EconomicsTableAdapter = Nothing
        Me.TableAdapterManager.EnvironmentTableAdapter = Me.EnvironmentTableAdapter
        Me.TableAdapterManager.FeedDataTableAdapter = Nothing
        Me.TableAdapterManager.FeedlotFeedsTableAdapter = Nothing
        Me.TableAdapterManager.FeedlotTableAdapter = Nothing
        Me.TableAdapterManager.FeedlotTypesTableAdapter = Nothing
        Me.TableAdapterManager.FeedTypesTableAdapter = Nothing
        Me.TableAdapterManager.FrameSizesTableAdapter = Nothing
        Me.TableAdapterManager.ModelsTableAdapter = Nothing
        Me.TableAdapterManager.ModesTableAdapter = Nothing
        Me.TableAdapterManager.PensTableAdapter = Nothing
        Me.TableAdapterManager.Periods1TableAdapter = Nothing
        Me.TableAdapterManager.PeriodsTableAdapter = Nothing
        Me.TableAdapterManager.RecipeFeedsTableAdapter = Nothing
        Me.TableAdapterManager.RecipesTableAdapter = Nothing
        Me.TableAdapterManager.SettingsTableAdapter = Nothing
        Me.TableAdapterManager.SexesTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'EnvironmentBindingNavigator
        '
        Me.EnvironmentBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.EnvironmentBindingNavigator.BindingSource = Me.EnvironmentBindingSource
        Me.EnvironmentBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.EnvironmentBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.EnvironmentBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.BindingNavigatorSaveItem})
        Me.EnvironmentBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.EnvironmentBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.EnvironmentBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.EnvironmentBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.EnvironmentBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.EnvironmentBindingNavigator.Name = "EnvironmentBindingNavigator"
        Me.EnvironmentBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.EnvironmentBindingNavigator.Size = New System.Drawing.Size(330, 25)
        Me.EnvironmentBindingNavigator.TabIndex = 0
        Me.EnvironmentBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorSaveItem
        '
        Me.BindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorSaveItem.Image = CType(resources.GetObject("BindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorSaveItem.Name = "BindingNavigatorSaveItem"
        Me.BindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorSaveItem.Text = "Save Data"
        '
        'EnvIDTextBox
        '
        Me.EnvIDTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "EnvID", True))
        Me.EnvIDTextBox.Location = New System.Drawing.Point(113, 1027)
        Me.EnvIDTextBox.Name = "EnvIDTextBox"
        Me.EnvIDTextBox.Size = New System.Drawing.Size(200, 20)
        Me.EnvIDTextBox.TabIndex = 76
        '
        'EnvNameTextBox
        '
        Me.EnvNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "EnvName", True))
        Me.EnvNameTextBox.Location = New System.Drawing.Point(113, 66)
        Me.EnvNameTextBox.Name = "EnvNameTextBox"
        Me.EnvNameTextBox.Size = New System.Drawing.Size(200, 20)
        Me.EnvNameTextBox.TabIndex = 2
        '
        'EnvIndexTextBox
        '
        Me.EnvIndexTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "EnvIndex", True))
        Me.EnvIndexTextBox.Location = New System.Drawing.Point(113, 1053)
        Me.EnvIndexTextBox.Name = "EnvIndexTextBox"
        Me.EnvIndexTextBox.Size = New System.Drawing.Size(200, 20)
        Me.EnvIndexTextBox.TabIndex = 78
        '
        'LastUpdateDateDateTimePicker
        '
        Me.LastUpdateDateDateTimePicker.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.EnvironmentBindingSource, "LastUpdateDate", True))
        Me.LastUpdateDateDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.LastUpdateDateDateTimePicker.Location = New System.Drawing.Point(113, 1079)
        Me.LastUpdateDateDateTimePicker.Name = "LastUpdateDateDateTimePicker"
        Me.LastUpdateDateDateTimePicker.Size = New System.Drawing.Size(200, 20)
        Me.LastUpdateDateDateTimePicker.TabIndex = 80
        '
        'NotesTextBox
        '
        Me.NotesTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "Notes", True))
        Me.NotesTextBox.Location = New System.Drawing.Point(113, 1105)
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.Size = New System.Drawing.Size(200, 20)
        Me.NotesTextBox.TabIndex = 82
        '
        'JanTempTextBox
        '
        Me.JanTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JanTemp", True))
        Me.JanTempTextBox.Location = New System.Drawing.Point(113, 91)
        Me.JanTempTextBox.Name = "JanTempTextBox"
        Me.JanTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JanTempTextBox.TabIndex = 4
        '
        'FebTempTextBox
        '
        Me.FebTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "FebTemp", True))
        Me.FebTempTextBox.Location = New System.Drawing.Point(113, 117)
        Me.FebTempTextBox.Name = "FebTempTextBox"
        Me.FebTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.FebTempTextBox.TabIndex = 6
        '
        'MarTempTextBox
        '
        Me.MarTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "MarTemp", True))
        Me.MarTempTextBox.Location = New System.Drawing.Point(113, 143)
        Me.MarTempTextBox.Name = "MarTempTextBox"
        Me.MarTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.MarTempTextBox.TabIndex = 8
        '
        'AprTempTextBox
        '
        Me.AprTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "AprTemp", True))
        Me.AprTempTextBox.Location = New System.Drawing.Point(113, 169)
        Me.AprTempTextBox.Name = "AprTempTextBox"
        Me.AprTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.AprTempTextBox.TabIndex = 10
        '
        'MayTempTextBox
        '
        Me.MayTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "MayTemp", True))
        Me.MayTempTextBox.Location = New System.Drawing.Point(113, 195)
        Me.MayTempTextBox.Name = "MayTempTextBox"
        Me.MayTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.MayTempTextBox.TabIndex = 12
        '
        'JunTempTextBox
        '
        Me.JunTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JunTemp", True))
        Me.JunTempTextBox.Location = New System.Drawing.Point(113, 221)
        Me.JunTempTextBox.Name = "JunTempTextBox"
        Me.JunTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JunTempTextBox.TabIndex = 14
        '
        'JulTempTextBox
        '
        Me.JulTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JulTemp", True))
        Me.JulTempTextBox.Location = New System.Drawing.Point(113, 247)
        Me.JulTempTextBox.Name = "JulTempTextBox"
        Me.JulTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JulTempTextBox.TabIndex = 16
        '
        'AugTempTextBox
        '
        Me.AugTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "AugTemp", True))
        Me.AugTempTextBox.Location = New System.Drawing.Point(113, 273)
        Me.AugTempTextBox.Name = "AugTempTextBox"
        Me.AugTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.AugTempTextBox.TabIndex = 18
        '
        'SepTempTextBox
        '
        Me.SepTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "SepTemp", True))
        Me.SepTempTextBox.Location = New System.Drawing.Point(113, 299)
        Me.SepTempTextBox.Name = "SepTempTextBox"
        Me.SepTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.SepTempTextBox.TabIndex = 20
        '
        'OctTempTextBox
        '
        Me.OctTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "OctTemp", True))
        Me.OctTempTextBox.Location = New System.Drawing.Point(113, 325)
        Me.OctTempTextBox.Name = "OctTempTextBox"
        Me.OctTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.OctTempTextBox.TabIndex = 22
        '
        'NovTempTextBox
        '
        Me.NovTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "NovTemp", True))
        Me.NovTempTextBox.Location = New System.Drawing.Point(113, 351)
        Me.NovTempTextBox.Name = "NovTempTextBox"
        Me.NovTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.NovTempTextBox.TabIndex = 24
        '
        'DecTempTextBox
        '
        Me.DecTempTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "DecTemp", True))
        Me.DecTempTextBox.Location = New System.Drawing.Point(113, 377)
        Me.DecTempTextBox.Name = "DecTempTextBox"
        Me.DecTempTextBox.Size = New System.Drawing.Size(200, 20)
        Me.DecTempTextBox.TabIndex = 26
        '
        'JanWindSpdTextBox
        '
        Me.JanWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JanWindSpd", True))
        Me.JanWindSpdTextBox.Location = New System.Drawing.Point(113, 403)
        Me.JanWindSpdTextBox.Name = "JanWindSpdTextBox"
        Me.JanWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JanWindSpdTextBox.TabIndex = 28
        '
        'FebWindSpdTextBox
        '
        Me.FebWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "FebWindSpd", True))
        Me.FebWindSpdTextBox.Location = New System.Drawing.Point(113, 429)
        Me.FebWindSpdTextBox.Name = "FebWindSpdTextBox"
        Me.FebWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.FebWindSpdTextBox.TabIndex = 30
        '
        'MarWindSpdTextBox
        '
        Me.MarWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "MarWindSpd", True))
        Me.MarWindSpdTextBox.Location = New System.Drawing.Point(113, 455)
        Me.MarWindSpdTextBox.Name = "MarWindSpdTextBox"
        Me.MarWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.MarWindSpdTextBox.TabIndex = 32
        '
        'AprWindSpdTextBox
        '
        Me.AprWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "AprWindSpd", True))
        Me.AprWindSpdTextBox.Location = New System.Drawing.Point(113, 481)
        Me.AprWindSpdTextBox.Name = "AprWindSpdTextBox"
        Me.AprWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.AprWindSpdTextBox.TabIndex = 34
        '
        'MayWindSpdTextBox
        '
        Me.MayWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "MayWindSpd", True))
        Me.MayWindSpdTextBox.Location = New System.Drawing.Point(113, 507)
        Me.MayWindSpdTextBox.Name = "MayWindSpdTextBox"
        Me.MayWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.MayWindSpdTextBox.TabIndex = 36
        '
        'JunWindSpdTextBox
        '
        Me.JunWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JunWindSpd", True))
        Me.JunWindSpdTextBox.Location = New System.Drawing.Point(113, 533)
        Me.JunWindSpdTextBox.Name = "JunWindSpdTextBox"
        Me.JunWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JunWindSpdTextBox.TabIndex = 38
        '
        'JulWindSpdTextBox
        '
        Me.JulWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JulWindSpd", True))
        Me.JulWindSpdTextBox.Location = New System.Drawing.Point(113, 559)
        Me.JulWindSpdTextBox.Name = "JulWindSpdTextBox"
        Me.JulWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JulWindSpdTextBox.TabIndex = 40
        '
        'AugWindSpdTextBox
        '
        Me.AugWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "AugWindSpd", True))
        Me.AugWindSpdTextBox.Location = New System.Drawing.Point(113, 585)
        Me.AugWindSpdTextBox.Name = "AugWindSpdTextBox"
        Me.AugWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.AugWindSpdTextBox.TabIndex = 42
        '
        'SepWindSpdTextBox
        '
        Me.SepWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "SepWindSpd", True))
        Me.SepWindSpdTextBox.Location = New System.Drawing.Point(113, 611)
        Me.SepWindSpdTextBox.Name = "SepWindSpdTextBox"
        Me.SepWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.SepWindSpdTextBox.TabIndex = 44
        '
        'OctWindSpdTextBox
        '
        Me.OctWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "OctWindSpd", True))
        Me.OctWindSpdTextBox.Location = New System.Drawing.Point(113, 637)
        Me.OctWindSpdTextBox.Name = "OctWindSpdTextBox"
        Me.OctWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.OctWindSpdTextBox.TabIndex = 46
        '
        'NovWindSpdTextBox
        '
        Me.NovWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "NovWindSpd", True))
        Me.NovWindSpdTextBox.Location = New System.Drawing.Point(113, 663)
        Me.NovWindSpdTextBox.Name = "NovWindSpdTextBox"
        Me.NovWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.NovWindSpdTextBox.TabIndex = 48
        '
        'DecWindSpdTextBox
        '
        Me.DecWindSpdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "DecWindSpd", True))
        Me.DecWindSpdTextBox.Location = New System.Drawing.Point(113, 689)
        Me.DecWindSpdTextBox.Name = "DecWindSpdTextBox"
        Me.DecWindSpdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.DecWindSpdTextBox.TabIndex = 50
        '
        'JanMudDepthTextBox
        '
        Me.JanMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JanMudDepth", True))
        Me.JanMudDepthTextBox.Location = New System.Drawing.Point(113, 715)
        Me.JanMudDepthTextBox.Name = "JanMudDepthTextBox"
        Me.JanMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JanMudDepthTextBox.TabIndex = 52
        '
        'FebMudDepthTextBox
        '
        Me.FebMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "FebMudDepth", True))
        Me.FebMudDepthTextBox.Location = New System.Drawing.Point(113, 741)
        Me.FebMudDepthTextBox.Name = "FebMudDepthTextBox"
        Me.FebMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.FebMudDepthTextBox.TabIndex = 54
        '
        'MarMudDepthTextBox
        '
        Me.MarMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "MarMudDepth", True))
        Me.MarMudDepthTextBox.Location = New System.Drawing.Point(113, 767)
        Me.MarMudDepthTextBox.Name = "MarMudDepthTextBox"
        Me.MarMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.MarMudDepthTextBox.TabIndex = 56
        '
        'AprMudDepthTextBox
        '
        Me.AprMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "AprMudDepth", True))
        Me.AprMudDepthTextBox.Location = New System.Drawing.Point(113, 793)
        Me.AprMudDepthTextBox.Name = "AprMudDepthTextBox"
        Me.AprMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.AprMudDepthTextBox.TabIndex = 58
        '
        'MayMudDepthTextBox
        '
        Me.MayMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "MayMudDepth", True))
        Me.MayMudDepthTextBox.Location = New System.Drawing.Point(113, 819)
        Me.MayMudDepthTextBox.Name = "MayMudDepthTextBox"
        Me.MayMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.MayMudDepthTextBox.TabIndex = 60
        '
        'JunMudDepthTextBox
        '
        Me.JunMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JunMudDepth", True))
        Me.JunMudDepthTextBox.Location = New System.Drawing.Point(113, 845)
        Me.JunMudDepthTextBox.Name = "JunMudDepthTextBox"
        Me.JunMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JunMudDepthTextBox.TabIndex = 62
        '
        'JulMudDepthTextBox
        '
        Me.JulMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "JulMudDepth", True))
        Me.JulMudDepthTextBox.Location = New System.Drawing.Point(113, 871)
        Me.JulMudDepthTextBox.Name = "JulMudDepthTextBox"
        Me.JulMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.JulMudDepthTextBox.TabIndex = 64
        '
        'AugMudDepthTextBox
        '
        Me.AugMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "AugMudDepth", True))
        Me.AugMudDepthTextBox.Location = New System.Drawing.Point(113, 897)
        Me.AugMudDepthTextBox.Name = "AugMudDepthTextBox"
        Me.AugMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.AugMudDepthTextBox.TabIndex = 66
        '
        'SepMudDepthTextBox
        '
        Me.SepMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "SepMudDepth", True))
        Me.SepMudDepthTextBox.Location = New System.Drawing.Point(113, 923)
        Me.SepMudDepthTextBox.Name = "SepMudDepthTextBox"
        Me.SepMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.SepMudDepthTextBox.TabIndex = 68
        '
        'OctMudDepthTextBox
        '
        Me.OctMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "OctMudDepth", True))
        Me.OctMudDepthTextBox.Location = New System.Drawing.Point(113, 949)
        Me.OctMudDepthTextBox.Name = "OctMudDepthTextBox"
        Me.OctMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.OctMudDepthTextBox.TabIndex = 70
        '
        'NovMudDepthTextBox
        '
        Me.NovMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "NovMudDepth", True))
        Me.NovMudDepthTextBox.Location = New System.Drawing.Point(113, 975)
        Me.NovMudDepthTextBox.Name = "NovMudDepthTextBox"
        Me.NovMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.NovMudDepthTextBox.TabIndex = 72
        '
        'DecMudDepthTextBox
        '
        Me.DecMudDepthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EnvironmentBindingSource, "DecMudDepth", True))
        Me.DecMudDepthTextBox.Location = New System.Drawing.Point(113, 1001)
        Me.DecMudDepthTextBox.Name = "DecMudDepthTextBox"
        Me.DecMudDepthTextBox.Size = New System.Drawing.Size(200, 20)
        Me.DecMudDepthTextBox.TabIndex = 74
        '
        'EnvironmentBindingNavigatorSaveItem
        '
        Me.EnvironmentBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EnvironmentBindingNavigatorSaveItem.Image = CType(resources.GetObject("EnvironmentBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.EnvironmentBindingNavigatorSaveItem.Name = "EnvironmentBindingNavigatorSaveItem"
        Me.EnvironmentBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.EnvironmentBindingNavigatorSaveItem.Text = "Save Data"
        '
        'frmEnvironment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(347, 733)
        Me.Controls.Add(EnvIDLabel)
        Me.Controls.Add(Me.EnvIDTextBox)
        Me.Controls.Add(EnvNameLabel)
        Me.Controls.Add(Me.EnvNameTextBox)
        Me.Controls.Add(EnvIndexLabel)
        Me.Controls.Add(Me.EnvIndexTextBox)
        Me.Controls.Add(LastUpdateDateLabel)
        Me.Controls.Add(Me.LastUpdateDateDateTimePicker)
        Me.Controls.Add(NotesLabel)
        Me.Controls.Add(Me.NotesTextBox)
        Me.Controls.Add(JanTempLabel)
        Me.Controls.Add(Me.JanTempTextBox)
        Me.Controls.Add(FebTempLabel)
        Me.Controls.Add(Me.FebTempTextBox)
        Me.Controls.Add(MarTempLabel)
        Me.Controls.Add(Me.MarTempTextBox)
        Me.Controls.Add(AprTempLabel)
        Me.Controls.Add(Me.AprTempTextBox)
        Me.Controls.Add(MayTempLabel)
        Me.Controls.Add(Me.MayTempTextBox)
        Me.Controls.Add(JunTempLabel)
        Me.Controls.Add(Me.JunTempTextBox)
        Me.Controls.Add(JulTempLabel)
        Me.Controls.Add(Me.JulTempTextBox)
        Me.Controls.Add(AugTempLabel)
        Me.Controls.Add(Me.AugTempTextBox)
        Me.Controls.Add(SepTempLabel)
        Me.Controls.Add(Me.SepTempTextBox)
        Me.Controls.Add(OctTempLabel)
        Me.Controls.Add(Me.OctTempTextBox)
        Me.Controls.Add(NovTempLabel)
        Me.Controls.Add(Me.NovTempTextBox)
        Me.Controls.Add(DecTempLabel)
        Me.Controls.Add(Me.DecTempTextBox)
        Me.Controls.Add(JanWindSpdLabel)
        Me.Controls.Add(Me.JanWindSpdTextBox)
        Me.Controls.Add(FebWindSpdLabel)
        Me.Controls.Add(Me.FebWindSpdTextBox)
        Me.Controls.Add(MarWindSpdLabel)
        Me.Controls.Add(Me.MarWindSpdTextBox)
        Me.Controls.Add(AprWindSpdLabel)
        Me.Controls.Add(Me.AprWindSpdTextBox)
        Me.Controls.Add(MayWindSpdLabel)
        Me.Controls.Add(Me.MayWindSpdTextBox)
        Me.Controls.Add(JunWindSpdLabel)
        Me.Controls.Add(Me.JunWindSpdTextBox)
        Me.Controls.Add(JulWindSpdLabel)
        Me.Controls.Add(Me.JulWindSpdTextBox)
        Me.Controls.Add(AugWindSpdLabel)
        Me.Controls.Add(Me.AugWindSpdTextBox)
        Me.Controls.Add(SepWindSpdLabel)
        Me.Controls.Add(Me.SepWindSpdTextBox)
        Me.Controls.Add(OctWindSpdLabel)
        Me.Controls.Add(Me.OctWindSpdTextBox)
        Me.Controls.Add(NovWindSpdLabel)
        Me.Controls.Add(Me.NovWindSpdTextBox)
        Me.Controls.Add(DecWindSpdLabel)
        Me.Controls.Add(Me.DecWindSpdTextBox)
        Me.Controls.Add(JanMudDepthLabel)
        Me.Controls.Add(Me.JanMudDepthTextBox)
        Me.Controls.Add(FebMudDepthLabel)
        Me.Controls.Add(Me.FebMudDepthTextBox)
        Me.Controls.Add(MarMudDepthLabel)
        Me.Controls.Add(Me.MarMudDepthTextBox)
        Me.Controls.Add(AprMudDepthLabel)
        Me.Controls.Add(Me.AprMudDepthTextBox)
        Me.Controls.Add(MayMudDepthLabel)
        Me.Controls.Add(Me.MayMudDepthTextBox)
        Me.Controls.Add(JunMudDepthLabel)
        Me.Controls.Add(Me.JunMudDepthTextBox)
        Me.Controls.Add(JulMudDepthLabel)
        Me.Controls.Add(Me.JulMudDepthTextBox)
        Me.Controls.Add(AugMudDepthLabel)
        Me.Controls.Add(Me.AugMudDepthTextBox)
        Me.Controls.Add(SepMudDepthLabel)
        Me.Controls.Add(Me.SepMudDepthTextBox)
        Me.Controls.Add(OctMudDepthLabel)
        Me.Controls.Add(Me.OctMudDepthTextBox)
        Me.Controls.Add(NovMudDepthLabel)
        Me.Controls.Add(Me.NovMudDepthTextBox)
        Me.Controls.Add(DecMudDepthLabel)
        Me.Controls.Add(Me.DecMudDepthTextBox)
        Me.Controls.Add(Me.EnvironmentBindingNavigator)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmEnvironmentLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.frmEnvironmentLocation
        Me.Name = "frmEnvironment"
        Me.Text = "Environment"
        CType(Me._JALNENEX_FeedlotDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnvironmentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnvironmentBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EnvironmentBindingNavigator.ResumeLayout(False)
        Me.EnvironmentBindingNavigator.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _JALNENEX_FeedlotDataSet As JALNENEX.Feedlot._JALNENEX_FeedlotDataSet
    Friend WithEvents EnvironmentBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EnvironmentTableAdapter As JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.EnvironmentTableAdapter
    Friend WithEvents TableAdapterManager As JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.TableAdapterManager
    Friend WithEvents EnvironmentBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnvIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnvNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnvIndexTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LastUpdateDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JanTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FebTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MarTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AprTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MayTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JunTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JulTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AugTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SepTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OctTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NovTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DecTempTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JanWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FebWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MarWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AprWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MayWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JunWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JulWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AugWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SepWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OctWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NovWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DecWindSpdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JanMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FebMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MarMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AprMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MayMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JunMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JulMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AugMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SepMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OctMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NovMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DecMudDepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnvironmentBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton

End Class
