' Stand-in for DevComponents DotNetBar's TaskDialog types, written from this program's only call:
' mod_Misc_Functions.CreateTaskDialogInfo builds a TaskDialogInfo with the 11-argument constructor
' (it passes Nothing for arguments 7, 8 and 11). Nothing shows the dialog.
Namespace DevComponents.DotNetBar

    Public Enum eTaskDialogIcon
        None
        Information
        Exclamation
    End Enum

    Public Enum eTaskDialogButton
        Ok
        Cancel
        Yes
        No
    End Enum

    Public Enum eTaskDialogBackgroundColor
        [Default]
    End Enum

    ''' <summary>A command (check box) offered by a task dialog; used here as a type only.</summary>
    Public Class Command
    End Class

    ''' <summary>The content of a task dialog.</summary>
    Public Class TaskDialogInfo
        Public ReadOnly Property Title As String
        Public ReadOnly Property Icon As eTaskDialogIcon
        Public ReadOnly Property Header As String
        Public ReadOnly Property Text As String
        Public ReadOnly Property Buttons As eTaskDialogButton
        Public ReadOnly Property BackgroundColor As eTaskDialogBackgroundColor
        Public ReadOnly Property CheckBoxCommand As Command
        Public ReadOnly Property FooterText As String

        Public Sub New(title As String, icon As eTaskDialogIcon, header As String, text As String, buttons As eTaskDialogButton,
                       backgroundColor As eTaskDialogBackgroundColor, option7 As Object, option8 As Object,
                       checkBoxCommand As Command, footerText As String, option11 As Object)
            Me.Title = title : Me.Icon = icon : Me.Header = header : Me.Text = text : Me.Buttons = buttons
            Me.BackgroundColor = backgroundColor : Me.CheckBoxCommand = checkBoxCommand : Me.FooterText = footerText
        End Sub
    End Class

End Namespace
