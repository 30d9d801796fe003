' Stand-in for the commercial Crownwood.DotNetMagic library, which cannot be had: a small working
' tab strip built on Windows Forms, with only the members the program calls.

Namespace Crownwood.DotNetMagic.Common

    ''' <summary>The drawing styles the designer may name; this stand-in draws one plain style.</summary>
    Public Enum VisualStyle
        Plain
        Office2003
    End Enum

End Namespace

Namespace Crownwood.DotNetMagic.Controls

    ''' <summary>A page of the tab strip: a Panel whose Title is shown on its tab.</summary>
    Public Class TabPage
        Inherits Panel

        Private _title As String = String.Empty

        Public Property Title() As String
            Get
                Return _title
            End Get
            Set(ByVal value As String)
                _title = value
                If TypeOf Parent Is TabControl Then Parent.Invalidate()
            End Set
        End Property

    End Class

    Public Delegate Sub SelectionChangedHandler(ByVal sender As TabControl, ByVal oldPage As TabPage, ByVal newPage As TabPage)

    ''' <summary>
    ''' A row of tabs along the top (more rows when Multiline is set and the tabs don't fit), one page
    ''' shown below it, and a close button at the right.
    ''' </summary>
    Public Class TabControl
        Inherits Control

        Private Const StripHeight As Integer = 24
        Private ReadOnly _pages As TabPageCollection
        Private _selected As TabPage
        Private ReadOnly _tabBounds As New List(Of Rectangle)
        Private _stripHeight As Integer = StripHeight

        Public Event ClosePressed(ByVal sender As Object, ByVal e As EventArgs)
        Public Event SelectionChanged As SelectionChangedHandler

        Public Sub New()
            _pages = New TabPageCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property BoldSelectedPage As Boolean = True
        Public Property IDEPixelArea As Boolean
        Public Property Multiline As Boolean
        Public Property OfficeDockSides As Boolean
        Public Property OfficePixelBorder As Boolean
        ''' <summary>
        ''' Stored only: the tabs are always drawn along the top and DisplayRectangle always starts
        ''' below them, whereas the library moves the tab row to the bottom of the control when this
        ''' is False.
        ''' </summary>
        Public Property PositionTop As Boolean = True
        Public Property ShowClose As Boolean = True
        Public Property Style As Common.VisualStyle
        Public Property TextTips As Boolean

        Public ReadOnly Property TabPages() As TabPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public Property SelectedTab() As TabPage
            Get
                Return _selected
            End Get
            Set(ByVal value As TabPage)
                If value Is _selected Then Return
                Dim oldPage As TabPage = _selected
                _selected = value
                For Each page As TabPage In _pages
                    page.Visible = page Is value
                Next
                Invalidate()
                RaiseEvent SelectionChanged(Me, oldPage, value)
            End Set
        End Property

        Public Property SelectedIndex() As Integer
            Get
                Return _pages.IndexOf(_selected)
            End Get
            Set(ByVal value As Integer)
                SelectedTab = If(value >= 0 AndAlso value < _pages.Count, _pages(value), Nothing)
            End Set
        End Property

        Public Overrides ReadOnly Property DisplayRectangle() As Rectangle
            Get
                Return New Rectangle(0, _stripHeight, Width, Math.Max(0, Height - _stripHeight))
            End Get
        End Property

        Private ReadOnly Property CloseBounds() As Rectangle
            Get
                Return New Rectangle(Width - StripHeight + 4, 4, StripHeight - 8, StripHeight - 8)
            End Get
        End Property

        Friend Sub PageAdded(ByVal page As TabPage)
            page.Dock = DockStyle.Fill
            page.Visible = False
            Controls.Add(page)
            If _selected Is Nothing Then SelectedTab = page
            Invalidate()
        End Sub

        Friend Sub PageRemoved(ByVal page As TabPage, ByVal index As Integer)
            Controls.Remove(page)
            If page Is _selected Then
                _selected = Nothing
                If _pages.Count > 0 Then SelectedIndex = Math.Min(index, _pages.Count - 1) Else RaiseEvent SelectionChanged(Me, page, Nothing)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            _tabBounds.Clear()
            Dim x As Integer = 2
            Dim y As Integer = 2
            For Each page As TabPage In _pages
                Dim w As Integer = TextRenderer.MeasureText(page.Title, TabFont(page)).Width + 12
                If Multiline AndAlso x > 2 AndAlso x + w > Width - StripHeight Then
                    x = 2
                    y += StripHeight
                End If
                _tabBounds.Add(New Rectangle(x, y, w, StripHeight - 2))
                x += w + 1
            Next
            If y + StripHeight - 2 <> _stripHeight Then
                _stripHeight = y + StripHeight - 2
                PerformLayout()
            End If
            g.FillRectangle(SystemBrushes.Control, 0, 0, Width, _stripHeight)
            For i As Integer = 0 To _tabBounds.Count - 1
                Dim page As TabPage = _pages(i)
                g.FillRectangle(If(page Is _selected, SystemBrushes.Window, SystemBrushes.ControlLight), _tabBounds(i))
                g.DrawRectangle(SystemPens.ControlDark, _tabBounds(i))
                TextRenderer.DrawText(g, page.Title, TabFont(page), _tabBounds(i), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
            If ShowClose Then
                Dim c As Rectangle = CloseBounds
                g.DrawLine(SystemPens.ControlText, c.Left, c.Top, c.Right, c.Bottom)
                g.DrawLine(SystemPens.ControlText, c.Left, c.Bottom, c.Right, c.Top)
            End If
        End Sub

        Private Function TabFont(ByVal page As TabPage) As Font
            Return If(page Is _selected AndAlso BoldSelectedPage, New Font(Font, FontStyle.Bold), Font)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If ShowClose AndAlso CloseBounds.Contains(e.Location) Then
                RaiseEvent ClosePressed(Me, EventArgs.Empty)
                Return
            End If
            For i As Integer = 0 To _tabBounds.Count - 1
                If _tabBounds(i).Contains(e.Location) AndAlso i < _pages.Count Then SelectedIndex = i
            Next
        End Sub

    End Class

    ''' <summary>The pages of a TabControl, in tab order.</summary>
    Public Class TabPageCollection
        Inherits System.Collections.ObjectModel.Collection(Of TabPage)

        Private ReadOnly _owner As TabControl

        Friend Sub New(ByVal owner As TabControl)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As TabPage)
            MyBase.InsertItem(index, item)
            _owner.PageAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim page As TabPage = Me(index)
            MyBase.RemoveItem(index)
            _owner.PageRemoved(page, index)
        End Sub

    End Class

End Namespace
