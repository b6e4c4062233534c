' A user control that wraps TextBox1 and adds a gray placeholder, optional password masking, a
' clear button and a valid/invalid text colour. The placeholder is the box's own text shown in
' LightGray, so several handlers test `TextBox1.Text = PlaceHolder` to tell it apart from typed
' input. Clicking the box removes the placeholder and applies masking. TextChanged decides whether
' CustomPictureButton1 is visible. Paint draws a layered border around the inner box.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Public Class CustomTextBox


    Private _TisPassword As Boolean
    Private Property TisPassword() As Boolean
        Get
            Return _TisPassword
        End Get
        Set(ByVal value As Boolean)
            _TisPassword = value
        End Set
    End Property
    ''' <summary>
    ''' When the placeholder is showing, the flag is stored but the mask is withheld so the hint
    ''' stays readable; TextBox1_Click applies the mask later.
    ''' </summary>
    Public Property IsPassword() As Boolean
        Get
            Return TisPassword
        End Get
        Set(value As Boolean)
            If value = True Then
                If TextBox1.Text = PlaceHolder Then
                    TextBox1.PasswordChar = ""
                    TisPassword = True
                Else
                    TextBox1.PasswordChar = "●"
                    TisPassword = True
                End If
            Else
                TextBox1.PasswordChar = ""
                TisPassword = False
            End If
        End Set
    End Property

    Private _TPlaceHolder As String
    Private Property TPlaceHolder() As String
        Get
            Return _TPlaceHolder
        End Get
        Set(ByVal value As String)
            _TPlaceHolder = value
        End Set
    End Property
    Public Property PlaceHolder() As String
        Get
            Return TPlaceHolder
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so an empty string also takes
            ' the Else branch. Either branch replaces whatever text the box held.
            If value <> vbNullString Then
                TextBox1.ForeColor = Color.LightGray
                TPlaceHolder = value
                TextBox1.Text = value
            Else
                TextBox1.ForeColor = Color.Black
                TPlaceHolder = vbNullString
                TextBox1.Text = vbNullString
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the placeholder while it is shown, and assigning Text has no effect on
    ''' the inner box.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return TextBox1.Text
        End Get
        Set(value As String)

        End Set
    End Property

    ''' <summary>
    ''' Hidden from the designer's property grid but still passed through to the base control.
    ''' </summary>
    <Browsable(False)> _
          Public Overrides Property Font As Font
        Get
            Return MyBase.Font
        End Get
        Set(value As Font)
            MyBase.Font = value
        End Set
    End Property

    <Browsable(False)> _
    Public Overrides Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(value As Color)
            MyBase.BackColor = value
        End Set
    End Property

    <Browsable(False)> _
    Public Overrides Property BackgroundImage As Image
        Get
            Return MyBase.BackgroundImage
        End Get
        Set(value As Image)
            MyBase.BackgroundImage = value
        End Set
    End Property

    ''' <summary>
    ''' Also recolours the inner box; later placeholder handling can override this with LightGray or
    ''' Black.
    ''' </summary>
    Public Overrides Property ForeColor As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(value As Color)
            TextBox1.ForeColor = value
            MyBase.ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Reapplies the mask withheld by IsPassword, then clears the placeholder so typing starts in
    ''' an empty black box. That clearing raises TextChanged, which hides the clear button.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        If IsPassword = True Then
            TextBox1.PasswordChar = "●"
        Else
            TextBox1.PasswordChar = ""
        End If

        If TextBox1.Text = PlaceHolder Then
            TextBox1.ForeColor = Color.Black
            TextBox1.Text = vbNullString
        Else
            TextBox1.Text = TextBox1.Text
        End If
    End Sub

    ''' <summary>
    ''' The clear button appears only for real input: non-empty text that is not the placeholder.
    ''' Typing text identical to the placeholder also turns gray and hides the button.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> vbNullString Then
            CustomPictureButton1.Visible = True
        Else
            CustomPictureButton1.Visible = False
        End If
        If TextBox1.Text = PlaceHolder Then
            TextBox1.ForeColor = Color.LightGray
            CustomPictureButton1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Clearing raises TextChanged, which hides this button; the placeholder is not restored.
    ''' </summary>
    Private Sub CustomPictureButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomPictureButton1.Click
        TextBox1.Text = vbNullString
    End Sub
    ''' <summary>
    ''' All four rectangles span x = -1 to x = Width, one pixel past each visible edge. Their tops
    ''' step down 0, 1, 2 and 3 pixels, going from black through darker to lighter gray.
    ''' </summary>
    Private Sub CustomTextBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim myPen As New Pen(Color.FromArgb(0, 0, 0), 1)
        Dim myPen2 As New Pen(Color.FromArgb(99, 99, 99), 1)
        Dim myPen3 As New Pen(Color.FromArgb(204, 204, 204), 1)
        Dim myPen4 As New Pen(Color.FromArgb(229, 229, 229), 1)
        e.Graphics.DrawPath(myPen2, Shape.RoundedRectangle(New Rectangle(-1, 1, Width + 1, Height - 1), 100, Shape.Corner.None))
        e.Graphics.DrawPath(myPen3, Shape.RoundedRectangle(New Rectangle(-1, 2, Width + 1, Height - 2), 100, Shape.Corner.None))
        e.Graphics.DrawPath(myPen4, Shape.RoundedRectangle(New Rectangle(-1, 3, Width + 1, Height - 3), 100, Shape.Corner.None))
        e.Graphics.DrawPath(myPen, Shape.RoundedRectangle(New Rectangle(-1, 0, Width + 1, Height - 1), 100, Shape.Corner.None))

        ' Two short black vertical strokes at the outermost visible columns, from y 12 to 20.
        e.Graphics.DrawLine(Pens.Black, New Point(0, 12), New Point(0, 20))
        e.Graphics.DrawLine(Pens.Black, New Point(Width - 1, 12), New Point(Width - 1, 20))

    End Sub

    ''' <summary>
    ''' Colours through the overridden ForeColor, so the inner box changes too: True gives
    ''' Firebrick, False LimeGreen. Returns the argument boxed as Object.
    ''' </summary>
    Public Function isInvalid(ByVal truefalse As Boolean) As Object
        If truefalse = True Then
            ForeColor = Color.Firebrick
        Else
            ForeColor = Color.LimeGreen
        End If
        Return truefalse
    End Function

    ''' <summary>
    ''' Writing this backing property directly stores the flag without recolouring; only
    ''' InvalidInput applies the colour.
    ''' </summary>
    <Browsable(False)> _
    Public Property _InvalidInput As Boolean = False

    Public Property InvalidInput As Boolean
        Get
            Return _InvalidInput
        End Get
        Set(value As Boolean)
            _InvalidInput = value
            isInvalid(value)
        End Set
    End Property
End Class
