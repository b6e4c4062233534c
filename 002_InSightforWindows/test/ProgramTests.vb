Imports System.IO
Imports App = InSight_for_Windows_.My

''' <summary>
''' Each test starts the whole program through Start, with Serve's local update server and a Boxes
''' instance closing any box or dialog, then checks windows, settings and the trial count.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub StartShowsTitleIconAndSavedThemeAndSavesSettingsOnExit()
        ' Serving the running version keeps the update check silent, so any noted box text is a
        ' failure.
        Using Server = Serve(CurrentVersion), Answers As New Boxes
            Start(Sub(Main)
                      Assert.Equal("InSight for Windows", Main.FormTitle.Text)
                      Assert.NotNull(Main.FIcon.Image)
                      Dim Themes = {App.Resources.ISBG, App.Resources.ISBGR, App.Resources.ISBGB, App.Resources.ISBGG}
                      ' Only the top-left pixel is compared; theme indexes 0 to 3 map to the
                      ' default, red, blue and green images.
                      Assert.Equal(Pixel(Themes(App.Settings.theme)), Pixel(Main.MCP.BackgroundImage))
                      App.Settings.theme = 2
                  End Sub)
            Dim Uses As Integer = App.Settings.timesUsed, Address As String = App.Settings.versionUrl
            ' Reload replaces the in-memory settings with the stored ones, proving that exit saved
            ' theme 2; versionUrl is then put back because Reload also replaced the address Serve
            ' set.
            App.Settings.Reload()
            App.Settings("versionUrl") = Address
            Assert.Equal(2, App.Settings.theme)
            ' timesUsed must still match after Reload, so the count held in memory was saved too.
            Assert.Equal(Uses, App.Settings.timesUsed)
            Start(Sub(Main) Assert.Equal(Pixel(App.Resources.ISBGB), Pixel(Main.MCP.BackgroundImage)))
            Assert.Empty(Answers.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsAppliesThemesOpensAboutAndCloses()
        Using Server = Serve(CurrentVersion), Answers As New Boxes
            Start(Sub(Main)
                      Raise(Main.PictureBox3, "OnClick")
                      Dim Settings As isSettings = App.MyProject.Forms.isSettings
                      Assert.True(Settings.Visible)
                      ' Each tuple holds the combo box name, the expected theme index and its
                      ' image; Default sits between the others so every apply changes the
                      ' background.
                      Dim Themes = {("Red", 1, App.Resources.ISBGR), ("Default", 0, App.Resources.ISBG), ("Blue", 2, App.Resources.ISBGB), ("Green", 3, App.Resources.ISBGG)}
                      For Each Theme In Themes
                          Settings.ComboBox1.SelectedItem = Theme.Item1
                          Raise(Settings.CustomButton3, "OnClick")
                          Assert.Equal(Pixel(Theme.Item3), Pixel(Main.MCP.BackgroundImage))
                          Assert.Equal(Theme.Item2, App.Settings.theme)
                      Next
                      ' The last combo box item is expected to apply the green theme, index 3.
                      Settings.ComboBox1.SelectedIndex = Settings.ComboBox1.Items.Count - 1
                      Raise(Settings.CustomButton3, "OnClick")
                      Assert.Equal(Pixel(App.Resources.ISBGG), Pixel(Main.MCP.BackgroundImage))
                      Assert.Equal(3, App.Settings.theme)

                      Dim AboutText As String = Nothing
                      ' About opens modally, so Boxes hands it to Answer, which reads its labels
                      ' before Boxes closes it.
                      Answers.Answer = Sub(Dialog) AboutText = CType(Dialog, About).LabelTitle.Text & " " & CType(Dialog, About).LabelVersion.Text
                      Raise(Settings.CustomButton1, "OnClick")
                      Assert.Equal(App.Application.Info.Title & " Version " & CurrentVersion, AboutText)
                      ' Once About has been answered, the settings window must be disposed.
                      Assert.True(Settings.IsDisposed)

                      Settings = App.MyProject.Forms.isSettings
                      Settings.Show()
                      Raise(Settings.CustomButton2, "OnClick")
                      Assert.True(Settings.IsDisposed)
                  End Sub)
            Assert.Empty(Answers.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub WindowChromeMovesSlidesMinimizesRestoresResizesFadesAndCloses()
        Using Server = Serve(CurrentVersion), Answers As New Boxes
            Start(Sub(Main)
                      ' Only BuyNow has a resize grip to test.
                      Chrome(Main, False)
                      Chrome(App.MyProject.Forms.isSettings, False)
                      Chrome(App.MyProject.Forms.AutoUpdate, False)
                      Chrome(App.MyProject.Forms.BuyNow, True)
                      Raise(Main.Cls1, "OnClick")
                      Assert.True(Main.IsDisposed)
                  End Sub)
        End Using
    End Sub

    ''' <summary>The title bar, grip, minimize, fullscreen, resize grip and close of one window.</summary>
    Private Sub Chrome(ByVal Window As Form, ByVal Resizes As Boolean)
        If Not Window.Visible Then
            Window.Show()
            Assert.Equal(1.0, Window.Opacity, 2)
        End If
        Dim Start As Point = Window.Location
        ' Pressing on MBCS with the cursor at (200,200) and moving it to (230,210) must move the
        ' window by the same (30,10).
        Cursor.Position = New Point(200, 200)
        Raise(Part(Window, "MBCS"), "OnMouseDown")
        Cursor.Position = New Point(230, 210)
        Raise(Part(Window, "FormTitle"), "OnMouseMove")
        Assert.Equal(New Point(Start.X + 30, Start.Y + 10), Window.Location)

        Dim Panel As Control = Part(Window, "MCTB")
        ' CBS toggles the MCTB panel: first shown at left 0, then hidden again at left 80.
        Raise(Part(Window, "CBS"), "OnClick")
        Assert.True(Panel.Visible)
        Assert.Equal(0, Panel.Left)
        Raise(Part(Window, "CBS"), "OnClick")
        Assert.False(Panel.Visible)
        Assert.Equal(80, Panel.Left)

        Dim Loaded As Size = Window.Size
        ' Fscbtnc1 must undo this growth and restore the size recorded just before it.
        Window.Size += New Size(20, 10)
        Raise(Part(Window, "Fscbtnc1"), "OnClick")
        Assert.Equal(Loaded, Window.Size)

        If Resizes Then
            ' Dragging the grip from (5,5) to (15,8) must grow the window by (10,3).
            Raise(Part(Window, "FBRSB"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Raise(Part(Window, "FBRSB"), "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 15, 8, 0))
            Assert.Equal(Loaded + New Size(10, 3), Window.Size)
        End If

        Raise(Part(Window, "Min1"), "OnClick")
        ' The window state is read through Form's private window_state field rather than through
        ' the property.
        Assert.Equal(FormWindowState.Minimized, GetType(Form).GetField("window_state", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Window))
        Window.WindowState = FormWindowState.Normal

        ' Closing Base ends the program, so it is closed only after every window is done; each
        ' other window must fade below full opacity and be disposed.
        If Not TypeOf Window Is Base Then
            Raise(Part(Window, "Cls1"), "OnClick")
            Assert.True(Window.Opacity < 1)
            Assert.True(Window.IsDisposed)
        End If
    End Sub

    <Fact>
    Public Sub TwoDevicesAreListedAndTheFirstIsPreviewed()
        SetEnvironment("STUB_CAMERAS", "Cam A;A longer second camera")
        Using Server = Serve(CurrentVersion), Answers As New Boxes
            Start(Sub(Main)
                      Assert.Equal(New Object() {"Cam A", "A longer second camera"}, Main.lstDevices.Items.Cast(Of Object)().ToArray())
                      Assert.Equal(0, Main.lstDevices.SelectedIndex)
                      Assert.True(Main.btnSave.Enabled)
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutDevicesTheListSaysSoAndCaptureIsDisabled()
        SetEnvironment("STUB_CAMERAS", "")
        Using Server = Serve(CurrentVersion), Answers As New Boxes
            Start(Sub(Main)
                      Assert.Equal(New Object() {"No Capture Device"}, Main.lstDevices.Items.Cast(Of Object)().ToArray())
                      Assert.False(Main.btnSave.Enabled)
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CheckBoxReopensAndClosesThePreviewAndClosingDisconnects()
        SetEnvironment("STUB_CAMERAS", "Cam A")
        ' Reads the private hHwnd field, the handle of the current preview window.
        Dim Preview As Func(Of Base, Integer) = Function(Main) CInt(GetType(Base).GetField("hHwnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main))
        Dim Last As Integer
        Using Server = Serve(CurrentVersion), Answers As New Boxes
            Start(Sub(Main)
                      Dim First As Integer = Preview(Main)
                      ' The first click must open a fresh preview with a new handle, the second
                      ' must close it so that DestroyWindow finds no window, and the third must
                      ' reopen it.
                      Raise(Main.CustomCheckBox1, "OnClick")
                      Assert.NotEqual(First, Preview(Main))
                      Assert.True(Main.btnSave.Enabled)
                      Raise(Main.CustomCheckBox1, "OnClick")
                      Assert.False(Main.btnSave.Enabled)
                      Assert.False(Base.DestroyWindow(Preview(Main)))
                      Raise(Main.CustomCheckBox1, "OnClick")
                      Assert.True(Main.btnSave.Enabled)
                      Last = Preview(Main)
                  End Sub)
        End Using
        ' After the program ends, the last preview window must be gone as well.
        Assert.False(Base.DestroyWindow(Last))
    End Sub

    <Fact>
    Public Sub UpdateCheckOffersANewerVersionStaysSilentForTheSameAndGoesOnWithoutServer()
        Using Server = Serve("9.9.9.9"), Answers As New Boxes
            Dim Offered As String = Nothing
            Answers.Answer = Sub(Dialog) Offered = CType(Dialog, AutoUpdate).CurVer.Text & " to " & CType(Dialog, AutoUpdate).NewVer.Text
            Start()
            Assert.Equal({"Update Available"}, Answers.Texts)
            Assert.Equal(CurrentVersion & " to 9.9.9.9", Offered)
        End Using
        Using Server = Serve(CurrentVersion), Answers As New Boxes
            Start()
            Assert.Empty(Answers.Texts)
        End Using
        ' With nothing listening, the check must note its message and let the program go on, with
        ' btnSave still shown.
        ServeNothing()
        Using Answers As New Boxes
            Start(Sub(Main) Assert.True(Main.btnSave.Visible))
            Assert.Equal({"No version info has been found"}, Answers.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateDownloadsAndStartsSetupAndEndsAndTheNextStartStaysSilent()
        Dim Setup As String = Path.Combine(Application.StartupPath, "Setup.exe")
        Try
            Using Server = Serve("9.9.9.9"), Answers As New Boxes
                ' Pressing CustomButton1 in the update dialog must download setup and end the
                ' program before the main window's steps run.
                Answers.Answer = Sub(Dialog) Raise(CType(Dialog, AutoUpdate).CustomButton1, "OnClick")
                Start(Sub(Main) Assert.True(Main.IsDisposed, "the program went on after Update!"))
                ' Setup.exe in the startup folder must hold exactly the bytes served as
                ' InSightTrial.exe.
                Assert.Equal(File.ReadAllBytes(GetType(UpdateServer.UpdateServer).Assembly.Location), File.ReadAllBytes(Setup))
                Answers.Texts.Clear()
                Start()
                Assert.Empty(Answers.Texts)
            End Using
            ' Deleting it makes the second round prove a fresh download.
            File.Delete(Setup)
            Using Server = Serve("9.9.9.9"), Answers As New Boxes
                Dim Program As String = App.Settings.setupUrl
                ' setupUrl first points at the version file, so the first press must fail with a
                ' box that Inner notes; the real address is then restored for the second press.
                App.Settings("setupUrl") = App.Settings.versionUrl
                Answers.Answer = Sub(Dialog)
                                     Using Inner As New Boxes
                                         Raise(CType(Dialog, AutoUpdate).CustomButton1, "OnClick")
                                         App.Settings("setupUrl") = Program
                                         Raise(CType(Dialog, AutoUpdate).CustomButton1, "OnClick")
                                         ' Inner's notes are appended after the outer box's,
                                         ' giving the order asserted below.
                                         Answers.Texts.AddRange(Inner.Texts)
                                     End Using
                                 End Sub
                Start(Sub(Main) Assert.True(Main.IsDisposed, "the program went on after a second Update!"))
                Assert.Equal({"Update Available", "No version info has been found"}, Answers.Texts)
                Assert.Equal(File.ReadAllBytes(GetType(UpdateServer.UpdateServer).Assembly.Location), File.ReadAllBytes(Setup))
            End Using
        Finally
            ' Finally removes Setup.exe even when an assertion fails.
            File.Delete(Setup)
        End Try
    End Sub

    <Fact>
    Public Sub TrialWarnsAt15AndEndsFrom30WithBuyNow()
        Dim Uses As Integer = App.Settings.timesUsed
        Try
            Using Server = Serve(CurrentVersion), Answers As New Boxes
                ' At 15 uses, the start warns that 15 are left and counts itself, leaving 16.
                App.Settings.timesUsed = 15
                Start()
                Assert.Equal({"You have 15 uses left!"}, Answers.Texts)
                Assert.Equal(16, App.Settings.timesUsed)

                Answers.Texts.Clear()
                ' From 30 the trial has ended: the count stays at 30, capture is hidden and
                ' disabled with no preview window, and BuyNow is shown.
                App.Settings.timesUsed = 30
                Start(Sub(Main)
                          Assert.False(Main.btnSave.Visible)
                          Assert.False(Main.btnSave.Enabled)
                          Assert.False(Base.DestroyWindow(CInt(GetType(Base).GetField("hHwnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main))))
                          Assert.True(App.MyProject.Forms.BuyNow.Visible)
                      End Sub)
                Assert.Equal({"Your Trial Period Has Ended!"}, Answers.Texts)
                Assert.Equal(30, App.Settings.timesUsed)
            End Using
        Finally
            ' Restores the use count so later tests start from the same value.
            App.Settings.timesUsed = Uses
        End Try
    End Sub

End Class
