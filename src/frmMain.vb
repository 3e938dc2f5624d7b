' Holds part of the main window's form class. It declares its toolbar menu items and separators as
' WithEvents fields, so methods can attach to their events through Handles clauses. It also keeps
' a form-level message string, a license form reference and a public count of remaining license
' days.
Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.Deployment.Application
Imports System.Diagnostics.Process
Imports System.Runtime.InteropServices
Imports System.Threading
Imports MathNet.Numerics




<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field is Nothing until assigned, and handlers bound with Handles follow
    ''' whatever instance the field holds.
    ''' </summary>
    Friend WithEvents mnuBtnGoToJALNENEX As ToolStripMenuItem
    Friend WithEvents mnuBtnGoToBlog As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents mnuBtnJALNENEXRemoteSupport As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents mnuBtnCheckForUpdates As ToolStripMenuItem
    Friend WithEvents mnuBtnViewUpdatesList As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents mnuBtnViewJALNENEXMessages As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents mnuBtnViewQuickStartGuide As ToolStripMenuItem
    Friend WithEvents RemoveDatabasePasswordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddDatabasePasswordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckDBPWStatusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tssDBPasswordMenuSeperator As ToolStripSeparator
    Friend WithEvents tssUnderSettingsMenuSeperator As ToolStripSeparator
    Friend WithEvents FeedPricingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tssUnderFeedPricingMenuSeperator As ToolStripSeparator
    Friend WithEvents ImportRecipeToolStripMenuItem As ToolStripMenuItem

#Region "Modules"


    ''' <summary>
    ''' This starts as Nothing, not an empty string, until some code assigns it.
    ''' </summary>
    Dim msg As String
    ''' <summary>
    ''' Assigning a new frmLicense here moves any Handles-bound handlers to that instance, and while
    ''' it is Nothing no license form events reach this form.
    ''' </summary>
    Dim WithEvents LicForm As frmLicense
    ''' <summary>
    ''' Being Public, code outside the form can read or set it; it is zero until assigned.
    ''' </summary>
    Public License_Days_Remaining As Integer
#End Region


End Class
