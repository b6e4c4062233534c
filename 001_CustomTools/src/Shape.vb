Imports System.Drawing.Drawing2D

''' <summary>
''' Outlines of drawn controls.
''' </summary>
Public Class Shape

    ''' <summary>
    ''' Flags lets callers combine corners with Or, so All is 15, and each test below masks out one
    ''' bit.
    ''' </summary>
    <Flags()> _
    Public Enum Corner
        None = 0
        TopLeft = 1
        TopRight = 2
        BottomLeft = 4
        BottomRight = 8
        All = TopLeft Or TopRight Or BottomLeft Or BottomRight
    End Enum

    ''' <summary>
    ''' The outline of the rectangle with the given corners rounded by the radius; the other
    ''' corners stay square.
    ''' </summary>
    Public Shared Function RoundedRectangle(ByVal Rect As Rectangle, ByVal Radius As Integer, ByVal Corners As Corner) As GraphicsPath
        Dim Path As New GraphicsPath
        ' Each arc is drawn in a D by D square; a radius of 10 on a 100 by 40 rectangle puts the
        ' top-right arc's square at x 80.
        Dim D As Integer = Radius * 2

        If (Corners And Corner.TopLeft) = Corner.TopLeft Then
            ' Each arc sweeps 90 degrees clockwise, starting at 180, 270, 0 and 90 in turn, so the
            ' path runs top-left, top-right, bottom-right, bottom-left.
            Path.AddArc(Rect.Left, Rect.Top, D, D, 180, 90)
        Else
            ' A square corner adds a zero-length line at the exact corner point, so the path still
            ' passes through it and CloseFigure joins the points with straight edges.
            Path.AddLine(Rect.Left, Rect.Top, Rect.Left, Rect.Top)
        End If
        If (Corners And Corner.TopRight) = Corner.TopRight Then
            Path.AddArc(Rect.Right - D, Rect.Top, D, D, 270, 90)
        Else
            Path.AddLine(Rect.Right, Rect.Top, Rect.Right, Rect.Top)
        End If
        If (Corners And Corner.BottomRight) = Corner.BottomRight Then
            Path.AddArc(Rect.Right - D, Rect.Bottom - D, D, D, 0, 90)
        Else
            Path.AddLine(Rect.Right, Rect.Bottom, Rect.Right, Rect.Bottom)
        End If
        If (Corners And Corner.BottomLeft) = Corner.BottomLeft Then
            Path.AddArc(Rect.Left, Rect.Bottom - D, D, D, 90, 90)
        Else
            Path.AddLine(Rect.Left, Rect.Bottom, Rect.Left, Rect.Bottom)
        End If
        Path.CloseFigure()
        Return Path
    End Function

End Class
