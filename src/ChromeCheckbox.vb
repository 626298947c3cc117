''' <summary>
''' Owner-drawn CheckBox in the forms' dark style; State follows the mouse (Block while disabled).
''' </summary>
Public Class ChromeCheckbox
    Inherits CheckBox

    ''' <summary>
    ''' Drives the box colour in OnPaint: Over lighter, Down darker, Block while disabled, None the
    ''' default grey.
    ''' </summary>
    Private State As MouseState = MouseState.None

    Public Sub New()
        ' With UserPaint and AllPaintingInWmPaint, OnPaint draws the whole control, background
        ' included, and OptimizedDoubleBuffer keeps the repaint from flickering.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        BackColor = Color.FromArgb(64, 64, 64)
        ForeColor = Color.White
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
        ' Releasing the button returns to Over, not None, because the pointer is still on the
        ' control; only MouseLeave sets None.
        State = MouseState.Over : Invalidate()
    End Sub

    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        MyBase.OnEnabledChanged(e)
        ' Re-enabling goes to None even with the pointer over the control, until the next mouse
        ' event.
        State = If(Enabled, MouseState.None, MouseState.Block) : Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        g.Clear(BackColor)
        ' The 14-pixel box is centred vertically: a Height of 20 gives (20 - 14) \ 2 = 3, so the
        ' box spans y 3 to 17.
        Dim box As New Rectangle(0, (Height - 14) \ 2, 14, 14)
        Dim fond As Color
        Select Case State
            Case MouseState.Over : fond = Color.FromArgb(90, 90, 90)
            Case MouseState.Down : fond = Color.FromArgb(40, 40, 40)
            Case MouseState.Block : fond = Color.FromArgb(50, 50, 50)
            Case Else : fond = Color.FromArgb(70, 70, 70)
        End Select
        Using b As New SolidBrush(fond)
            g.FillRectangle(b, box)
        End Using
        g.DrawRectangle(Pens.Gray, box)
        If Checked Then
            Using p As New Pen(If(State = MouseState.Block, Color.Gray, Color.White), 2)
                g.DrawLines(p, {New Point(box.X + 3, box.Y + 7), New Point(box.X + 6, box.Y + 10), New Point(box.X + 11, box.Y + 3)})
            End Using
        End If
        ' The text starts 4 pixels right of the box, at x = 18, and turns grey while disabled.
        TextRenderer.DrawText(g, Text, Font, New Point(box.Right + 4, (Height - Font.Height) \ 2), If(State = MouseState.Block, Color.Gray, ForeColor))
    End Sub
End Class
