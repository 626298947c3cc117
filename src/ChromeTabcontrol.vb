''' <summary>
''' Owner-drawn TabControl in the forms' dark style; State follows the mouse over the tab headers.
''' </summary>
Public Class ChromeTabcontrol
    Inherits TabControl

    Private State As MouseState = MouseState.None

    Public Sub New()
        DrawMode = TabDrawMode.OwnerDrawFixed
    End Sub

    ' Mono keeps the selected index when the selected tab is removed and leaves hidden the page
    ' that takes its place (TabPage6 removed in Form2_Load): select that page again so it shows.
    Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
        MyBase.OnControlRemoved(e)
        Dim i = SelectedIndex
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso IsHandleCreated AndAlso e.Control.Visible AndAlso i >= 0 AndAlso i < TabCount Then
            SelectedIndex = -1
            SelectedIndex = i
        End If
    End Sub

    ' Mono moves the focus here while it removes the page that held it (log-out from TabPage6),
    ' before the selected index follows the removal: enter the selected page only when there is one.
    Protected Overrides Sub OnEnter(e As EventArgs)
        If SelectedIndex < TabCount Then MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        State = MouseState.Over : Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        State = MouseState.None : Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        State = MouseState.Down : Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        State = MouseState.Over : Invalidate()
    End Sub

    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        MyBase.OnEnabledChanged(e)
        State = If(Enabled, MouseState.None, MouseState.Block) : Invalidate()
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        Dim fond As Color = Color.FromArgb(64, 64, 64)
        If e.Index = SelectedIndex Then
            fond = If(State = MouseState.Down, Color.FromArgb(40, 40, 40), Color.FromArgb(90, 90, 90))
        ElseIf State = MouseState.Over AndAlso GetTabRect(e.Index).Contains(PointToClient(MousePosition)) Then
            fond = Color.FromArgb(77, 77, 77)
        End If
        Using b As New SolidBrush(fond)
            e.Graphics.FillRectangle(b, e.Bounds)
        End Using
        TextRenderer.DrawText(e.Graphics, TabPages(e.Index).Text, Font, e.Bounds, If(State = MouseState.Block, Color.Gray, Color.White), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
