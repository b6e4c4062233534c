' Animates controls and forms on the calling thread, so the caller waits until each animation
' finishes. Each loop step sets a position or opacity, forces a repaint with Refresh, then blocks
' with Sleep. SlideIn and SlideOut move a control horizontally between Left 0 and 80 and swap
' another control's background image. MIN is a borderless, transparent 24-pixel button that
' changes its image on hover.
Imports System.Threading.Thread

Public Class MFAN

    Public Shared Sub SlideIn(ByVal Item As Control, ByVal OSCB As Control)

        Dim Position As Double

        ' Left is an Integer, so each 2.5 step is rounded. Starting from 1, the last step is 78.5,
        ' which sets Left to 78, so the Else branch keeps Item visible.
        For Position = Item.Left To 80 Step 2.5
            Item.Left = Position
            Item.Refresh()
            Sleep(1)
        Next
        If Item.Left >= 80 Then

            OSCB.BackgroundImage = My.Resources.FUPLS
            Item.Visible = False
        Else
            Item.Visible = True
        End If


    End Sub

    Public Shared Sub SlideOut(ByVal Item As Control, ByVal OSCB As Control)

        Dim Position As Double

        OSCB.BackgroundImage = My.Resources.FUPC

        If Item.Visible = False Then Item.Visible = True

        ' Starting from 80, this steps through 80, 77.5 and so on, ending exactly at 0.
        For Position = Item.Left To 0 Step -2.5
            Item.Left = Position
            Item.Refresh()
            Sleep(1)
        Next

    End Sub

    Public Shared Sub FadeIn(ByVal Window As Form)

        Dim Level As Double

        ' Steps from 0 by 0.2 up to about 1.0, giving six frames about 50 ms apart.
        For Level = 0 To 1.1 Step 0.2

            Window.Opacity = Level
            Window.Refresh()
            Sleep(50)
        Next

    End Sub

    Public Shared Sub FadeOut(ByVal Window As Form)

        Dim Level As Double

        ' Sets opacity to 1.1, 0.7 and 0.3; the next value, -0.1, ends the loop.
        For Level = 1.1 To 0 Step -0.4

            Window.Opacity = Level
            Window.Refresh()
            Sleep(50)
        Next

    End Sub

End Class

Public Class MIN
    Inherits Button
    Private _BLabel As String = ""

    Sub New()
        Me.FlatStyle = FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BackColor = Drawing.Color.Transparent
        Me.BackgroundImage = My.Resources.Minimize
        Me.BackgroundImageLayout = ImageLayout.None
        Me.ForeColor = Drawing.Color.White
        ' BLabel is still empty here, and Text is copied only at construction, so later BLabel
        ' changes do not reach Text.
        Me.Text = BLabel
        Me.Size = New System.Drawing.Size(24, 24)


    End Sub


    Property BLabel() As String
        Get
            Return _BLabel
        End Get
        Set(ByVal value As String)
            _BLabel = value
        End Set
    End Property
    Private Sub MIN_MouseEnter( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Me.MouseEnter
        BackgroundImage = My.Resources.MinimizeOn
    End Sub
    Private Sub MIN_MouseLeave( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Me.MouseLeave
        BackgroundImage = My.Resources.Minimize
    End Sub
End Class
