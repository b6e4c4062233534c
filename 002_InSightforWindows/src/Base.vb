''' <summary>
''' Shows a live webcam preview through the Windows avicap32 capture API and lets the user copy the
''' current frame into picCapture and save it as a PNG. On load it fills lstDevices with the capture
''' drivers, opens a capture child window inside picCapture for the selected index, and then runs an
''' update check and a use counter. The fields iDevice and hHwnd are shared: OpenPreviewWindow sets
''' hHwnd, while ClosePreviewWindow and btnSave_Click send messages to whatever handle it last
''' stored. The form also moves, resizes, minimizes, maximizes and closes through handlers on its
''' own controls, and swaps button images on hover and press.
''' </summary>
Public Class Base
    ''' <summary>
    ''' XP and YP are shared by the move handlers and the resize grip, and each MouseDown overwrites
    ''' them. Moving stores the cursor's offset from the form's corner in screen pixels, while
    ''' resizing stores the press point relative to the grip.
    ''' </summary>
    Private XP As Integer
    Private YP As Integer
    Private NewPoint As New Point
    ''' <summary>
    ''' Decides which MFAN slide call the next CBS click makes. Because it starts True, the first
    ''' click calls SlideOut.
    ''' </summary>
    Private HCB As Boolean = True

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        isSettings.Show()
    End Sub

    Private Sub PictureBox3_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox3.MouseEnter
        PictureBox3.Image = My.Resources.INFBTNON
    End Sub

    Private Sub PictureBox3_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox3.MouseLeave
        PictureBox3.Image = My.Resources.INFBTNOFF
    End Sub


    Private Sub btnSave_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnSave.MouseDown
        btnSave.BackgroundImage = My.Resources.CPBTNCLK
    End Sub

    ''' <summary>
    ''' On release the button goes back to the off image, not the hover image, even while the cursor
    ''' is still over it.
    ''' </summary>
    Private Sub btnSave_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnSave.MouseUp
        btnSave.BackgroundImage = My.Resources.CPBTNOFF
    End Sub


    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        btnSave.BackgroundImage = My.Resources.CPBTNON
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = My.Resources.CPBTNOFF
    End Sub
    ''' <summary>
    ''' Records where the cursor grabbed the form. For example, a form at (100,50) clicked at screen
    ''' point (130,60) gives XP=30 and YP=10.
    ''' </summary>
    Private Sub MBCS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MBCS.MouseDown, FormTitle.MouseDown
        XP = MousePosition.X - Me.Location.X
        YP = MousePosition.Y - Me.Location.Y
    End Sub
    ''' <summary>
    ''' Keeps the grab point under the cursor. Continuing the example, a cursor at (200,90) moves
    ''' the form to (170,80).
    ''' </summary>
    Private Sub MBCS_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MBCS.MouseMove, FormTitle.MouseMove
        If e.Button = MouseButtons.Left Then
            NewPoint = MousePosition
            NewPoint.X = NewPoint.X - XP
            NewPoint.Y = NewPoint.Y - YP
            Me.Location = NewPoint
        End If
    End Sub
    Private Sub CBS_Click(sender As Object, e As System.EventArgs) Handles CBS.Click
        If HCB Then
            MFAN.SlideOut(MCTB, FBLS)
            HCB = False
        Else
            MFAN.SlideIn(MCTB, FBLS)
            HCB = True
        End If
    End Sub
    Private Sub Cls1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cls1.Click
        Application.Exit()
    End Sub
    Private Sub Min1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Min1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' These are client coordinates of the grip, so the later moves are measured from the point
    ''' where the press began.
    ''' </summary>
    Private Sub FBRSB_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles FBRSB.MouseDown
        XP = e.X
        YP = e.Y
    End Sub

    ''' <summary>
    ''' Subtracting (XP - e.X, YP - e.Y) grows the form by the drag distance. A press at (5,5)
    ''' followed by a move to (25,15) subtracts (-20,-10), so the form gets 20 pixels wider and 10
    ''' pixels taller.
    ''' </summary>
    Private Sub FBRSB_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles FBRSB.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Size = Me.Size - New Size(XP - e.X, YP - e.Y)
        End If
    End Sub

    ''' <summary>
    ''' When IsFullscreen is False, the form returns to the size recorded in Base_Load. Otherwise it
    ''' toggles between maximized and normal, keeping the current state in the control's maximized
    ''' flag.
    ''' </summary>
    Private Sub Fscbtnc1_Click(sender As Object, e As EventArgs) Handles Fscbtnc1.Click
        If Fscbtnc1.IsFullscreen = False Then
            Me.Size = New Size(My.Settings.iniW, My.Settings.iniH)
        Else
            If Fscbtnc1.maximized = False Then
                Me.WindowState = FormWindowState.Maximized
                Fscbtnc1.maximized = True
            Else
                Me.WindowState = FormWindowState.Normal
                Fscbtnc1.maximized = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The steps run in order inside one Try. Any exception shows the error box and skips every
    ''' step after it, so a failure while opening the device also skips the update check and the use
    ''' counter.
    ''' </summary>
    Private Sub Base_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormTitle.Text = Me.Text
            FIcon.Image = Me.Icon.ToBitmap
            ' The current designer size is written over iniW and iniH on every load, before
            ' anything else resizes the form, so Fscbtnc1 restores that size.
            My.Settings.iniW = Me.Width
            My.Settings.iniH = Me.Height
            ' Only theme values 0 to 3 change the background, and any other value keeps the
            ' designer image.
            If My.Settings.theme = 0 Then
                MCP.BackgroundImage = My.Resources.ISBG
            End If
            If My.Settings.theme = 1 Then
                MCP.BackgroundImage = My.Resources.ISBGR
            End If
            If My.Settings.theme = 2 Then
                MCP.BackgroundImage = My.Resources.ISBGB
            End If
            If My.Settings.theme = 3 Then
                MCP.BackgroundImage = My.Resources.ISBGG

            End If
            LoadDeviceList()
            ' The placeholder is added without being selected, so with no drivers SelectedIndex
            ' stays -1 and that is the value passed on as iDevice.
            If lstDevices.Items.Count > 0 Then
                lstDevices.SelectedIndex = 0
            Else
                lstDevices.Items.Add("No Capture Device")
            End If
            iDevice = lstDevices.SelectedIndex
            OpenPreviewWindow()
            picCapture.SizeMode = PictureBoxSizeMode.StretchImage
            CheckForUpdates()
            CheckTimesUsed()
        Catch ex As Exception
            MsgBox("Fatal error! Please contact us at: contactus@vendor.example.", MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

#Region "API"
    ''' <summary>
    ''' OpenPreviewWindow treats SendMessage's nonzero return as success when it connects the
    ''' driver.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal _
            hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal _
            lParam As Integer) As Integer

    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, _
            ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, _
            ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    Public Declare Function DestroyWindow Lib "user32" (ByVal hndw As Integer) As _
            Boolean

    Public Declare Function capCreateCaptureWindowA Lib "avicap32.dll" _
    (ByVal lpszWindowName As String, ByVal dwStyle As Integer, ByVal x As Integer,
    ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Short,
    ByVal hWndParent As Integer, ByVal nID As Integer) As Integer

    Public Declare Function capGetDriverDescriptionA Lib "avicap32.dll" _
    (ByVal wDriver As Short, ByVal lpszName As String, ByVal cbName As Integer,
    ByVal lpszVer As String, ByVal cbVer As Integer) As Boolean

