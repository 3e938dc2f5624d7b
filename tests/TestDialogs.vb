Imports System.Windows.Forms

''' <summary>
''' Answers the modal dialogs the program shows (message boxes, input boxes, file dialogs) as a
''' user would, so that no test waits on one.
''' </summary>
Friend Module TestDialogs

    ''' <summary>
    ''' Runs Action while answering, in turn, each dialog it shows: "Button" presses that button,
    ''' "text|Button" first types the text into the dialog's text or file-name box. A dialog past the
    ''' answers is cancelled. Returns each dialog's title and, after a line break, its message.
    ''' </summary>
    Public Function Answering(Action As Action, ParamArray Answers() As String) As List(Of String)
        Dim Shown As New List(Of String)
        Using Clock As New Timer With {.Interval = 100}
            AddHandler Clock.Tick,
                Sub()
                    Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                    If Dialog Is Nothing Then Return
                    ' A message box paints its text, kept in a field of its own.
                    Dim Text = Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Shown.Add(Dialog.Text & vbLf & If(Text?.GetValue(Dialog), String.Join(vbLf, Dialog.Controls.OfType(Of Label).Select(Function(l) l.Text))))
                    If Shown.Count > Answers.Length Then
                        Dialog.DialogResult = DialogResult.Cancel
                        Return
                    End If
                    Dim Answer() As String = Answers(Shown.Count - 1).Split("|"c)
                    Dim Boxes As List(Of Control) = AllControls(Dialog)
                    If Answer.Length > 1 Then Boxes.First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = Answer(0)
                    Boxes.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = Answer.Last()).PerformClick()
                End Sub
            Clock.Start()
            Action()
        End Using
        Return Shown
    End Function

    ''' <summary>
    ''' Runs Action; a dialog it shows (an error report) fails the test instead of waiting.
    ''' </summary>
    Public Sub Quietly(Action As Action)
        Assert.Equal("", String.Join(vbLf, Answering(Action)))
    End Sub

    Private Function AllControls(Parent As Control) As List(Of Control)
        Dim All As New List(Of Control)
        For Each Child As Control In Parent.Controls
            All.Add(Child)
            All.AddRange(AllControls(Child))
        Next
        Return All
    End Function

End Module
