' Stand-in for the update server that the program's version and setup addresses name (the settings
' versionUrl and setupUrl). It serves, on 127.0.0.1 and the port given at its start, the files of the
' folder given at its start: a path's last part names the file (/insight/versionTrial.txt serves
' versionTrial.txt) and download.php?file=NAME serves NAME. What is not there gets 404.
Imports System.IO
Imports System.Net

Public Module UpdateServer

    Public Sub Main(ByVal args As String())
        If args.Length <> 2 Then
            Console.WriteLine("Usage: UpdateServer.exe FOLDER PORT")
            Return
        End If
        Start(args(0), CInt(args(1)))
        Console.WriteLine("Serving " & args(0) & " on http://127.0.0.1:" & args(1) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Function Start(ByVal Folder As String, ByVal Port As Integer) As HttpListener
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        Dim Serving As New Threading.Thread(Sub() Serve(Listener, Folder)) With {.IsBackground = True}
        Serving.Start()
        Return Listener
    End Function

    Private Sub Serve(ByVal Listener As HttpListener, ByVal Folder As String)
        Do
            Dim Context As HttpListenerContext
            Try
                Context = Listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim Name As String = If(Context.Request.QueryString("file"), Context.Request.Url.Segments.Last())
            Dim File As String = Path.Combine(Folder, Path.GetFileName(Name))
            If IO.File.Exists(File) Then
                Dim Data As Byte() = IO.File.ReadAllBytes(File)
                Context.Response.ContentLength64 = Data.Length
                Context.Response.OutputStream.Write(Data, 0, Data.Length)
            Else
                Context.Response.StatusCode = 404
            End If
            Context.Response.Close()
        Loop
    End Sub

End Module
