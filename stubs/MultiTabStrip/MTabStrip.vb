' Stand-in for the outside tab strip control: headers in the top padding that select on click and close from their ×.

Public Class MTabStrip : Inherits Control : Implements ComponentModel.ISupportInitialize

    Private Const CloseWidth As Integer = 18
    Private ReadOnly tabs As New List(Of MTabStripItem)
    Private selected As MTabStripItem
    Private dark As Boolean

    ''' <summary>Raised when a tab's × is clicked; the tab stays when a handler sets Cancel.</summary>
    Public Event TabStripItemClosing As EventHandler(Of TabStripItemClosingEventArgs)

    Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
        SetStyle(ControlStyles.Selectable, False)
    End Sub

    Public ReadOnly Property Items As IReadOnlyList(Of MTabStripItem)
        Get
            Return tabs
        End Get
    End Property

    Public Property SelectedItem As MTabStripItem
        Get
            Return selected
        End Get
        Set(value As MTabStripItem)
            selected = value
            For Each t In tabs
                t.Visible = t Is value
            Next
            Invalidate()
        End Set
    End Property

    Public Property DarkTheme As Boolean
        Get
            Return dark
        End Get
        Set(value As Boolean)
            dark = value
            Invalidate()
        End Set
    End Property

    Public Sub AddTab(item As MTabStripItem)
        item.Visible = False
        tabs.Add(item)
        Controls.Add(item)
        If selected Is Nothing Then SelectedItem = item Else Invalidate()
    End Sub

    ''' <summary>Takes the tab out (without disposing it); a removed selected tab passes the selection on to its neighbour.</summary>
    Public Sub RemoveTab(item As MTabStripItem)
        Dim i = tabs.IndexOf(item)
        If i < 0 Then Return
        tabs.RemoveAt(i)
        Controls.Remove(item)
        If selected Is item Then SelectedItem = If(tabs.Count = 0, Nothing, tabs(Math.Min(i, tabs.Count - 1))) Else Invalidate()
    End Sub

    ''' <summary>Each tab fills the strip inside its padding (Mono's docking leaves the padding out).</summary>
    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        For Each t In tabs
            t.Bounds = New Rectangle(Padding.Left, Padding.Top, ClientSize.Width - Padding.Horizontal, ClientSize.Height - Padding.Vertical)
        Next
    End Sub

    ''' <summary>The headers side by side, as high as the top padding.</summary>
    Private Function HeaderRects() As List(Of Rectangle)
        Dim rects As New List(Of Rectangle), x = 0
        For Each t In tabs
            Dim w = TextRenderer.MeasureText(t.Title, Font).Width + 8 + CloseWidth
            rects.Add(New Rectangle(x, 0, w, Padding.Top))
            x += w
        Next
        Return rects
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim rects = HeaderRects(), fore = If(dark, Color.WhiteSmoke, Color.Black)
        For i = 0 To tabs.Count - 1
            Dim r = rects(i)
            If tabs(i) Is selected Then
                Using b As New SolidBrush(If(dark, Color.FromArgb(70, 70, 74), Color.White))
                    e.Graphics.FillRectangle(b, r)
                End Using
            End If
            TextRenderer.DrawText(e.Graphics, tabs(i).Title, Font, New Rectangle(r.X + 4, r.Y, r.Width - CloseWidth, r.Height), fore, TextFormatFlags.VerticalCenter)
            TextRenderer.DrawText(e.Graphics, "×", Font, New Rectangle(r.Right - CloseWidth, r.Y, CloseWidth, r.Height), fore, TextFormatFlags.VerticalCenter)
        Next
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button <> MouseButtons.Left Then Return
        Dim rects = HeaderRects()
        Dim i = rects.FindIndex(Function(r) r.Contains(e.Location))
        If i < 0 Then Return
        Dim item = tabs(i)
        If e.X >= rects(i).Right - CloseWidth Then
            Dim args As New TabStripItemClosingEventArgs(item)
            RaiseEvent TabStripItemClosing(Me, args)
            If Not args.Cancel Then
                RemoveTab(item)
                item.Dispose()
            End If
        Else
            SelectedItem = item
            If item.HasChildren Then item.Controls(0).Focus()
        End If
    End Sub

    Private Sub Init() Implements ComponentModel.ISupportInitialize.BeginInit, ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>One tab: a title and the control it shows.</summary>
Public Class MTabStripItem : Inherits Panel

    Sub New(title As String, control As Control)
        Me.Title = title
        Controls.Add(control)
    End Sub

    Public Property Title As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
            Parent?.Invalidate()
        End Set
    End Property
End Class

Public Class TabStripItemClosingEventArgs : Inherits ComponentModel.CancelEventArgs
    Public ReadOnly Property Item As MTabStripItem

    Sub New(item As MTabStripItem)
        Me.Item = item
    End Sub
End Class
