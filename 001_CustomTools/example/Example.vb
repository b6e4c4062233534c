''' <summary>
''' The library's example: one window with each of its controls; a label tells what they report.
''' </summary>
Public Module Example

    ''' <summary>
    ''' Shared by every handler that Main wires up; each lambda overwrites its Text, so the label
    ''' shows only the most recent report.
    ''' </summary>
    Private Status As New Label With {.Location = New Point(20, 230), .AutoSize = True, .Text = "Click a control."}

    ''' <summary>
    ''' Makes a 24 by 24 bitmap of one solid colour, the same size as the picture button, so each
    ''' state image fills it exactly; the Using disposes the Graphics, but the bitmap is returned
    ''' for the caller to keep.
    ''' </summary>
    Private Function Swatch(ByVal Fill As Color) As Bitmap
        Dim Image As New Bitmap(24, 24)
        Using g As Graphics = Graphics.FromImage(Image)
            g.Clear(Fill)
        End Using
        Return Image
    End Function

    Public Sub Main()
        Application.EnableVisualStyles()
        Dim Window As New Form With {.Text = "CustomTools example", .ClientSize = New Size(480, 260)}
        Dim Hint As New CustomTextBox With {.Location = New Point(20, 20), .PlaceHolder = "Type here"}
        Dim Password As New CustomTextBox With {.Location = New Point(20, 60), .PlaceHolder = "Password", .IsPassword = True}
        Dim ThreePart As New CustomThreePartButton With {.Location = New Point(20, 110), .Width = 160, .ButtonText = "Three-part button"}
        Dim Button As New CustomButton With {.Location = New Point(200, 110), .Size = New Size(120, 28), .Text = "Button", .IsGlossy = True}
        Dim Check As New CustomCheckBox With {.Location = New Point(20, 160), .Size = New Size(106, 42), .Text = "Check"}
        Dim Picture As New CustomPictureButton With {.Location = New Point(200, 160), .Size = New Size(24, 24), .Normal = Swatch(Color.SteelBlue), .Hover = Swatch(Color.LightSkyBlue), .Clicked = Swatch(Color.Navy)}
        AddHandler ThreePart.Click, Sub() Status.Text = "Three-part button clicked."
        AddHandler Button.Click, Sub() Status.Text = "Button clicked."
        AddHandler Check.IsChecked, Sub() Status.Text = "Checked."
        AddHandler Check.IsNotChecked, Sub() Status.Text = "Not checked."
        ' Hint.Text is read when the picture button is clicked, not when the handler is added, so
        ' the label quotes the first box as it stands at that moment.
        AddHandler Picture.Click, Sub() Status.Text = "Picture button clicked; the first box says " & Hint.Text & "."
        Window.Controls.AddRange(New Control() {Hint, Password, ThreePart, Button, Check, Picture, Status})
        Application.Run(Window)
    End Sub

End Module
