' Stand-in for DevComponents DotNetBar's SuperTabControl family (DevComponents.DotNetBar2.dll), written
' from this program's calls in frmSettingsAndPrefs*.vb: a control that draws a strip of its visible
' tabs (on the left or along the top), shows the panel of the selected tab, and on a click raises
' SelectedTabChanging (OldValue, NewValue, Cancel) before it switches.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevComponents.DotNetBar

    Public Enum eTabStripAlignment
        Top
        Left
    End Enum

    Public Enum eSuperTabStyle
        Office2010BackstageBlue
    End Enum

    ''' <summary>An item of a strip (a tab or a control-box button); ToString gives its caption.</summary>
    Public Class BaseItem
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean = True

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)

        Public Sub AddRange(items As BaseItem())
            For Each it In items
                Add(it)
            Next
        End Sub
    End Class

    Public Class SuperTabItem
        Inherits BaseItem
        Public Property AttachedControl As Control
        Public Property GlobalItem As Boolean
    End Class

    Public Class SuperTabControlPanel
        Inherits Panel
        Public Property TabItem As SuperTabItem
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property SubItems As New SubItemsCollection
    End Class

    Public Class SuperTabStripSelectedTabChangingEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property OldValue As BaseItem
        Public ReadOnly Property NewValue As BaseItem

        Public Sub New(oldItem As BaseItem, newItem As BaseItem)
            OldValue = oldItem
            NewValue = newItem
        End Sub
    End Class

    Public Class SuperTabControl
        Inherits Control
        Implements ISupportInitialize

        Public Event SelectedTabChanging As EventHandler(Of SuperTabStripSelectedTabChangingEventArgs)
        Public ReadOnly Property Tabs As New SubItemsCollection
        ''' <summary>
        ''' The stub never draws or handles ControlBox, its MenuBox, its CloseBox or its SubItems,
        ''' while DotNetBar can show menu and close buttons on the tab strip.
        ''' </summary>
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property TabAlignment As eTabStripAlignment = eTabStripAlignment.Top
        ''' <summary>
        ''' TabStyle is stored but ignored here, and OnPaint always draws the same fixed blue strip,
        ''' whereas DotNetBar draws the strip in the chosen style.
        ''' </summary>
        Public Property TabStyle As eSuperTabStyle
        ''' <summary>
        ''' This stub stores ReorderTabsEnabled but never reads it, so tabs cannot be dragged into a
        ''' new order; in DotNetBar, setting it lets the user reorder tabs by dragging.
        ''' </summary>
        Public Property ReorderTabsEnabled As Boolean
        Public Property TabVerticalSpacing As Integer = 4
        Public Property TabFont As Font
        Public Property SelectedTabFont As Font
        Private _Index As Integer = -1

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property SelectedTabIndex As Integer
            Get
                Return _Index
            End Get
            Set(value As Integer)
                _Index = value
                ShowSelected()
            End Set
        End Property

        Private Function Selected() As BaseItem
            Return If(_Index >= 0 AndAlso _Index < Tabs.Count, Tabs(_Index), Nothing)
        End Function

        ' Only the selected tab's panel is visible.
        Private Sub ShowSelected()
            Dim sel = Selected()
            For Each p In Controls.OfType(Of SuperTabControlPanel)()
                p.Visible = sel IsNot Nothing AndAlso (p.TabItem Is sel OrElse TryCast(sel, SuperTabItem)?.AttachedControl Is p)
            Next
            PerformLayout()
            Invalidate()
        End Sub

        Private Function StripSize() As Integer
            Dim f = If(SelectedTabFont, Font)
            If TabAlignment <> eTabStripAlignment.Left Then Return f.Height + 12
            Dim w = 60
            For Each t In Tabs
                If t.Visible Then w = Math.Max(w, TextRenderer.MeasureText(t.Text, f).Width + 20)
            Next
            Return w
        End Function

        ' Index and bounds of each visible tab, in strip order.
        Private Function TabBounds() As List(Of KeyValuePair(Of Integer, Rectangle))
            Dim list As New List(Of KeyValuePair(Of Integer, Rectangle)), pos = 2, strip = StripSize()
            For i = 0 To Tabs.Count - 1
                If Not Tabs(i).Visible Then Continue For
                Dim sz = TextRenderer.MeasureText(Tabs(i).Text, If(SelectedTabFont, Font))
                Dim r = If(TabAlignment = eTabStripAlignment.Left, New Rectangle(2, pos, strip - 4, sz.Height + TabVerticalSpacing),
                                                                   New Rectangle(pos, 2, sz.Width + 16, strip - 4))
                list.Add(New KeyValuePair(Of Integer, Rectangle)(i, r))
                pos += If(TabAlignment = eTabStripAlignment.Left, r.Height, r.Width) + 2
            Next
            Return list
        End Function

        ' Docked panels fill the area beside the strip.
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = ClientRectangle, s = StripSize()
                If TabAlignment = eTabStripAlignment.Left Then
                    r.X += s : r.Width = Math.Max(0, r.Width - s)
                Else
                    r.Y += s : r.Height = Math.Max(0, r.Height - s)
                End If
                Return r
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim strip = ClientRectangle
            If TabAlignment = eTabStripAlignment.Left Then strip.Width = StripSize() Else strip.Height = StripSize()
            Using back As New SolidBrush(Color.FromArgb(43, 87, 154))
                e.Graphics.FillRectangle(back, strip)
            End Using
            For Each kv In TabBounds()
                Dim isSel = kv.Key = _Index
                If isSel Then e.Graphics.FillRectangle(SystemBrushes.Window, kv.Value)
                TextRenderer.DrawText(e.Graphics, Tabs(kv.Key).Text, If(isSel, If(SelectedTabFont, Font), If(TabFont, Font)),
                                      New Rectangle(kv.Value.X + 6, kv.Value.Y, kv.Value.Width - 6, kv.Value.Height),
                                      If(isSel, SystemColors.WindowText, Color.White), TextFormatFlags.VerticalCenter)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each kv In TabBounds()
                If kv.Value.Contains(e.Location) AndAlso kv.Key <> _Index Then
                    Dim args As New SuperTabStripSelectedTabChangingEventArgs(Selected(), Tabs(kv.Key))
                    RaiseEvent SelectedTabChanging(Me, args)
                    If Not args.Cancel Then SelectedTabIndex = kv.Key
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ShowSelected()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowSelected()
        End Sub
    End Class

End Namespace
