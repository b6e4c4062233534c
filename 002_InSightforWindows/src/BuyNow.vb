''' <summary>
''' Drives a borderless form with its own window controls: the title controls drag the form, a grip
''' resizes it, and buttons close, minimize, toggle a sliding panel, switch window size, or open a
''' web page and quit. XP and YP are shared by the drag and resize handlers, and each MouseDown
''' resets them before its MouseMove uses them. Load stores the starting size in settings so the
''' size button can restore it later.
''' </summary>
Public Class BuyNow
    Dim XP, YP As Integer
    Dim NewPoint As New Point
    Dim HCB As Boolean = True
    Private Sub MBCS_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MBCS.MouseDown, FormTitle.MouseDown
        ' Cursor offset from the form's corner in screen coordinates: a form at (100,50) grabbed
        ' at (130,60) gives XP=30, YP=10, so a cursor at (200,90) moves the form to (170,80).
        XP = MousePosition.X - Me.Location.X
        YP = MousePosition.Y - Me.Location.Y
    End Sub

    Private Sub MBCS_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MBCS.MouseMove, FormTitle.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            NewPoint = MousePosition
            NewPoint.X -= XP
            NewPoint.Y -= YP
            Me.Location = NewPoint

        End If
    End Sub

    Private Sub BuyNow_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MFAN.FadeOut(Me)

    End Sub

    Private Sub BuyNow_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        MFAN.FadeIn(Me)
        FormTitle.Text = Me.Text
        FIcon.Image = Me.Icon.ToBitmap

        ' These saved values are read back when the size button is clicked outside fullscreen.
        My.Settings.iniW = Me.Width
        My.Settings.iniH = Me.Height

    End Sub

    Private Sub CBS_Click(sender As System.Object, e As System.EventArgs) Handles CBS.Click
        ' HCB starts True, so the first click slides out and the next slides in.
        If HCB = True Then
            MFAN.SlideOut(MCTB, FBLS)
            HCB = False
        Else
            MFAN.SlideIn(MCTB, FBLS)
            HCB = True
        End If
    End Sub

    Private Sub Cls1_Click(sender As System.Object, e As System.EventArgs) Handles Cls1.Click
        Me.Close()
    End Sub

    Private Sub Min1_Click(sender As System.Object, e As System.EventArgs) Handles Min1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub FBRSB_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles FBRSB.MouseDown
        ' Here XP and YP hold grip-local coordinates, not the drag offsets.
        XP = e.X
        YP = e.Y
    End Sub
    Private Sub FBRSB_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles FBRSB.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Dragging the grip 5 pixels right makes XP - e.X equal -5, so the width grows by 5.
            Me.Size -= New System.Drawing.Size(XP - e.X, YP - e.Y)

        End If
    End Sub

    Private Sub Fscbtnc1_Click(sender As System.Object, e As System.EventArgs) Handles Fscbtnc1.Click
        If Fscbtnc1.IsFullscreen = True Then
            If Fscbtnc1.maximized = False Then
                Me.WindowState = FormWindowState.Maximized
                Fscbtnc1.maximized = True
            Else
                Me.WindowState = FormWindowState.Normal
                Fscbtnc1.maximized = False
            End If
        Else
            Me.Size = New Size(My.Settings.iniW, My.Settings.iniH)
        End If
    End Sub

    Private Sub CustomButton1_Click(sender As System.Object, e As System.EventArgs) Handles CustomButton1.Click
        System.Diagnostics.Process.Start("http://dev.example/insight/")
        ' Ends the whole application, not only this form.
        Application.Exit()
    End Sub
End Class
