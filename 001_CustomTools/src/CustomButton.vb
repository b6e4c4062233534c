Imports System.Drawing.Drawing2D

''' <summary>
''' A drawn button: its Text on NormalColor, OverColor while the mouse is over it and ClickedColor
''' while it is pressed, outlined in BorderColor, with a light gloss over its upper half when
''' IsGlossy.
''' </summary>
Public Class CustomButton
    Inherits Control

    ''' <summary>
    ''' Set by the mouse handlers below and read only by Paint, where IsDown takes precedence over
    ''' IsOver.
    ''' </summary>
    Private IsOver As Boolean = False
    Private IsDown As Boolean = False

    ''' <summary>
    ''' Each property setter calls Invalidate, so changing a colour or the gloss repaints the button
    ''' at once.
    ''' </summary>
    Private _BorderColor As Color = Color.Black
    Public Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(value As Color)
            _BorderColor = value
            Invalidate()
        End Set
    End Property

    Private _NormalColor As Color = Color.Silver
    Public Property NormalColor As Color
        Get
            Return _NormalColor
        End Get
        Set(value As Color)
            _NormalColor = value
            Invalidate()
        End Set
    End Property

    Private _OverColor As Color = Color.Gainsboro
    Public Property OverColor As Color
        Get
            Return _OverColor
        End Get
        Set(value As Color)
            _OverColor = value
            Invalidate()
        End Set
    End Property

    Private _ClickedColor As Color = Color.Gray
    Public Property ClickedColor As Color
        Get
            Return _ClickedColor
        End Get
        Set(value As Color)
            _ClickedColor = value
            Invalidate()
        End Set
    End Property

    Private _IsGlossy As Boolean = False
    Public Property IsGlossy As Boolean
        Get
            Return _IsGlossy
        End Get
        Set(value As Boolean)
            _IsGlossy = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        ' UserPaint and AllPaintingInWmPaint let the Paint handler draw the whole face without a
        ' separate background erase, OptimizedDoubleBuffer stops flicker on the frequent repaints,
        ' and ResizeRedraw repaints on resize because the border and gloss depend on Width and
        ' Height.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Private Sub CustomButton_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        IsOver = True
        Invalidate()
    End Sub

    Private Sub CustomButton_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        IsOver = False
        Invalidate()
    End Sub

    Private Sub CustomButton_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        IsDown = True
        Invalidate()
    End Sub

    ''' <summary>
    ''' Only IsDown is cleared and IsOver stays set, so releasing over the button returns it to
    ''' OverColor rather than NormalColor.
    ''' </summary>
    Private Sub CustomButton_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        IsDown = False
        Invalidate()
    End Sub

    ''' <summary>
    ''' Text is drawn by the Paint handler, so a change of text needs its own repaint.
    ''' </summary>
    Private Sub CustomButton_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged
        Invalidate()
    End Sub

    Private Sub CustomButton_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim Fill As Color = NormalColor
        If IsDown Then
            Fill = ClickedColor
        ElseIf IsOver Then
            Fill = OverColor
        End If
        ' The rectangle is one pixel smaller than the control because DrawRectangle covers one
        ' pixel past its width and height; a 60 by 30 button gets its border on columns 0 and 59
        ' and on rows 0 and 29.
        Dim Face As New Rectangle(0, 0, Width - 1, Height - 1)
        Using b As New SolidBrush(Fill)
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        If IsGlossy Then
            Using Gloss As New SolidBrush(Color.FromArgb(90, Color.White))
                ' The gloss starts inside the border and covers Height \ 2 rows; for a height of
                ' 30 that is rows 1 to 15, leaving the lower half in the plain state colour.
                e.Graphics.FillRectangle(Gloss, 1, 1, Width - 2, Height \ 2)
            End Using
        End If
        Using myPen As New Pen(BorderColor)
            e.Graphics.DrawRectangle(myPen, Face)
        End Using
        TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
