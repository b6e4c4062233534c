''' <summary>
''' A picture button: shows Normal, Hover while the mouse is over it and Clicked while it is pressed.
''' </summary>
Public Class CustomPictureButton
    Inherits PictureBox

    Private _Normal As Image
    Public Property Normal As Image
        Get
            Return _Normal
        End Get
        Set(value As Image)
            _Normal = value
            Me.Image = _Normal
        End Set
    End Property

    Public Property Hover As Image

    Public Property Clicked As Image

    Private Sub CustomPictureButton_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Me.Image = Hover
    End Sub

    Private Sub CustomPictureButton_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Me.Image = Normal
    End Sub

    Private Sub CustomPictureButton_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Me.Image = Clicked
    End Sub

    ''' <summary>
    ''' Release goes back to the hover image, as the mouse is still over the button.
    ''' </summary>
    Private Sub CustomPictureButton_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Me.Image = Hover
    End Sub
End Class
