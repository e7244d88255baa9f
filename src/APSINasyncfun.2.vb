' Wraps instrument socket operations as APSINAsyncFun subclasses. In each, AsyncSub runs the
' blocking exchange through APSINcomm.COMobj on Caller.sock_id and stores a ViStatus in Result,
' and CallbSub passes Result, plus any reply text, to a delegate through Caller.Parent.Invoke.
' Constructors only encode command text into bytes with Environment.NewLine appended and preset
' Result, so both subs need Caller assigned. Result and, for reading classes, rcvBuf carry state
' from AsyncSub to CallbSub, so CallbSub reports meaningful data only after AsyncSub has run. In
' most classes a timeout invokes Caller.RaiseTimeoutSync at once and ends AsyncSub early, leaving
' the timeout status in Result for the callback.
Imports System.Threading
Imports System.IO


''' <summary>
''' Sends one command line and reads one reply line, then gives the callback the status and the
''' trimmed reply text.
''' </summary>
Public Class APQUERY  ' define all the functions as Classes that are derived from the APSINAsyncFun
    Inherits APSINAsyncFun

    Public sndBuf() As Byte = {0}
    Private retCount As Integer
    ''' <summary>
    ''' Starts as one byte. AsyncSub grows it to 1024 for the read and then shrinks it to the
    ''' received count, so CallbSub decodes only bytes that actually arrived.
    ''' </summary>
    Private rcvBuf() As Byte = {0}
    Private queryStr As String
    Private Callback As CallbackDel

    Sub New(ByVal sndStr As String, ByVal callback As CallbackDel)
        MyType = APSINAsyncFunTypes.QUERY
        queryStr = sndStr
        ' Encoded with the system default code page, and CallbSub decodes with the same page, so
        ' sent and received text use one encoding.
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr + System.Environment.NewLine)
        Me.Callback = callback
        ' Preset to an error status so that a callback run before AsyncSub stores a status reports
        ' failure rather than success.
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        ' A write timeout skips the read, so rcvBuf keeps its initial single byte.
        Result = APSINcomm.COMobj.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            queryStr += " "
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If

        ' A reply can fill at most 1024 bytes per call; retCount receives how many were written.
        Array.Resize(rcvBuf, 1024)
        Result = APSINcomm.COMobj.apsin_sock_gets(Caller.sock_id, rcvBuf, rcvBuf.Length, retCount)
        ' Here a lost connection is treated like a timeout, while the write step reacts only to a
        ' timeout.
        If Result = ViStatus.VI_ERROR_TMO Or Result = ViStatus.VI_ERROR_CONN_LOST Then
            queryStr += " "
            ' Emptying the buffer makes CallbSub pass an empty string instead of 1024 bytes of
            ' padding.
            Array.Resize(rcvBuf, 0)
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        ' For example, a 9-byte reply including its line ending leaves retCount at 9 and a 9-byte
        ' buffer, and the Trim in CallbSub then removes the line ending.
        Array.Resize(rcvBuf, retCount)
    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Try
                ' Any exception from Invoke or from the handler is caught and dropped, so none
                ' leaves CallbSub.
                Caller.Parent.Invoke(Me.Callback, New Object() {Me.Result, System.Text.Encoding.Default.GetString(rcvBuf).Trim()})
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Has CallbackDel's signature, so it can be passed as a callback that ignores the reply.
    ''' </summary>
    Public Shared Sub DiscResp(ByVal result As ViStatus, ByVal rcvStr As String)

    End Sub
    Public Delegate Sub CallbackDel(ByVal result As ViStatus, ByVal rcvStr As String)
End Class
Public Class APWRITE
    Inherits APSINAsyncFun

    Public sndBuf() As Byte = {0}
    ''' <summary>
    ''' Set to ReplaceID.NONE when the constructor's optional argument is omitted.
    ''' </summary>
    Public MyRid As ReplaceID
    Private retCount As Integer
    Private Callback As CallbackDel
    Private CommandStr As String
    Sub New(ByVal sndStr As String, ByVal callback As CallbackDel, Optional ByVal rid As ReplaceID = ReplaceID.NONE)
        MyType = APSINAsyncFunTypes.WRITE
        MyRid = rid
        CommandStr = sndStr
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr + System.Environment.NewLine)
        Me.Callback = callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        ' Only a timeout triggers RaiseTimeoutSync. Any other failure status stays in Result for
        ' the callback.
        Result = APSINcomm.COMobj.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            CommandStr += " "
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If

    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            ' The delegate takes only the status, so the argument array has one element.
            Caller.Parent.Invoke(Me.Callback, New Object() {Me.Result})
        End If
    End Sub
    REM not to be used - only for compatibility with generic APSINAsyncFun class
    Public Shared Sub DiscResp(ByVal result As ViStatus, ByVal rcvStr As String)

    End Sub
    Public Delegate Sub CallbackDel(ByVal result As ViStatus)

