Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports App = InSight_for_Windows_.My

''' <summary>
''' What the program's tests share: starting it as its users do, answering its boxes, the update
''' stand-in and the stand-in camera list.
''' </summary>
Public Module Program

    ''' <summary>
    ''' Starts the program through My.Application, runs Steps on the main window once it is shown,
    ''' closes it with its close button unless it has ended, and returns when the program ends.
    ''' </summary>
    Public Sub Start(Optional ByVal Steps As Action(Of Base) = Nothing)
        Dim Main As Base = App.MyProject.Forms.Base
        Dim Failure As Exception = Nothing
        AddHandler Main.Shown, Sub()
                                   Try
                                       If Steps IsNot Nothing Then Steps(Main)
                                       If Not Main.IsDisposed Then Raise(Main.Cls1, "OnClick")
                                   Catch ex As Exception
                                       Failure = ex
                                       Application.Exit()
                                   End Try
                               End Sub
        App.MyProject.Application.Run(New String() {})
        Application.DoEvents()
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>Calls a control's protected On... method, as the mouse would.</summary>
    Public Sub Raise(ByVal Target As Control, ByVal Name As String, Optional ByVal e As EventArgs = Nothing)
        If e Is Nothing Then e = If(Name.StartsWith("OnMouse"), New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0), EventArgs.Empty)
        Target.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(Target, New Object() {e})
    End Sub

    ''' <summary>A window's part by its name, for what the four windows have alike.</summary>
    Public Function Part(ByVal Window As Form, ByVal Name As String) As Control
        Return CType(Window.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Window), Control)
    End Function

    Public Function Pixel(ByVal Image As Image) As Integer
        Return CType(Image, Bitmap).GetPixel(0, 0).ToArgb()
    End Function

    Public ReadOnly Property CurrentVersion As String
        Get
            Return App.Application.Info.Version.ToString
        End Get
    End Property

    ''' <summary>
    ''' Starts the update stand-in on a folder that holds Version as versionTrial.txt and a managed
    ''' program as InSightTrial.exe, and points the program's update settings at it.
    ''' </summary>
    Public Function Serve(ByVal Version As String) As HttpListener
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "versionTrial.txt"), Version)
        File.Copy(GetType(UpdateServer.UpdateServer).Assembly.Location, Path.Combine(Folder, "InSightTrial.exe"))
        Dim Port As Integer = FreePort()
        App.Settings("versionUrl") = "http://127.0.0.1:" & Port & "/insight/versionTrial.txt"
        App.Settings("setupUrl") = "http://127.0.0.1:" & Port & "/download/download.php?file=InSightTrial.exe"
        Return UpdateServer.UpdateServer.Start(Folder, Port)
    End Function

    ''' <summary>Points the update settings at a port where nothing answers.</summary>
    Public Sub ServeNothing()
        App.Settings("versionUrl") = "http://127.0.0.1:" & FreePort() & "/insight/versionTrial.txt"
    End Sub

    Private Function FreePort() As Integer
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        FreePort = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
    End Function

    <DllImport("libc")>
    Private Function setenv(ByVal name As String, ByVal value As String, ByVal overwrite As Integer) As Integer
    End Function

    ''' <summary>Sets an environment variable for this process and what it starts, empty included.</summary>
    Public Sub SetEnvironment(ByVal Name As String, ByVal Value As String)
        setenv(Name, Value, 1)
    End Sub

End Module

''' <summary>
''' Answers each message box and dialog that opens on this thread while it lives, the innermost first:
''' notes a box's text, or hands a dialog to Answer (which notes its title unless set), then closes it.
''' </summary>
Public Class Boxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public Answer As Action(Of Form)
    Private ReadOnly Seen As New HashSet(Of Form)
    Private WithEvents Clock As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        Dim Open As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
        If Open Is Nothing OrElse Not Seen.Add(Open) Then Return
        Dim Text As FieldInfo = Open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Text IsNot Nothing Then
            Texts.Add(CStr(Text.GetValue(Open)))
        ElseIf Answer IsNot Nothing Then
            Answer(Open)
        Else
            Texts.Add(Open.Text)
        End If
        If Not Open.IsDisposed Then Open.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class
