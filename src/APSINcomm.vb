Option Explicit On
Imports System.Threading

''' <summary>
''' Runs device jobs one at a time on a single background thread. AJob queues each job under a lock
''' on this instance and wakes the thread with Interrupt. ThreadSub runs each job's AsyncSub and
''' then its CallbSub in queue order. close cancels pending jobs and restarts the thread.
''' </summary>
Public Class APSINcomm

    ''' <summary>
    ''' These are the negative codes AJob returns; open also compares the socket id from
    ''' open_connection against them.
    ''' </summary>
    Public Const ERROR_THREAD_NOT_STARTED As Integer = -1
    Public Const ERROR_CMD_QUEUE_FULL As Integer = -2
    Public Const ERROR_CONNECTION_CLOSED As Integer = -3
    Public Const ERROR_INVALID_PARENT_HANDLE As Integer = -4
    Public Const SUCCESS As Integer = 0

    Public LANcmd As DelLANcmd

    ''' <summary>
    ''' AJob sets this under the lock before waking the comm thread. ThreadSub clears it only while
    ''' holding the lock with an empty queue, so the thread cannot go to sleep between AJob's
    ''' enqueue and its wake-up check.
    ''' </summary>
    Public Busy As Boolean = False
    ''' <summary>
    ''' A value of -1 means no connection. open leaves it at -1 on every failure, and close resets
    ''' it before cancelling jobs; ThreadSub then skips AsyncSub for jobs that need a connection.
    ''' </summary>
    Public sock_id As Integer = -1

    Public ConnectedIP As String = ""


    Delegate Sub DelJobQueueCompleted()
    ''' <summary>
    ''' This callback is one-shot: ThreadSub runs it on Parent's thread the next time the thread
    ''' becomes idle and then clears it, so it has to be set again for each batch.
    ''' </summary>
    Public JobQueueCompletedCb As DelJobQueueCompleted
    ''' <summary>
    ''' True while close is cancelling jobs; during that time AJob rejects every new job, whether or
    ''' not it is NoConn.
    ''' </summary>
    Private CleaningUp As Boolean

    'Queue mit allen Jobs
    Private Const JobQueueCapacity As Integer = 200
    ''' <summary>
    ''' Makes the overflow message appear only once per run of rejected jobs; the next successful
    ''' enqueue clears it again.
    ''' </summary>
    Private JobQueueOverflow As Boolean
    ''' <summary>
    ''' A non-generic queue of APSINAsyncFun jobs. AJob, ThreadSub and DebugUpdate touch it only
    ''' while holding the Monitor lock on this instance, and close drains it after the comm thread
    ''' has ended. The constructor argument is only an initial size; AJob enforces the 200 limit.
    ''' </summary>
    Private JobQueue As New Queue(JobQueueCapacity)
    ''' <summary>
    ''' The job ThreadSub has dequeued and not yet finished; close reports it as lost because the
    ''' abort may have stopped it midway.
    ''' </summary>
    Private JobCur As APSINAsyncFun
    Private thComm As Threading.Thread

    ''' <summary>
    ''' AJob refuses work until this control has a window handle, and ThreadSub uses the control to
    ''' run JobQueueCompletedCb on the control's thread.
    ''' </summary>
    Public Parent As Control
    Private CommdebugWindow As commdebug = Nothing
    Private WithEvents debugtimer As Windows.Forms.Timer
    Private doCommdebug As Boolean = False

    Private firstmsg As Boolean

    ''' <summary>
    ''' Shared by every instance: open points COMobj at this object, so all instances talk through
    ''' the same interface object.
    ''' </summary>
    Public Shared ALLCOMobj As New allCom
    Public Shared COMobj As comInterface

    Public Event evInvalidCommand()

    Public Event evTimeout()

    Public Event evFWupd()

    Private Delegate Sub DebugUpdateMonitoredDel()

    ''' <summary>
    ''' The comm thread starts right away, marks itself idle and sleeps until AJob interrupts it.
    ''' </summary>
    Public Sub New(ByVal Parent As Control)
        Me.Parent = Parent

        JobCur = Nothing
        thComm = New Threading.Thread(AddressOf ThreadSub)
        thComm.IsBackground = True
        thComm.Priority = Threading.ThreadPriority.Normal
        thComm.Start()
        CleaningUp = False
        Busy = False
        JobQueueOverflow = False
        ALLCOMobj.change_status_code(True)
    End Sub

    Public Sub Dispose()
        EndCommThread()
    End Sub

    Private Sub EndCommThread()
        ' Abort raises ThreadAbortException inside ThreadSub, and ThreadSub's handlers turn that
        ' into the end of both of its loops.
        thComm.Abort()
        ' The comm thread may wait in Invoke for this thread to run a callback, so the window's
        ' messages are handled until it has ended; under Mono a sleeping thread takes the abort
        ' only once it is woken.
        Do Until thComm.Join(10)
            Application.DoEvents()
            thComm.Interrupt()
        Loop
    End Sub

    Public Delegate Function DelLANcmd( _
        ByVal sock_id As Integer, _
        ByVal s_value As String, _
        ByVal s_value2 As String, _
        ByVal length As Integer, _
        ByVal device As Integer, _
        ByVal identifier As Integer, _
        ByVal flag As Integer) As Integer

    ''' <summary>
    ''' Sends one command and reads one reply directly on the socket, on the caller's thread and
    ''' without the job queue. A timeout on the send, or a timeout or lost connection on the read,
    ''' raises evTimeout synchronously. The reply is decoded with the system default code page, then
    ''' stripped of trailing NUL padding and surrounding whitespace. The return value is the read
    ''' status converted with CStr.
    ''' </summary>
    Public Function synchronousQuery(ByVal scpi_cmd As String, ByRef queryAnswer As String) As String

        Dim ret As ViStatus
        ret = ViStatus.VI_ERROR_SYSTEM_ERROR
        Dim send_b(0) As Byte
        ' A newline terminates the command; the encoded array replaces send_b, so its declared
        ' size does not matter.
        send_b = Text.Encoding.Default.GetBytes(scpi_cmd + Environment.NewLine) 'Type_conversion
        Dim sendtime As Integer
        Dim recv_b(0) As Byte


        ret = COMobj.apsin_sock_puts(sock_id, send_b, send_b.Length, sendtime)
        If ret = ViStatus.VI_ERROR_TMO Then
            Me.RaiseTimeoutSync.Invoke()
        End If


        ' At most 1024 bytes of reply are read by this call.
        Array.Resize(recv_b, 1024 * 1)
        ret = COMobj.apsin_sock_gets(sock_id, recv_b, recv_b.Length, sendtime)


        If ret = ViStatus.VI_ERROR_TMO Or ret = ViStatus.VI_ERROR_CONN_LOST Then
            Me.RaiseTimeoutSync.Invoke()

        End If

        queryAnswer = Text.Encoding.Default.GetString(recv_b).TrimEnd(Chr(0)).Trim()
        Return CStr(ret)
    End Function

    ''' <summary>
    ''' Points COMobj at the shared interface and opens a connection. Every negative id returns
    ''' VI_ERROR_TMO and leaves sock_id at -1, so connected() stays False. The
    ''' ERROR_THREAD_NOT_STARTED branch needs no reset because that code already equals -1.
    ''' </summary>
    Public Function open(ByVal IP As String, ByVal mode As Integer, Optional ByVal port As Integer = 18) As ViStatus
        COMobj = Nothing
        COMobj = ALLCOMobj
        firstmsg = True
        sock_id = COMobj.open_connection(IP, IP.Length, port, 1, mode)

        If sock_id = ERROR_CONNECTION_CLOSED Then
            sock_id = -1
            MsgBox("USB connection ERROR!")
            Return ViStatus.VI_ERROR_TMO

        ElseIf sock_id = ERROR_INVALID_PARENT_HANDLE Then
            sock_id = -1
            MsgBox("GPIB connection ERROR!")
            Return ViStatus.VI_ERROR_TMO

        ElseIf sock_id = ERROR_THREAD_NOT_STARTED Then
            MsgBox("Device already connected to an other" + Environment.NewLine + "instance or Device cannot be reached!")
            Return ViStatus.VI_ERROR_TMO
        ElseIf sock_id < 0 Then
            sock_id = -1
            Return ViStatus.VI_ERROR_TMO
        End If

        Me.ConnectedIP = IP

        Return ViStatus.VI_SUCCESS
    End Function

    ''' <summary>
    ''' Cancels everything before closing the socket. It ends the comm thread, then gives the
    ''' interrupted job and each queued job VI_ERROR_CONN_LOST and runs their callbacks here on the
    ''' caller's thread. Finally it starts a fresh comm thread so the instance can be opened again.
    ''' A nonzero result from close_connection counts as failure, and a call made during the cleanup
    ''' returns success at once.
    ''' </summary>
    Public Function close(ByVal mode As Integer) As ViStatus

        If Me.CleaningUp Then Return ViStatus.VI_SUCCESS

        Dim local_sock_id As Integer = sock_id
        ' Cleared first so that, from here on, ThreadSub and connected() treat the connection as
        ' gone.
        sock_id = -1

        Me.ConnectedIP = ""

        Me.CleaningUp = True
        EndCommThread()
        'Alle Jobs canceln
        If Not JobCur Is Nothing Then
            Try
                JobCur.Result = ViStatus.VI_ERROR_CONN_LOST
                JobCur.CallbSub()
            Catch ex As Exception
                If ElbeNo.DebugVersion Then
                    MsgBox("Warning in Thread 1 at 4: " + ex.Message)
                End If
            End Try
        End If
        While JobQueue.Count > 0
            Dim Job As APSINAsyncFun
            Job = CType(JobQueue.Dequeue(), APSINAsyncFun)
            Try
                Job.Result = ViStatus.VI_ERROR_CONN_LOST
                Job.CallbSub()
            Catch ex As Exception
                If ElbeNo.DebugVersion Then
                    MsgBox( _
                        "Warning in Thread 1 at 3: " + ex.Message + _
                        Environment.NewLine + "A job callback did process invalid job result data after the connection has been closed." + _
                        Environment.NewLine + "Job callbacks should check if the job has been sucessfully completed." + _
                        Environment.NewLine + "(This warning message will only be shown in the DEBUG version of the GUI)")
                End If
            End Try
        End While
        JobCur = Nothing
        ' An aborted thread cannot be restarted, so a new one replaces it before CleaningUp is
        ' cleared.
        thComm = New Threading.Thread(AddressOf ThreadSub)
        thComm.IsBackground = True
        thComm.Priority = Threading.ThreadPriority.Normal
        thComm.Start()

        CleaningUp = False
        If COMobj.close_connection(local_sock_id, mode) Then
            MsgBox("Closing connection failed")
            Return ViStatus.VI_ERROR_SYSTEM_ERROR
        End If
        Return ViStatus.VI_SUCCESS
    End Function

    ''' <summary>
    ''' Only -1 counts as disconnected, because open never leaves any other negative value in
    ''' sock_id.
    ''' </summary>
    Public Function connected() As Boolean
        If sock_id = -1 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Compares two addresses by their parsed value, so different notations of the same address
    ''' match; text that fails to parse gives False instead of throwing.
    ''' </summary>
    Public Shared Function IPCmp(ByVal IPA As String, ByVal IPB As String) As Boolean
        Try
            If Net.IPAddress.Parse(IPA).Equals(Net.IPAddress.Parse(IPB)) Then
                Return True
            End If
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Each of these three availability checks returns False unconditionally.
    ''' </summary>
    Public Function usbIfAvailable() As Boolean
        Return False
    End Function
    Public Function visaIfAvailable() As Boolean
        Return False
    End Function
    Public Function lanIfAvailable() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Wrapping evTimeout in a delegate lets it be passed to Invoke; synchronousQuery calls it
    ''' directly, so the handlers run on the querying thread.
    ''' </summary>
    Public RaiseTimeoutSync As New RaiseTimeoutSyncDel(AddressOf RaiseTimeoutSyncSub)
    Delegate Sub RaiseTimeoutSyncDel()
    Private Sub RaiseTimeoutSyncSub()
        RaiseEvent evTimeout()
    End Sub

    Public RaiseFirmwareupd As New RaiseFirmwareupdDel(AddressOf RaiseFirmwareupdSub)
    Delegate Sub RaiseFirmwareupdDel()
    Private Sub RaiseFirmwareupdSub()
        RaiseEvent evFWupd()
    End Sub

    Private DebugUpdateMonitoredFp As New DebugUpdateMonitoredDel(AddressOf DebugUpdateMonitored)

    ''' <summary>
    ''' Queues a job for the comm thread and returns SUCCESS or a negative code. A rejected job gets
    ''' VI_ERROR_CONN_LOST, and its CallbSub runs at once on the caller's thread. The exception is a
    ''' missing parent handle, where no callback runs.
    ''' </summary>
    Public Function AJob(ByVal Job As APSINAsyncFun) As Integer

        If Not Parent.IsHandleCreated Then
            Return ERROR_INVALID_PARENT_HANDLE
        End If

        Job.Caller = Me

        ' During cleanup every job is rejected; otherwise only jobs that need a connection are
        ' rejected while none is open.
        If (Not Job.NoConn Or CleaningUp) AndAlso (Not Me.connected() Or CleaningUp) Then
            Try
                Job.Result = ViStatus.VI_ERROR_CONN_LOST
                Job.CallbSub()
            Catch ex As Exception
                MsgBox("Error in Thread 1 at 1: " + ex.Message)
            End Try
            Return ERROR_CONNECTION_CLOSED
        End If

        'Queue.Enqueue braucht Alleinzugriff
        Monitor.Enter(Me)
        If JobQueue.Count < JobQueueCapacity Then
            ReplacingEnqueue(Job)
            JobQueueOverflow = False
        Else
            If Not JobQueueOverflow Then
                JobQueueOverflow = True
                MsgBox("Error in Thread 1: Send buffer overflow")
            End If
            ' The lock is released before the callback, so the comm thread is not held up while
            ' the callback runs.
            Monitor.Exit(Me)
            Try
                Job.Result = ViStatus.VI_ERROR_CONN_LOST
                Job.CallbSub()
            Catch ex As Exception
                MsgBox("Error in Thread 1 at 2: " + ex.Message)
            End Try
            Return ERROR_CMD_QUEUE_FULL
        End If

        ' Only an idle thread is interrupted; a busy thread will find the job the next time it
        ' checks the queue under the lock.
        If Busy = False Then
            Try
                Busy = True
                thComm.Interrupt()
            Catch ex As Exception
                MsgBox("FATAL: Communication Thread aborted. -2" + Environment.NewLine + thComm.ThreadState.ToString())
                Monitor.Exit(Me)
                Return ERROR_THREAD_NOT_STARTED
            End Try
        End If
        Monitor.Exit(Me)
        Return SUCCESS
    End Function

    ''' <summary>
    ''' A WRITE job with a nonzero MyRid that matches a WRITE already waiting hands its sndBuf to
    ''' that older job and is itself dropped, so only the older job's CallbSub runs. For example, a
    ''' queued WRITE with MyRid 5 and buffer A, followed by a new WRITE with MyRid 5 and buffer B,
    ''' leaves one queued job that sends B. Every other job is appended.
    ''' </summary>
    Private Sub ReplacingEnqueue(ByVal NewJob As APSINAsyncFun)
        Dim replaceexisting As Boolean = False

        If NewJob.MyType = APSINAsyncFunTypes.WRITE Then
            Dim NewJobWrite As APWRITE = DirectCast(NewJob, APWRITE)
            If NewJobWrite.MyRid <> 0 Then
                ' ToArray copies only the references, so changing OldJobWrite changes the job
                ' still in the queue; only the first match is updated.
                Dim JobArray() As Object = JobQueue.ToArray()
                Dim i As Integer
                For i = 0 To JobArray.Length - 1
                    Dim OldJob As APSINAsyncFun = DirectCast(JobArray(i), APSINAsyncFun)
                    If OldJob.MyType = APSINAsyncFunTypes.WRITE Then
                        Dim OldJobWrite As APWRITE = DirectCast(OldJob, APWRITE)
                        If OldJobWrite.MyRid = NewJobWrite.MyRid Then
                            OldJobWrite.sndBuf = NewJobWrite.sndBuf
                            replaceexisting = True
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        If Not replaceexisting Then
            JobQueue.Enqueue(NewJob)
        End If
    End Sub
    ''' <summary>
    ''' Opens the monitor window and starts a 500 ms timer whose ticks rebuild the job list in
    ''' DebugUpdate.
    ''' </summary>
    Public Sub DebugOpen()
        Me.CommdebugWindow = New commdebug()
        Me.CommdebugWindow.Show(Me)
        Me.debugtimer = New Windows.Forms.Timer()
        Me.debugtimer.Interval = 500
        Me.debugtimer.Start()
    End Sub
    ''' <summary>
    ''' The timer keeps ticking after this, and DebugUpdate returns early while the window is
    ''' Nothing.
    ''' </summary>
    Public Sub DebugClose()
        Me.CommdebugWindow.Dispose()
        Me.CommdebugWindow = Nothing
    End Sub
    Private Sub DebugUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles debugtimer.Tick
        Me.doCommdebug = True
        If Not Me.doCommdebug Then Exit Sub
        If Me.CommdebugWindow Is Nothing Then Exit Sub

        Dim table As String = ""

        ' The queue is copied under the lock and formatted outside it, so the comm thread only
        ' waits for the copy.
        Monitor.Enter(Me)
        Dim ObjArr() As Object = JobQueue.ToArray()
        Monitor.Exit(Me)

        Dim i As Integer
        ' One line per waiting job: its position, its type and, for queries and writes, the send
        ' buffer decoded with the default code page; the job currently running is not listed.
        For i = 0 To ObjArr.Length - 1
            Dim Job As APSINAsyncFun = DirectCast(ObjArr(i), APSINAsyncFun)

            If Job.MyType = APSINAsyncFunTypes.OTHERS Then
                table += CStr(i) + " OTHER"
            ElseIf Job.MyType = APSINAsyncFunTypes.QUERY Then
                Dim Q As APQUERY = DirectCast(ObjArr(i), APQUERY)
                Dim Cmd As String = Text.Encoding.Default.GetString(Q.sndBuf)
                table += CStr(i) + " QUERY <" + Cmd + ">"
            ElseIf Job.MyType = APSINAsyncFunTypes.WRITE Then
                Dim Q As APWRITE = DirectCast(ObjArr(i), APWRITE)
                Dim Cmd As String = Text.Encoding.Default.GetString(Q.sndBuf)
                table += CStr(i) + " WRITE <" + Cmd + ">"
            End If
            If i < ObjArr.Length - 1 Then
                table += Environment.NewLine
            End If
        Next

        CommdebugWindow.updatetext(table)

    End Sub
    Private Sub DebugUpdateMonitored()
    End Sub

    ''' <summary>
    ''' Cycles between idle and busy. It marks itself idle, runs any pending JobQueueCompletedCb,
    ''' and sleeps until interrupted. Then it drains the queue job by job and returns to idle. The
    ''' inner loop exits with the lock still held when the queue is empty, and the outer loop clears
    ''' Busy before releasing it.
    ''' </summary>
    Private Sub ThreadSub()
        Dim terminate As Boolean = False
        'warte, Dabei: Alle Callbacks ausführen
        'Interruptbedingungen: CleaningUp & JobQueueCnt>0
        Monitor.Enter(Me)
        Do While Not terminate
            Busy = False
            Monitor.Exit(Me)

            Dim cbInterrupted As Boolean = False
            Try
                If Not JobQueueCompletedCb Is Nothing Then
                    ' Parent.Invoke blocks until the UI thread has run the callback. An interrupt
                    ' from AJob during that wait throws ThreadInterruptedException, and the thread
                    ' then skips the sleep and goes straight to the queue.
                    Parent.Invoke(JobQueueCompletedCb)
                    JobQueueCompletedCb = Nothing
                End If
            Catch ex As Threading.ThreadInterruptedException
                cbInterrupted = True
                JobQueueCompletedCb = Nothing
            Catch ex As Exception
                MsgBox("Error executing JobQueueCompleted() callback" + ex.Message)
            End Try

            Try
                ' An interrupt that arrived before this point makes Sleep throw at once, so an
                ' early wake-up is not lost.
                If Not cbInterrupted Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
            Catch ex As Threading.ThreadInterruptedException
            Catch ex As Threading.ThreadAbortException
                ' An abort that lands during the sleep sets terminate, which skips the job loop
                ' and ends the outer loop.
                terminate = True
            Catch ex As Exception
                MsgBox("Comm exception: " + ex.Message)
            End Try

            '=> Busy ist True
            Do While Not terminate 'busy loop
                Monitor.Enter(Me)
                If (JobQueue.Count > 0) Then
                    JobCur = CType(JobQueue.Dequeue(), APSINAsyncFun)
                    Monitor.Exit(Me)
                    Try


                        ' AsyncSub runs only while a socket is open or for NoConn jobs, but
                        ' CallbSub runs in either case. sock_id is checked again afterwards, so a
                        ' connection that closes during AsyncSub also forces Result to
                        ' VI_ERROR_CONN_LOST.
                        If (Not (sock_id = -1)) Or JobCur.NoConn Then
                            JobCur.AsyncSub()
                        End If



                        If (sock_id = -1) And Not JobCur.NoConn Then
                            JobCur.Result = ViStatus.VI_ERROR_CONN_LOST
                        End If

                        Try
                            JobCur.CallbSub()
                        Catch ex As Threading.ThreadAbortException
                            terminate = True
                        End Try
                        JobCur = Nothing
                    Catch ex As Threading.ThreadAbortException
                        terminate = True
                    End Try
                Else
                    'JobQueue ist leer => das Args-Objekt wird erst nach Change abgefragt und enthält dann die Antwort(bzw. Result-Code) 
                    'des Gerätes
                    Exit Do
                End If
            Loop
        Loop
    End Sub

End Class
