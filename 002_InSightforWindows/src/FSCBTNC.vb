' A transparent 16 by 16 picture box that draws a resource image as its background and exposes two
' boolean flags for other code to set.
Imports System.Drawing.Drawing2D
Public Class FSCBTNC
    Inherits PictureBox

#Region " Windows Region "

    Public Property IsFullscreen As Boolean = False

    Public maximized As Boolean = False

#End Region

    
#Region " Constructor "

    Public Sub New()
        With Me
            .Size = New Size(16, 16)
            .BackColor = Color.Transparent
            .BackgroundImage = My.Resources.FSbtn1
            ' None draws the image unscaled from the top-left corner, so anything beyond 16 pixels
            ' is clipped.
            .BackgroundImageLayout = ImageLayout.None
        End With
    End Sub

#End Region

End Class
