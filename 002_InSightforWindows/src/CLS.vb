''' <summary>
''' Draws a flat, transparent 24x24 button whose background image swaps on mouse enter and leave.
''' The constructor copies BLabel into Text once, so setting BLabel later leaves the shown text
''' unchanged.
''' </summary>
Public Class CLS
    Inherits System.Windows.Forms.Button
    Private Sub CLS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = My.Resources.DisapearOn

    End Sub

    Private Sub CLS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = My.Resources.Disapear

    End Sub

    Private _BLabel As String
    Public Property BLabel() As String
        Get
            Return _BLabel
        End Get
        Set(ByVal value As String)
            _BLabel = value
        End Set
    End Property

    Public Sub New()
        BLabel() = ""
        Me.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImage = My.Resources.Disapear
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ForeColor = Color.White
        Me.Text = Me.BLabel
        Me.Size = New Size(24, 24)

    End Sub
End Class
