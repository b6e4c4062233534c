''' <summary>
''' A drawn check box: a click toggles Checked and raises IsChecked or IsNotChecked.
''' </summary>
Public Class CustomCheckBox
    Inherits Control

    ''' <summary>
    ''' Neither event carries arguments; a handler reads Checked, which is already updated when
    ''' either event is raised.
    ''' </summary>
    Public Event IsChecked()
    Public Event IsNotChecked()

    Private _Checked As Boolean = False
    Public Property Checked As Boolean
        Get
            Return _Checked
        End Get
        Set(value As Boolean)
            _Checked = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Private Sub CustomCheckBox_Click(sender As Object, e As EventArgs) Handles Me.Click
        ' Going through the property rather than _Checked also triggers the repaint that draws or
        ' removes the tick.
        Checked = Not Checked
        If Checked Then
            RaiseEvent IsChecked()
        Else
            RaiseEvent IsNotChecked()
        End If
    End Sub

    ''' <summary>
    ''' A box at the left, filled with a tick when checked, and the Text beside it.
    ''' </summary>
    Private Sub CustomCheckBox_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' The box side is the height capped at 20, less one for DrawRectangle's extra pixel; a
        ' 42-high control gets Side 19 and a box whose top is (42 - 19) \ 2 = 11, spanning rows 11
        ' to 30.
        Dim Side As Integer = Math.Min(Height, 20) - 1
        Dim Box As New Rectangle(0, (Height - Side) \ 2, Side, Side)
        e.Graphics.FillRectangle(Brushes.White, Box)
        If Checked Then
            Using Tick As New Pen(Color.LimeGreen, 3)
                e.Graphics.DrawLines(Tick, New Point() {New Point(Box.Left + 3, Box.Top + Side \ 2), New Point(Box.Left + Side \ 2 - 1, Box.Bottom - 4), New Point(Box.Right - 3, Box.Top + 3)})
            End Using
        End If
        e.Graphics.DrawRectangle(Pens.Black, Box)
        ' The text area begins 4 pixels past the box and takes the rest of the width.
        TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(Side + 4, 0, Width - Side - 4, Height), ForeColor, TextFormatFlags.VerticalCenter)
    End Sub
End Class
