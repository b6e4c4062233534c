''' <summary>
''' Lets the user move the window by dragging MBCS or FormTitle and resize it by dragging FBRSB,
''' with MFAN fade effects when it opens and closes. On load it saves its starting size to settings,
''' and Fscbtnc1 can later restore that size. CBS slides MCTB and FBLS in or out in turn. A combo
''' box applies one of four background images to Base's MCP and saves the matching theme number. XP
''' and YP serve both dragging and resizing, and each MouseDown resets them for the gesture that
''' follows.
''' </summary>
Public Class isSettings
    Dim XP As Integer
    Dim YP As Integer
    Dim NewPoint As New Point
    Private Sub MBCS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MBCS.MouseDown, FormTitle.MouseDown
        ' Stores the cursor's offset from the form's top-left corner in screen coordinates; e.g.
        ' cursor (500,300) with form at (400,250) gives (100,50).
        XP = MousePosition.X - Me.Location.X
        YP = MousePosition.Y - Me.Location.Y
    End Sub
    Private Sub MBCS_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MBCS.MouseMove, FormTitle.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            NewPoint = MousePosition
            ' Subtracting that offset turns the cursor position back into the form's new top-left
            ' corner, so the grabbed point stays under the cursor.
            NewPoint.X -= XP
            NewPoint.Y -= YP
            Me.Location = NewPoint
        End If
    End Sub
    Private Sub isSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFAN.FadeOut(Me)
    End Sub
    Private Sub isSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MFAN.FadeIn(Me)
        FormTitle.Text = Me.Text
        FIcon.Image = Me.Icon.ToBitmap
        ' Saved so Fscbtnc1's non-fullscreen branch can restore the size the window had at load.
        My.Settings.iniW = Me.Width
        My.Settings.iniH = Me.Height
    End Sub
    ''' <summary>
    ''' True means the panel is shown; each click runs the opposite slide and flips the flag.
    ''' </summary>
    Dim HCB As Boolean = True
    Private Sub CBS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBS.Click
        If HCB = True Then
            MFAN.SlideOut(Me.MCTB, Me.FBLS)
            HCB = False
        ElseIf HCB = False Then
            MFAN.SlideIn(Me.MCTB, Me.FBLS)
            HCB = True
        End If
    End Sub
    Private Sub Cls1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cls1.Click
        Me.Close()
    End Sub
    Private Sub Min1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Min1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub FBRSB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FBRSB.MouseDown
        ' Here XP and YP hold a point in FBRSB's own client coordinates, overwriting any drag
        ' offset.
        XP = e.X
        YP = e.Y
    End Sub
    Private Sub FBRSB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FBRSB.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Moving right of the press point makes XP - e.X negative, which grows the width; e.g.
            ' pressed at x=5, now x=12, so the width grows by 7.
            Me.Size -= New Size(XP - e.X, YP - e.Y)
        End If
    End Sub
    Private Sub Fscbtnc1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fscbtnc1.Click
        ' In fullscreen mode this toggles maximize and its flag. Otherwise it only restores the
        ' saved size.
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
        ' ShowDialog blocks until About closes, and then this window closes too.
        About.ShowDialog()
        Me.Close()
    End Sub

    Private Sub CustomButton2_Click(sender As System.Object, e As System.EventArgs) Handles CustomButton2.Click
        Me.Close()
    End Sub

    Private Sub CustomButton3_Click(sender As System.Object, e As System.EventArgs) Handles CustomButton3.Click
        ' An unmatched or empty selection leaves the background and the saved theme unchanged.
        If ComboBox1.SelectedItem = "Default" Then
            Base.MCP.BackgroundImage = My.Resources.ISBG
            My.Settings.theme = 0
        End If
        If ComboBox1.SelectedItem = "Red" Then
            Base.MCP.BackgroundImage = My.Resources.ISBGR
            My.Settings.theme = 1
        End If
        If ComboBox1.SelectedItem = "Blue" Then
            Base.MCP.BackgroundImage = My.Resources.ISBGB
            My.Settings.theme = 2
        End If
        If ComboBox1.SelectedItem = "Green" Then
            Base.MCP.BackgroundImage = My.Resources.ISBGG
            My.Settings.theme = 3
        End If

    End Sub

End Class