#End Region

#Region "Constants"
    ''' <summary>
    ''' The capture messages are offsets from WM_USER (&amp;H400), which the capture window reads as
    ''' its own commands.
    ''' </summary>
    Private Const WM_CAP As Short = &H400S
    Private Const WM_CAP_DRIVER_CONNECT As Integer = WM_CAP + 10
    Private Const WM_CAP_DRIVER_DISCONNECT As Integer = WM_CAP + 11
    Private Const WM_CAP_EDIT_COPY As Integer = WM_CAP + 30
    Private Const WM_CAP_SET_PREVIEW As Integer = WM_CAP + 50
    Private Const WM_CAP_SET_PREVIEWRATE As Integer = WM_CAP + 52
    Private Const WM_CAP_SET_SCALE As Integer = WM_CAP + 53
    Private Const WS_CHILD As Integer = &H40000000
    Private Const WS_VISIBLE As Integer = &H10000000
    Private Const SWP_NOMOVE As Short = &H2S
    Private Const SWP_NOSIZE As Short = 1
    Private Const SWP_NOZORDER As Short = &H4S
    Private Const HWND_BOTTOM As Short = 1
#End Region

#Region "Variables"
    ''' <summary>
    ''' iDevice serves both as the capture window's name and as the driver index sent with the
    ''' connect message.
    ''' </summary>
    Private iDevice As Integer = 0
    Private hHwnd As Integer
