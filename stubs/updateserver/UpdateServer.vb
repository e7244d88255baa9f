' Stand-in for the update server of the GUI: a small HTTP server on 127.0.0.1 that serves the update
' list (updates.auff beside this program) at /latest_updates/updates.auff and the files of the folder
' "files" beside it at /files/<name>. Every request path is kept in Requests.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class Server
    Public Const DefaultPort As Integer = 8086
    Private ReadOnly listener As TcpListener
    Private ReadOnly root As String
    Private ReadOnly log As New List(Of String)

    ''' <summary>Port 0 takes a free port; root is the folder holding updates.auff and files/.</summary>
    Public Sub New(ByVal port As Integer, Optional ByVal root As String = Nothing)
        Me.root = If(root, Path.GetDirectoryName(GetType(Server).Assembly.Location))
        listener = New TcpListener(IPAddress.Loopback, port)
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public ReadOnly Property Requests As List(Of String)
        Get
            SyncLock log
                Return New List(Of String)(log)
            End SyncLock
        End Get
    End Property

    Public Sub Start()
        listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    Private Sub AcceptLoop()
        Do
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch
                Return
            End Try
            Dim t As New Thread(Sub() Serve(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine = reader.ReadLine()
            Do
                Dim header = reader.ReadLine()
                If String.IsNullOrEmpty(header) Then Exit Do
            Loop
            If requestLine Is Nothing Then Return
            Dim parts = requestLine.Split(" "c)
            Dim urlPath = If(parts.Length > 1, Uri.UnescapeDataString(parts(1).Split("?"c)(0)), "/")
            Dim body As Byte() = Nothing
            If urlPath = "/latest_updates/updates.auff" Then
                body = File.ReadAllBytes(Path.Combine(root, "updates.auff"))
            ElseIf urlPath.StartsWith("/files/") Then
                Dim name = Path.GetFileName(urlPath)
                Dim file = Path.Combine(root, "files", name)
                If name <> "" AndAlso IO.File.Exists(file) Then body = IO.File.ReadAllBytes(file)
            End If
            Dim status = If(body Is Nothing, "404 Not Found", "200 OK")
            If body Is Nothing Then body = Encoding.ASCII.GetBytes("not found")
            Dim head = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf &
                                               "Content-Type: application/octet-stream" & vbCrLf &
                                               "Content-Length: " & body.Length & vbCrLf &
                                               "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(body, 0, body.Length)
            stream.Flush()
            SyncLock log
                log.Add(urlPath)
            End SyncLock
        End Using
    End Sub
End Class

Module Program
    ''' <summary>updateserver.exe [port] — serves until Enter is pressed or the process ends.</summary>
    Sub Main(ByVal args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), Server.DefaultPort)
        Dim s As New Server(port)
        s.Start()
        Console.WriteLine("update server stand-in on http://127.0.0.1:" & s.Port & "/")
        If Console.IsInputRedirected Then
            Thread.Sleep(Timeout.Infinite)
        Else
            Console.ReadLine()
        End If
        s.Stop()
    End Sub
End Module
