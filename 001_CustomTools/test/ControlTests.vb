Imports System.Reflection

''' <summary>
''' Each test shows one control on a form, drives it by calling its protected On methods as input
''' would, and checks its state, images or drawn pixels.
''' </summary>
Public Class ControlTests

    ''' <summary>Calls a control's protected On... method, as a mouse or key would.</summary>
    Private Shared Sub Raise(ByVal Target As Control, ByVal Name As String, Optional ByVal e As EventArgs = Nothing)
        ' Mouse methods other than enter and leave take MouseEventArgs, so they get a left click
        ' at (1,1); every other method gets EventArgs.Empty.
        If e Is Nothing Then e = If(Name.StartsWith("OnMouse") AndAlso Name <> "OnMouseEnter" AndAlso Name <> "OnMouseLeave", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0), EventArgs.Empty)
        ' GetMethod matches the exact runtime type of e, so an argument of the wrong class finds
        ' no method and Invoke is then called on Nothing.
        Target.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(Target, New Object() {e})
    End Sub

    ''' <summary>
    ''' Showing the form and pumping messages creates the handles and runs layout before any
    ''' assertion; the caller disposes the form through Using.
    ''' </summary>
    Private Shared Function Shown(ByVal Item As Control) As Form
        Dim Window As New Form With {.ClientSize = New Size(500, 120)}
        Window.Controls.Add(Item)
        Window.Show()
        Application.DoEvents()
        Return Window
    End Function

    Private Shared Function Drawn(ByVal Item As Control) As Bitmap
        ' The bitmap matches the control's size, so pixel coordinates read from it are the
        ' control's own.
        Dim Image As New Bitmap(Item.Width, Item.Height)
        Item.DrawToBitmap(Image, New Rectangle(0, 0, Item.Width, Item.Height))
        Return Image
    End Function

    <Fact>
    Public Sub TextBoxHintMaskClearAndValidity()
        Dim Box As New CustomTextBox With {.PlaceHolder = "Search", .IsPassword = True}
        Using Shown(Box)
            ' Before any click, the box shows its placeholder in light gray, with no mask and no
            ' clear button.
            Assert.Equal("Search", Box.TextBox1.Text)
            Assert.Equal(Color.LightGray, Box.TextBox1.ForeColor)
            Assert.Equal(ControlChars.NullChar, Box.TextBox1.PasswordChar)
            Assert.False(Box.CustomPictureButton1.Visible)

            ' A click on the inner box removes the placeholder, so Text is empty, and switches on
            ' black text and the mask.
            Raise(Box.TextBox1, "OnClick")
            Assert.Equal("", Box.Text)
            Assert.Equal(Color.Black, Box.TextBox1.ForeColor)
            Assert.Equal("●"c, Box.TextBox1.PasswordChar)

            Box.TextBox1.Text = "secret"
            Assert.True(Box.CustomPictureButton1.Visible)
            ' Once real text is typed, a further click leaves it alone; the picture button then
            ' empties it and hides itself.
            Raise(Box.TextBox1, "OnClick")
            Assert.Equal("secret", Box.Text)
            Raise(Box.CustomPictureButton1, "OnClick")
            Assert.Equal("", Box.Text)
            Assert.False(Box.CustomPictureButton1.Visible)

            Box.InvalidInput = True
            Assert.Equal(Color.Firebrick, Box.TextBox1.ForeColor)
            Box.InvalidInput = False
            Assert.Equal(Color.LimeGreen, Box.TextBox1.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub ThreePartButtonLabelSwapsImagesAndClicks()
        Dim Button As New CustomThreePartButton With {.ButtonText = "Go"}
        Dim Clicks As Integer = 0
        AddHandler Button.Click, Sub() Clicks += 1
        Using Shown(Button)
            Assert.Equal("Go", Button.Label1.Text)
            ' The corner boxes take their images' widths, and the whole button takes the middle
            ' image's height.
            Assert.Equal(Button.LeftCorner.Width, Button.PictureBox1.Width)
            Assert.Equal(Button.RightCorner.Width, Button.PictureBox3.Width)
            Assert.Equal(Button.Middle.Height, Button.Height)

            ' Every state change is raised on the label, and the test expects it to reach all
            ' three pieces.
            Raise(Button.Label1, "OnMouseEnter")
            Assert.Same(Button.LeftCornerHover, Button.PictureBox1.BackgroundImage)
            Assert.Same(Button.MiddleHover, Button.Panel1.BackgroundImage)
            Assert.Same(Button.RightCornerHover, Button.PictureBox3.BackgroundImage)
            Raise(Button.Label1, "OnMouseDown")
            Assert.Same(Button.LeftCornerClicked, Button.PictureBox1.BackgroundImage)
            Assert.Same(Button.MiddleClicked, Button.Panel1.BackgroundImage)
            Assert.Same(Button.RightCornerClicked, Button.PictureBox3.BackgroundImage)
            Raise(Button.Label1, "OnMouseUp")
            Assert.Same(Button.MiddleHover, Button.Panel1.BackgroundImage)
            Raise(Button.Label1, "OnMouseLeave")
            Assert.Same(Button.LeftCorner, Button.PictureBox1.BackgroundImage)
            Assert.Same(Button.Middle, Button.Panel1.BackgroundImage)
            Assert.Same(Button.RightCorner, Button.PictureBox3.BackgroundImage)

            Raise(Button.Label1, "OnClick")
            Assert.Equal(1, Clicks)

            Dim Wider As Integer = Button.Width + 40
            Button.Width = Wider
            Assert.Equal(Wider, Button.Width)
        End Using
    End Sub

    <Fact>
    Public Sub ButtonDrawsItsStateColoursBorderAndGloss()
        Dim Button As New CustomButton With {.Size = New Size(60, 30), .NormalColor = Color.Blue, .OverColor = Color.Green, .ClickedColor = Color.Red, .BorderColor = Color.Black}
        Using Shown(Button)
            ' Row 27 is below the gloss and inside the border, so it shows the plain state colour;
            ' (0,0) is on the border.
            Assert.Equal(Color.Blue.ToArgb(), Drawn(Button).GetPixel(3, 27).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), Drawn(Button).GetPixel(0, 0).ToArgb())
            Raise(Button, "OnMouseEnter")
            Assert.Equal(Color.Green.ToArgb(), Drawn(Button).GetPixel(3, 27).ToArgb())
            Raise(Button, "OnMouseDown")
            Assert.Equal(Color.Red.ToArgb(), Drawn(Button).GetPixel(3, 27).ToArgb())
            Raise(Button, "OnMouseUp")
            Raise(Button, "OnMouseLeave")
            ' Pressing up and then leaving returns the button to NormalColor, checked here at
            ' (3,3), where the gloss will fall once IsGlossy is set.
            Assert.Equal(Color.Blue.ToArgb(), Drawn(Button).GetPixel(3, 3).ToArgb())
            Button.IsGlossy = True
            Dim Gloss As Color = Drawn(Button).GetPixel(3, 3)
            ' The gloss is semi-transparent white over blue, so red rises above 0 while blue stays
            ' at 255.
            Assert.True(Gloss.R > 0 AndAlso Gloss.B = 255, Gloss.ToString())
            Assert.Equal(Color.Blue.ToArgb(), Drawn(Button).GetPixel(3, 27).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub CheckBoxClicksToggleAndRaiseInOrder()
        Dim Box As New CustomCheckBox With {.Size = New Size(106, 42)}
        Dim Events As New List(Of String)
        AddHandler Box.IsChecked, Sub() Events.Add("checked " & Box.Checked)
        AddHandler Box.IsNotChecked, Sub() Events.Add("not checked " & Box.Checked)
        Using Shown(Box)
            ' For a height of 42 the box spans columns 0 to 19 and rows 11 to 30, so (10,21) is
            ' inside it, where the tick changes the colour.
            Dim Unticked As Color = Drawn(Box).GetPixel(10, 21)
            Raise(Box, "OnClick")
            Assert.NotEqual(Unticked.ToArgb(), Drawn(Box).GetPixel(10, 21).ToArgb())
            Raise(Box, "OnClick")
            ' Each handler records Checked as it runs, which shows that the toggle happens before
            ' the event is raised.
            Assert.Equal(New String() {"checked True", "not checked False"}, Events)
            Assert.Equal(Unticked.ToArgb(), Drawn(Box).GetPixel(10, 21).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub PictureButtonShowsNormalHoverAndClicked()
        Dim Normal As New Bitmap(1, 1), Hover As New Bitmap(1, 1), Clicked As New Bitmap(1, 1)
        ' Normal's setter shows its image at once, so the button starts on Normal without any
        ' mouse event.
        Dim Button As New CustomPictureButton With {.Clicked = Clicked, .Hover = Hover, .Normal = Normal}
        Using Shown(Button)
            Assert.Same(Normal, Button.Image)
            Raise(Button, "OnMouseEnter")
            Assert.Same(Hover, Button.Image)
            Raise(Button, "OnMouseDown")
            Assert.Same(Clicked, Button.Image)
            Raise(Button, "OnMouseUp")
            Assert.Same(Hover, Button.Image)
            Raise(Button, "OnMouseLeave")
            Assert.Same(Normal, Button.Image)
        End Using
    End Sub

    <Fact>
    Public Sub RoundedRectangleRoundsOnlyTheGivenCorners()
        Dim Rect As New Rectangle(0, 0, 100, 40)
        Dim Square = Shape.RoundedRectangle(Rect, 10, Shape.Corner.None)
        ' With no rounded corners, the zero-length lines sit on the four corners, so the bounds
        ' equal the rectangle.
        Assert.Equal(RectangleF.op_Implicit(Rect), Square.GetBounds())
        Assert.True(Square.IsVisible(1, 1))
        Dim Round = Shape.RoundedRectangle(Rect, 10, Shape.Corner.TopLeft Or Shape.Corner.BottomRight)
        Assert.Equal(RectangleF.op_Implicit(Rect), Round.GetBounds())
        ' With radius 10, (1,1) and (98,38) lie outside the arcs of the two rounded corners, while
        ' the square corners still contain (98,1) and (1,38).
        Assert.False(Round.IsVisible(1, 1))
        Assert.False(Round.IsVisible(98, 38))
        Assert.True(Round.IsVisible(98, 1))
        Assert.True(Round.IsVisible(1, 38))
    End Sub

End Class
