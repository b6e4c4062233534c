''' <summary>
''' A borderless window that the user can drag by its title area, resize from a grip, and use to
''' toggle a sliding panel. On load it shows the running version next to a version read from a text
''' file beside the executable. Its button downloads a setup program, starts it and exits. XP and YP
''' are shared: each MouseDown sets them and the matching MouseMove reads them, so a drag or resize
''' relies on its own press having come first. Load saves the starting size in settings, and the
''' fullscreen button restores that size.
''' </summary>
Public Class AutoUpdate
    Dim XP As Integer
    Dim YP As Integer
    Dim NewPoint As New Point()
    ''' <summary>
    ''' Tracks whether the panel is slid in; it starts True, so the first click slides the panel
    ''' out.
    ''' </summary>
    Dim HCB As Boolean = True
    Private Sub MBCS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FormTitle.MouseDown, MBCS.MouseDown
        ' This is the cursor's offset from the window's top-left corner. For example, a cursor at
        ' X 500 over a window at X 420 gives XP 80.
        XP = MousePosition.X - Me.Location.X
        YP = MousePosition.Y - Me.Location.Y
    End Sub
    Private Sub MBCS_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FormTitle.MouseMove, MBCS.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Subtracting the stored offset keeps the same spot under the cursor. With the cursor
            ' at X 600 and XP 80, the window moves to X 520.
            NewPoint = MousePosition
            NewPoint.X -= XP
            NewPoint.Y -= YP
            Me.Location = NewPoint
        End If
    End Sub
    Private Sub AutoUpdate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFAN.FadeOut(Me)
    End Sub
    Private Sub AutoUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MFAN.FadeIn(Me)
        FormTitle.Text = Me.Text
        FIcon.Image = Me.Icon.ToBitmap
        ' These saved dimensions are what the Fscbtnc1 handler restores when not in fullscreen
        ' mode.
        My.Settings.iniW = Me.Width
        My.Settings.iniH = Me.Height
        CheckForDetails()
    End Sub
    Private Sub CBS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBS.Click
        If HCB = True Then
            MFAN.SlideOut(MCTB, FBLS)
            HCB = False
        Else
            MFAN.SlideIn(MCTB, FBLS)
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
        ' These are grip-local coordinates, so MouseMove compares them against e.X and e.Y in the
        ' same space.
        XP = e.X
        YP = e.Y
    End Sub
    Private Sub FBRSB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FBRSB.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Pressing at x=5 and moving to x=35 gives 5-35 = -30, and subtracting that makes the
            ' window 30 pixels wider.
            Me.Size -= New Size(XP - e.X, YP - e.Y)
        End If
    End Sub
    Private Sub Fscbtnc1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fscbtnc1.Click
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
    Sub CheckForDetails()
        Dim version As String = Application.StartupPath & "/versionTrial.txt"
        Dim versionText = My.Application.Info.Version.ToString()

        Try
            ' Any read failure jumps to the message box, and both labels keep their previous text.
            Dim NewVersion As String = My.Computer.FileSystem.ReadAllText(version)
            CurVer.Text = versionText
            NewVer.Text = NewVersion
        Catch ex As Exception
            MsgBox("No version info has been found")
        End Try
    End Sub
    Sub UpdateSoftware()
        Dim dSetup = Application.StartupPath & "/Setup.exe"
        Try
            ' The arguments give an empty user name and password, no progress dialog, a 100000 ms
            ' connection timeout, and permission to overwrite an existing Setup.exe.
            My.Computer.Network.DownloadFile(My.Settings.setupUrl, dSetup, "", "", False, 100000, True)
            ProgressBar1.Visible = True
            ProgressBar1.Enabled = True
            ' The installer is started before Application.Exit, so it runs on after this program
            ' closes.
            System.Diagnostics.Process.Start(dSetup)
            Application.Exit()
        Catch ex As Exception
            MsgBox("No version info has been found")
        End Try
    End Sub

    Private Sub CustomButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomButton1.Click
        UpdateSoftware()
    End Sub

End Class