End Class
''' <summary>
''' Collects one reply line without sending a command first.
''' </summary>
Public Class APREAD
    Inherits APSINAsyncFun

    Private rcvBuf() As Byte = {0}
    Private retCount As Integer
    Private Callback As CallbackDel
    Sub New(ByVal callback As CallbackDel)
        MyType = APSINAsyncFunTypes.READ
        Me.Callback = callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Array.Resize(rcvBuf, 1024)
        ' The status is not checked before the resize, so the buffer is cut to retCount whatever
        ' Result holds, and the status goes straight to the callback.
        Result = APSINcomm.COMobj.apsin_sock_gets(Caller.sock_id, rcvBuf, rcvBuf.Length, retCount)
        Array.Resize(rcvBuf, retCount)
    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Try
                Caller.Parent.Invoke(Me.Callback, New Object() {Me.Result, System.Text.Encoding.Default.GetString(rcvBuf).Trim()})
            Catch ex As Exception

            End Try

        End If
    End Sub
    REM not to be used - only for compatibility with generic APSINAsyncFun class
    Public Shared Sub DiscResp(ByVal result As ViStatus, ByVal rcvStr As String)

    End Sub

    Public Delegate Sub CallbackDel(ByVal result As ViStatus, ByVal rcvStr As String)
End Class
''' <summary>
''' Sends a command, transfers the file named by Path with apsin_sock_putfile, and then sends
''' syst:err:all? and returns that reply as text.
''' </summary>
Public Class WRITEFILETOFILE
    Inherits APSINAsyncFun

    Dim sndBuf() As Byte = {0}
    Dim Path() As Byte = {0}
    Dim p_obj As Progress
    Dim name() As Byte = {0}
    Dim retCount As Integer
    Dim rcvBuf() As Byte = {0}
    Dim Callback As CallbackDel

    Sub New(ByVal sndStr As String, ByVal Path As String, ByVal p_obj As Progress, ByVal Callback As CallbackDel)
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr + System.Environment.NewLine)
        ' Appending vbNullChar makes the byte array a null-terminated string.
        Me.Path = System.Text.Encoding.Default.GetBytes(Path & vbNullChar)
        Me.p_obj = p_obj
        Me.Callback = Callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Result = APSINcomm.COMobj.apsin_sock_puts(Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If

        Result = APSINcomm.COMobj.apsin_sock_putfile(Caller.sock_id, Me.Path, Me.p_obj.f)
        If Result = ViStatus.VI_ERROR_TMO Then
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        ' A failure other than a timeout also stops here without RaiseTimeoutSync. rcvBuf still
        ' holds its single initial zero byte, so the callback gets a one-character string.
        If Result <> ViStatus.VI_SUCCESS Then Exit Sub

        ' sndBuf is reused for the follow-up query and overwrites the original command bytes.
        sndBuf = System.Text.Encoding.Default.GetBytes("syst:err:all?" + System.Environment.NewLine)
        Array.Resize(rcvBuf, 1024)
        Result = APSINcomm.COMobj.apsin_sock_puts(Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If

        Result = APSINcomm.COMobj.apsin_sock_gets(Caller.sock_id, rcvBuf, rcvBuf.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        ' Unlike APQUERY, CallbSub does not Trim this text, so the reply's line ending reaches the
        ' callback.
        Array.Resize(rcvBuf, retCount)

    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Caller.Parent.Invoke(Me.Callback, New Object() {Me.Result, System.Text.Encoding.Default.GetString(rcvBuf)})
        End If
    End Sub


    Public Delegate Sub CallbackDel(ByVal result As ViStatus, rcvStr As String)

End Class
''' <summary>
''' Sends a command, then receives a file for Path through apsin_sock_getfile. The callback gets
''' only the status.
''' </summary>
Public Class READFILETOFILE
    Inherits APSINAsyncFun

    Dim sndBuf() As Byte = {0}
    Dim Path() As Byte = {0}
    Dim p_obj As Progress
    Dim retCount As Integer
    Dim Callback As CallbackDel

    Sub New(ByVal sndStr As String, ByVal Path As String, ByVal p_obj As Progress, ByVal Callback As CallbackDel)
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr + System.Environment.NewLine)
        Me.Path = System.Text.Encoding.Default.GetBytes(Path & vbNullChar)
        Me.p_obj = p_obj
        Me.Callback = Callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Result = APSINcomm.COMobj.apsin_sock_puts(Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If

        ' p_obj.Bytes and p_obj.Lines are handed to apsin_sock_getfile together with the
        ' null-terminated Path.
        Result = APSINcomm.COMobj.apsin_sock_getfile(Caller.sock_id, Me.Path, Me.p_obj.Bytes, Me.p_obj.Lines)
        If Result = ViStatus.VI_ERROR_TMO Then
            ' A message box is shown before RaiseTimeoutSync. Because this is the last step, no
            ' Exit Sub follows.
            MsgBox("Timeout in sock_getfile()")
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
        End If
    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Caller.Parent.Invoke(Me.Callback, New Object() {Me.Result})
        End If
    End Sub


    Public Delegate Sub CallbackDel(ByVal result As ViStatus)

End Class
''' <summary>
''' Sends a command line and, only when that write succeeds, sends the named file through
''' send_binary.
''' </summary>
Public Class APWRITEBD
    Inherits APSINAsyncFun

    Public command() As Byte = {0}
    Public filename As String
    Private retCount As Integer
    Private Callback As CallbackDel
    Sub New(ByVal command As String, ByVal callback As CallbackDel, ByVal filename As String)
        MyType = APSINAsyncFunTypes.OTHERS
        Me.command = System.Text.Encoding.Default.GetBytes(command + System.Environment.NewLine)
        Me.filename = filename
        Me.Callback = callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()

        Result = APSINcomm.COMobj.apsin_sock_puts(Caller.sock_id, command, command.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then

            ' The message includes the decoded command bytes, so it shows which command timed out.
            MsgBox("async caller error_tmo, command: " + System.Text.Encoding.Default.GetString(command))
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub

        End If
        ' Any non-success status other than a timeout skips send_binary and stays in Result.
        If (Result = ViStatus.VI_SUCCESS) Then
            Result = APSINcomm.COMobj.send_binary(Caller.sock_id, filename)
        End If
        ' This second check catches a timeout from send_binary, which shows no message box.
        If Result = ViStatus.VI_ERROR_TMO Then
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If
    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Caller.Parent.Invoke(Me.Callback, New Object() {Me.Result})
        End If
    End Sub
    REM not to be used - only for compatibility with generic APSINAsyncFun class
    Public Shared Sub DiscResp(ByVal result As ViStatus, ByVal rcvStr As String)

    End Sub

    Public Delegate Sub CallbackDel(ByVal result As ViStatus)
End Class
''' <summary>
''' Sends three clearing steps in a fixed order. Each runs only after the one before succeeded, and
''' a timeout shows a message box with the command text.
''' </summary>
Public Class APRESTOREDEFAULTS
    Inherits APSINAsyncFun

    Public command() As Byte = {0}
    Public filename As String
    Private retCount As Integer
    Private Callback As CallbackDel
    Sub New(ByVal callback As CallbackDel)
        MyType = APSINAsyncFunTypes.OTHERS
        Me.Callback = callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        ' Declared as Object, so += concatenates late-bound strings across the loop.
        Dim cmdStr As Object = ""
        ' All 1000 commands, SDS0 to SDS999, go out in one write. With a two-byte newline the
        ' buffer holds 3000 prefix bytes, 2890 digit bytes (10×1 + 90×2 + 900×3) and 2000 newline
        ' bytes, 7890 bytes in all.
        For i As Integer = 0 To 999
            cmdStr += "SDS" + i.ToString(System.Globalization.CultureInfo.InvariantCulture) + System.Environment.NewLine
        Next
        command = System.Text.Encoding.Default.GetBytes(cmdStr)
        Result = APSINcomm.COMobj.apsin_sock_puts(Caller.sock_id, command, command.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            MsgBox("Failed to clear device settings memories" + System.Text.Encoding.Default.GetString(command))
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        If Result <> ViStatus.VI_SUCCESS Then Exit Sub
        ' cmdStr and command are reused for each later step, replacing the large buffer.
        cmdStr = "MEM:FILE:LIST:DEL ALL"
        command = System.Text.Encoding.Default.GetBytes(cmdStr + System.Environment.NewLine)
        Result = APSINcomm.COMobj.apsin_sock_puts(Caller.sock_id, command, command.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            MsgBox("Failed to to delete all sweep list files" + System.Text.Encoding.Default.GetString(command))
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        If Result <> ViStatus.VI_SUCCESS Then Exit Sub
        cmdStr = "MEM:FILE:CORR:FLAT:DEL ALL"
        command = System.Text.Encoding.Default.GetBytes(cmdStr + System.Environment.NewLine)
        ' Any failed command stops this sequence, and its status stays in Result, so the
        ' callback sees the status of the first failure or of the last command sent.
        Result = APSINcomm.COMobj.apsin_sock_puts(Caller.sock_id, command, command.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            MsgBox("Failed to delete all flatness correction files" + System.Text.Encoding.Default.GetString(command))
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If

    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Caller.Parent.Invoke(Me.Callback, New Object() {Me.Result})
        End If
    End Sub
    REM not to be used - only for compatibility with generic APSINAsyncFun class
    Public Shared Sub DiscResp(ByVal result As ViStatus, ByVal rcvStr As String)

    End Sub

    Public Delegate Sub CallbackDel(ByVal result As ViStatus)
End Class
''' <summary>
''' Mirrors APWRITEBD: sends a command line and, only on success, calls get_binary with filename. A
''' timeout in either step raises RaiseTimeoutSync.
''' </summary>
Public Class APREADBD
    Inherits APSINAsyncFun

    Public command() As Byte = {0}
    Public filename As String
    Private retCount As Integer

    Private Callback As CallbackDel
    Sub New(ByVal command As String, ByVal callback As CallbackDel, ByVal filename As String)
        MyType = APSINAsyncFunTypes.OTHERS
        Me.command = System.Text.Encoding.Default.GetBytes(command + System.Environment.NewLine)
        Me.filename = filename
        Me.Callback = callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Result = APSINcomm.COMobj.apsin_sock_puts(Caller.sock_id, command, command.Length, retCount)
        If Result = ViStatus.VI_ERROR_TMO Then
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        ' A failure other than a timeout skips get_binary and is passed to the callback unchanged.
        If (Result = ViStatus.VI_SUCCESS) Then
            Result = APSINcomm.COMobj.get_binary(Caller.sock_id, filename)
        End If
        If Result = ViStatus.VI_ERROR_TMO Then
            Caller.Parent.Invoke(Caller.RaiseTimeoutSync)
            Exit Sub
        End If

    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Caller.Parent.Invoke(Me.Callback, New Object() {Me.Result})
        End If
    End Sub
    REM not to be used - only for compatibility with generic APSINAsyncFun class
    Public Shared Sub DiscResp(ByVal result As ViStatus, ByVal rcvStr As String)

    End Sub


    Public Delegate Sub CallbackDel(ByVal result As ViStatus)
End Class
''' <summary>
''' Applies a timeout in milliseconds to Caller's socket. The callback takes no arguments, so it
''' signals only that the step ran.
''' </summary>
Public Class APSETTMO
    Inherits APSINAsyncFun

    Private tmoMs As Integer
    Private Callback As CallbackDel
    Sub New(ByVal tmoMs As Integer, Optional ByVal callback As CallbackDel = Nothing)
        Me.Callback = callback
        MyType = APSINAsyncFunTypes.OTHERS
        Me.tmoMs = tmoMs
        ' Preset to success because AsyncSub never assigns Result. Whatever set_timeout_ms returns
        ' is not kept.
        Me.Result = ViStatus.VI_SUCCESS
    End Sub

    Public Overrides Sub AsyncSub()
        APSINcomm.COMobj.set_timeout_ms(Caller.sock_id, tmoMs)
    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Try
                ' No argument array is passed because the delegate is parameterless. Exceptions
                ' are dropped as in APQUERY.
                Caller.Parent.Invoke(Me.Callback)
            Catch ex As Exception

            End Try

        End If
    End Sub


    Public Delegate Sub CallbackDel()

End Class
''' <summary>
''' AsyncSub is empty and Result is never set here, so the class only delivers a parameterless
''' callback when CallbSub runs.
''' </summary>
Public Class APWAITFORDONE
    Inherits APSINAsyncFun

    Private Callback As CallbackDel
    Sub New(ByVal callback As CallbackDel)
        MyType = APSINAsyncFunTypes.OTHERS
        Me.Callback = callback
    End Sub
    Public Overrides Sub AsyncSub()
    End Sub
    Public Overrides Sub CallbSub()
        If Me.Callback IsNot Nothing Then
            Try
                Caller.Parent.Invoke(Me.Callback)
            Catch ex As Exception

            End Try

        End If
    End Sub

    Public Delegate Sub CallbackDel()
End Class