#End Region


    ''' <summary>
    ''' Asks for driver descriptions from index 0 upward into fixed 100-character buffers and stops
    ''' at the first index that fails. If the indices have a gap, drivers after it are not listed.
    ''' </summary>
    Public Sub LoadDeviceList()
        Dim strName As String = Space(100)
        Dim strVer As String = Space(100)
        Dim bRet As Boolean
        Dim i As Integer
        Do
            bRet = capGetDriverDescriptionA(i, strName, 100, strVer, 100)
            If bRet Then lstDevices.Items.Add(strName.Trim())
            i += 1
        Loop Until bRet = False
    End Sub


    ''' <summary>
    ''' Creates a 640x480 visible child of picCapture and connects the driver. If the connect
    ''' succeeds it turns on scaling, a 66 ms preview interval (about 15 frames per second) and
    ''' preview, then sizes the window to picCapture. If the connect fails, the window is destroyed
    ''' and saving is disabled.
    ''' </summary>
    Public Sub OpenPreviewWindow()
        hHwnd = capCreateCaptureWindowA(CStr(iDevice), WS_VISIBLE Or WS_CHILD, 0, 0, 640, 480, picCapture.Handle.ToInt32, 0)
        If SendMessage(hHwnd, WM_CAP_DRIVER_CONNECT, iDevice, 0) Then
            SendMessage(hHwnd, WM_CAP_SET_SCALE, True, 0)
            SendMessage(hHwnd, WM_CAP_SET_PREVIEWRATE, 66, 0)
            SendMessage(hHwnd, WM_CAP_SET_PREVIEW, True, 0)
            SetWindowPos(hHwnd, HWND_BOTTOM, 0, 0, picCapture.Width, picCapture.Height, SWP_NOMOVE Or SWP_NOZORDER)
            btnSave.Enabled = True
        Else
            DestroyWindow(hHwnd)
            btnSave.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' The driver is disconnected before its window is destroyed, because the disconnect message
    ''' needs the window still to exist.
    ''' </summary>
    Public Sub ClosePreviewWindow()
        SendMessage(hHwnd, WM_CAP_DRIVER_DISCONNECT, iDevice, 0)
        DestroyWindow(hHwnd)
    End Sub

    ''' <summary>
    ''' WM_CAP_EDIT_COPY puts the current frame on the clipboard, and the frame is read back as a
    ''' Bitmap. The preview is then closed so picCapture shows the still image, and the preview
    ''' reopens after the dialog even if it was cancelled. If no bitmap is on the clipboard, nothing
    ''' else happens and the preview keeps running.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SendMessage(hHwnd, WM_CAP_EDIT_COPY, 0, 0)
        Dim oImage As Image
        Dim iData As IDataObject = Clipboard.GetDataObject()
        If iData.GetDataPresent(GetType(System.Drawing.Bitmap)) Then
            oImage = CType(iData.GetData(GetType(System.Drawing.Bitmap)), Image)
            picCapture.Image = oImage
            ClosePreviewWindow()
            btnSave.Enabled = False
            If sfdImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
                oImage.Save(sfdImage.FileName, System.Drawing.Imaging.ImageFormat.Png)
            End If
            iDevice = lstDevices.SelectedIndex
            OpenPreviewWindow()
        End If
    End Sub

    ''' <summary>
    ''' The capture driver is released before MFAN fades the form out.
    ''' </summary>
    Private Sub Base_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ClosePreviewWindow()
        MFAN.FadeOut(Me)
    End Sub

    ''' <summary>
    ''' The preview reopens on the device currently selected in the list, not on the one used
    ''' before.
    ''' </summary>
    Private Sub CustomCheckBox1_IsChecked() Handles CustomCheckBox1.IsChecked
        iDevice = lstDevices.SelectedIndex
        OpenPreviewWindow()
    End Sub

    Private Sub CustomCheckBox1_IsNotChecked() Handles CustomCheckBox1.IsNotChecked
        ClosePreviewWindow()
        btnSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Deletes any old version file, downloads a fresh one from versionUrl, and compares its whole
    ''' text with the assembly version. Any difference, including extra whitespace, counts as an
    ''' update. If Setup.exe exists beside the executable, the check ends silently. A failed
    ''' download or read is caught here, so it never reaches Base_Load's handler.
    ''' </summary>
    Sub CheckForUpdates()
        Dim version As String = Application.StartupPath & "/versionTrial.txt"
        Dim versionText As String
        Dim setupFile As String = Application.StartupPath & "/Setup.exe"

        versionText = My.Application.Info.Version.ToString

        If My.Computer.FileSystem.FileExists(version) Then
            My.Computer.FileSystem.DeleteFile(version)
        End If
        Try
            My.Computer.Network.DownloadFile(My.Settings.versionUrl, version)

            Dim NewVersion As String
            NewVersion = My.Computer.FileSystem.ReadAllText(version)

            If versionText <> NewVersion Then
                If My.Computer.FileSystem.FileExists(setupFile) Then
                    Exit Sub
                Else
                    MsgBox("Update Available", MsgBoxStyle.OkOnly, "Update Software")
                    AutoUpdate.ShowDialog()
                End If
            End If
        Catch ex As Exception
            MsgBox("No version info has been found")
        End Try
    End Sub
    ''' <summary>
    ''' The counter only goes up when it is below 30, so it never passes 30. For example, a value of
    ''' 14 becomes 15 with no message, and on the next load the warning shows and the value becomes
    ''' 16. From 30 on, the preview is closed, saving is hidden and BuyNow is shown.
    ''' </summary>
    Sub CheckTimesUsed()
        Try
            If My.Settings.timesUsed = 15 Then
                MsgBox("You have 15 uses left!", MsgBoxStyle.OkOnly, "Trial Version")
            End If

            If My.Settings.timesUsed >= 30 Then
                MsgBox("Your Trial Period Has Ended!", MsgBoxStyle.OkOnly, "Trial Version")
                ClosePreviewWindow()
                btnSave.Enabled = False
                btnSave.Visible = False
                BuyNow.Show()
            Else
                My.Settings.timesUsed += 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Application.Exit()
        End Try
    End Sub

End Class
