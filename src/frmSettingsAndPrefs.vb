' Declares the control fields of a Windows Forms settings dialog as one part of a
' designer-generated partial class, so other parts of the same class can build, lay out and handle
' these controls. Each control field is Friend WithEvents, so handlers in the class can bind to it
' with a Handles clause, and assigning a new control to a field moves those handlers to it.
Imports System.Drawing.Imaging
Imports DevComponents.DotNetBar.Controls
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettingsAndPrefs
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtProgramFontEmphatic As TextBox
    Friend WithEvents lblDefinedBy As Label
    Friend WithEvents ComboDefinedBy As ComboBox
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel16 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents SuperTabControlPanel17 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents lblCalculationSettings As Label
    Friend WithEvents stiCalculationSettings As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents grpEnvTempImportSettings As GroupBox
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents lblEnvTempImportSettingExplanation As Label
    Friend WithEvents radImportEnvByWtdAvg As RadioButton
    Friend WithEvents radImportEnvByLinearInterp As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblRowHeightMultiplier As Label
    ''' <summary>
    ''' A NumericUpDown's Value is a Decimal kept between its Minimum and Maximum, so code reading
    ''' this multiplier gets a Decimal.
    ''' </summary>
    Friend WithEvents nudRowHeightMultiplier As NumericUpDown
    Friend WithEvents SuperTabControlPanel18 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents stiAdvancedSettings As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tlpAdvancedSettings As TableLayoutPanel
    Friend WithEvents tlpLanguage As TableLayoutPanel
    Friend WithEvents lblLanguage As Label
    Friend WithEvents cboLanguage As ComboBox
    Friend WithEvents chkUseRegionalSettings As CheckBox
    Friend WithEvents chkShowCurrencySymbolInCell As CheckBox

    ''' <summary>
    ''' Dim at class level makes these four fields Private; as Object, each can hold any boxed
    ''' value, so reading one back needs a conversion or late binding.
    ''' </summary>
    Dim UI_holdVal, AT_holdVal, Opt_holdVal, MinSupp_holdVal As Object
#Disable Warning IDE0052 ' Remove unread private members
#Enable Warning IDE0052 ' Remove unread private members

End Class
