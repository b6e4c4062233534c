''' <summary>
''' Builds a button from three image pieces and a label: PictureBox1 as left cap, Panel1 as middle
''' and PictureBox3 as right cap. Each piece has normal, hover and clicked images, and mouse events
''' on Label1 swap the whole set. BackgroundImageChanged handlers keep each cap's width equal to its
''' image width and the control's height equal to the middle image's height, so any image swap also
''' resizes the pieces. A shared counter gives every new instance a default caption.
''' </summary>
<ToolboxBitmap("c:\button.bmp")> _
Public Class CustomThreePartButton
    ''' <summary>
    ''' Shared by every instance in the process and only ever increased, so default captions keep
    ''' counting up.
    ''' </summary>
    Private Shared ButtonID As Integer = 0
    Public Property ButtonText As String
        Get
            Return _BLabel
        End Get
        Set(value As String)
            _BLabel = value
            Label1.Text = _BLabel
        End Set
    End Property

    ''' <summary>
    ''' The setters for the normal images display them at once; they are restored on MouseLeave.
    ''' </summary>
    Dim _LeftCorner As Image = My.Resources.URLFieldCapLeftRounded
    Public Property LeftCorner As Image
        Get
            Return _LeftCorner
        End Get
        Set(value As Image)
            _LeftCorner = value
            PictureBox1.BackgroundImage = _LeftCorner
        End Set
    End Property

    Dim _Middle As Image = My.Resources.URLFieldMiddle
    Public Property Middle As Image
        Get
            Return _Middle
        End Get
        Set(value As Image)
            _Middle = value
            Panel1.BackgroundImage = _Middle
        End Set
    End Property

    Dim _RightCorner As Image = My.Resources.URLFieldCapRight
    Public Property RightCorner As Image
        Get
            Return _RightCorner
        End Get
        Set(value As Image)
            _RightCorner = value
            PictureBox3.BackgroundImage = _RightCorner
        End Set
    End Property

    Private _BLabel As String
    ''' <summary>
    ''' Setting a hover or clicked image only stores it; it appears on the next matching mouse event
    ''' on Label1.
    ''' </summary>
    Private _LeftCornerHover As Image = My.Resources.URLFieldCapLeftRoundedFocused
    Private _MiddleHover As Image = My.Resources.URLFieldMiddleFocused
    Private _RightCornerHover As Image = My.Resources.URLFieldCapRightFocused

    Private _LeftCornerClicked As Image = My.Resources.URLFieldCapLeftRoundedProgress
    Private _MiddleClicked As Image = My.Resources.URLFieldMiddleProgress
    Private _RightCornerClicked As Image = My.Resources.URLFieldCapRightProgress

    Public Property LeftCornerHover As Image
        Get
            Return _LeftCornerHover
        End Get
        Set(value As Image)
            _LeftCornerHover = value
        End Set
    End Property
    Public Property MiddleHover As Image
        Get
            Return _MiddleHover
        End Get
        Set(value As Image)
            _MiddleHover = value
        End Set
    End Property
    Public Property RightCornerHover As Image
        Get
            Return _RightCornerHover
        End Get
        Set(value As Image)
            _RightCornerHover = value
        End Set
    End Property
    Public Property LeftCornerClicked As Image
        Get
            Return _LeftCornerClicked
        End Get
        Set(value As Image)
            _LeftCornerClicked = value
        End Set
    End Property
    Public Property MiddleClicked As Image
        Get
            Return _MiddleClicked
        End Get
        Set(value As Image)
            _MiddleClicked = value
        End Set
    End Property
    Public Property RightCornerClicked As Image
        Get
            Return _RightCornerClicked
        End Get
        Set(value As Image)
            _RightCornerClicked = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' ButtonID is shared by all buttons, so each new button is labelled with the next number.
        ButtonID += 1
        ' Runs after InitializeComponent so the child controls exist; a missing background image
        ' here would throw.
        Me.Height = Panel1.BackgroundImage.Height
        PictureBox1.Width = PictureBox1.BackgroundImage.Width
        PictureBox3.Width = PictureBox3.BackgroundImage.Width
        ' For example, the third button created gets the caption "Button3".
        Label1.Text = "Button" & ButtonID
        _BLabel = Label1.Text
    End Sub

    ''' <summary>
    ''' Keeps the cap as wide as its image, e.g. a 6-pixel-wide image gives a 6-pixel PictureBox.
    ''' </summary>
    Private Sub PictureBox1_BackgroundImageChanged(sender As Object, e As EventArgs) Handles PictureBox1.BackgroundImageChanged
        PictureBox1.Width = PictureBox1.BackgroundImage.Width
    End Sub

    Private Sub PictureBox3_BackgroundImageChanged(sender As Object, e As EventArgs) Handles PictureBox3.BackgroundImageChanged
        PictureBox3.Width = PictureBox3.BackgroundImage.Width
    End Sub

    Private Sub Panel1_BackgroundImageChanged(sender As Object, e As EventArgs) Handles Panel1.BackgroundImageChanged
        ' A width of 0 in MaximumSize leaves width unlimited while capping height; a 24-pixel-high
        ' middle image gives Height 24 and a maximum of (0, 24).
        Me.Height = Panel1.BackgroundImage.Height
        MaximumSize = New Size(0, Panel1.BackgroundImage.Height)
    End Sub


    Private Sub Button_FontChanged(sender As Object, e As EventArgs) Handles Me.FontChanged
        Label1.Font = Me.Font
    End Sub

    Private Sub Button_ForeColorChanged(sender As Object, e As EventArgs) Handles Me.ForeColorChanged
        Label1.ForeColor = Me.ForeColor
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Forwards label clicks so handlers on this button's Click event run.
        InvokeOnClick(Me, e)
    End Sub

    ''' <summary>
    ''' Image states follow mouse events on Label1 only: down shows clicked, up and enter show
    ''' hover, leave shows normal.
    ''' </summary>
    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        PictureBox1.BackgroundImage = LeftCornerClicked
        Panel1.BackgroundImage = MiddleClicked
        PictureBox3.BackgroundImage = RightCornerClicked
    End Sub

    Private Sub Label1_MouseEnter(sender As Object, e As EventArgs) Handles Label1.MouseEnter
        PictureBox1.BackgroundImage = LeftCornerHover
        Panel1.BackgroundImage = MiddleHover
        PictureBox3.BackgroundImage = RightCornerHover
    End Sub

    Private Sub Label1_MouseLeave(sender As Object, e As EventArgs) Handles Label1.MouseLeave
        PictureBox1.BackgroundImage = _LeftCorner
        Panel1.BackgroundImage = _Middle
        PictureBox3.BackgroundImage = _RightCorner
    End Sub

    Private Sub Label1_MouseUp(sender As Object, e As MouseEventArgs) Handles Label1.MouseUp
        PictureBox1.BackgroundImage = LeftCornerHover
        Panel1.BackgroundImage = MiddleHover
        PictureBox3.BackgroundImage = RightCornerHover
    End Sub

End Class
