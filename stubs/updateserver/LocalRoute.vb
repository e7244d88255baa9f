' Request creator that the program's configuration (system.net/webRequestModules) registers for the
' prefix https://updates.signal-tools.example/ : it sends such requests, same path, as plain HTTP to
' the update-server stand-in on 127.0.0.1 (port from the environment variable ELBENO_UPDATE_PORT,
' default 8086). Nothing leaves this machine and no certificate is needed.
Imports System.Net

Public Class LocalRoute
    Implements IWebRequestCreate

    Public Function Create(ByVal uri As Uri) As WebRequest Implements IWebRequestCreate.Create
        Dim port = Environment.GetEnvironmentVariable("ELBENO_UPDATE_PORT")
        If String.IsNullOrEmpty(port) Then port = Server.DefaultPort.ToString()
        Return WebRequest.Create("http://127.0.0.1:" & CInt(port) & uri.PathAndQuery)
    End Function
End Class
