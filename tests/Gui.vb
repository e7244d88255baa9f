Imports System.Reflection
Imports System.Threading
Imports MainForm = ElbeNo.ElbeNo

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's main window as the program does (its default instance, on a UI thread of
''' its own with a message loop), and the instrument stand-in on a free port of this machine.
''' Message boxes the program shows are closed and their texts kept in Messages.
''' </summary>
Public Module Gui
    Private mainWin As MainForm
    Private standIn As Instrument.InstrumentServer
    Private watcher As Timer
    Public ReadOnly Messages As New List(Of String)

    Public ReadOnly Property Instr As Instrument.InstrumentServer
        Get
            If standIn Is Nothing Then
                standIn = New Instrument.InstrumentServer(0)
                standIn.SweepTimeScale = 0.01
                standIn.Start()
                Environment.SetEnvironmentVariable("AP_COMM_FIND_TARGETS", "127.0.0.1:" & standIn.Port)
            End If
            Return standIn
        End Get
    End Property

    Public ReadOnly Property Form As MainForm
        Get
            If mainWin Is Nothing Then
                Dim dummy = Instr
                Dim ready As New ManualResetEvent(False)
                Dim t As New Thread(Sub()
                                        ' An exception on the UI thread is written out; unhandled, Mono's Windows Forms
                                        ' would end the run through the program's closing handlers.
                                        AddHandler Application.ThreadException, Sub(sender, e) Console.Error.WriteLine("UI thread: " & e.Exception.ToString())
                                        mainWin = Global.ElbeNo.My.MyProject.Forms.ElbeNo
                                        AddHandler mainWin.Shown, Sub() ready.Set()
                                        Application.Run(mainWin)
                                    End Sub)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                Assert.True(ready.WaitOne(60000), "the main window did not show")
                watcher = New Timer(AddressOf CloseMessageBoxes, Nothing, 200, 200)
            End If
            Return mainWin
        End Get
    End Property

    Public Sub Ui(ByVal a As Action)
        Form.Invoke(a)
    End Sub

    Public Function Ui(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Form.Invoke(f), T)
    End Function

    ''' <summary>Types into a numeric-entry control and presses Enter, as a user does.</summary>
    Public Sub TypeIn(ByVal c As Control, ByVal text As String)
        Ui(Sub()
               Dim box = c.Controls("txtValue")
               box.Text = text
               GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(Keys.Enter)})
           End Sub)
    End Sub

    ''' <summary>Calls a method of the main window that is not public, on the UI thread.</summary>
    Public Function Run(ByVal name As String, ParamArray args() As Object) As Object
        Dim m = GetType(MainForm).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return Ui(Function() m.Invoke(Form, args))
    End Function

    Public Function Field(ByVal name As String) As Object
        Return GetType(MainForm).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Form)
    End Function

    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Double = 15) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do
            If Ui(cond) Then Return True
            Thread.Sleep(50)
        Loop While sw.Elapsed.TotalSeconds < seconds
        Return False
    End Function

    ''' <summary>Waits until the stand-in (Instr unless another is named) has received a line that
    ''' starts with text (case-insensitive).</summary>
    Public Function Received(ByVal text As String, Optional ByVal seconds As Double = 10, Optional ByVal server As Instrument.InstrumentServer = Nothing) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do
            If If(server, Instr).Log.Any(Function(l) l.StartsWith(text, StringComparison.OrdinalIgnoreCase)) Then Return True
            Thread.Sleep(50)
        Loop While sw.Elapsed.TotalSeconds < seconds
        Return False
    End Function

    ''' <summary>Connects by typed address and port, as a user does, and waits until polling runs.</summary>
    Public Sub Connect()
        If Ui(Function() Form.apc.connected()) Then Return
        ConnectByAddress(Instr.Port.ToString())
        Assert.True(WaitFor(Function() Form.apc.connected()), "no connection")
        Assert.True(Received("STAT:QUES:COND?", 20), "no polling")
    End Sub

    ''' <summary>Types 127.0.0.1 and the port (empty: the default port) and clicks Connect to...</summary>
    Public Sub ConnectByAddress(ByVal port As String)
        Ui(Sub()
               Form.tbIPAddr.Text = "127.0.0.1"
               Form.tbPort.Text = port
               Form.btnConnectTo.PerformClick()
           End Sub)
    End Sub

    ''' <summary>Clicks a button or radio button, or ticks/unticks a check box.</summary>
    Public Sub Click(ByVal c As Control)
        Ui(Sub()
               If TypeOf c Is CheckBox Then
                   CType(c, CheckBox).Checked = Not CType(c, CheckBox).Checked
               ElseIf TypeOf c Is RadioButton Then
                   CType(c, RadioButton).PerformClick()
               Else
                   CType(c, Button).PerformClick()
               End If
           End Sub)
    End Sub

    ''' <summary>Clicks File > Disconnect as a user does, while the comm thread may be busy polling.</summary>
    Public Sub Disconnect()
        If Not Ui(Function() Form.apc.connected()) Then Return
        Ui(Sub() Form.ConnectToolStripMenuItem.PerformClick())
        Assert.False(Ui(Function() Form.apc.connected()))
    End Sub

    ''' <summary>Runs xdotool (real input to a program started as a user starts it); its output lines.</summary>
    Public Function Xdo(ByVal args As String) As String()
        Using x = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output = x.StandardOutput.ReadToEnd()
            x.WaitForExit()
            Return output.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>How a user starts the program: its own process, with no instrument to be found.</summary>
    Public Function ProgramStartInfo() As Diagnostics.ProcessStartInfo
        Dim psi As New Diagnostics.ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ElbeNo.exe") & """") With {.UseShellExecute = False}
        psi.EnvironmentVariables("AP_COMM_FIND_TARGETS") = "127.0.0.1:1"
        Return psi
    End Function

    ''' <summary>Starts the program and waits until its window shows; window is that window, raised
    ''' above this test's own.</summary>
    Public Function StartProgram(ByVal psi As Diagnostics.ProcessStartInfo, ByRef window As String) As Diagnostics.Process
        Dim before = Xdo("search --name SIGNAL")
        Dim p = Diagnostics.Process.Start(psi)
        Dim sw = Diagnostics.Stopwatch.StartNew()
        window = Nothing
        Do While window Is Nothing AndAlso sw.Elapsed.TotalSeconds < 30
            Thread.Sleep(200)
            window = Xdo("search --onlyvisible --name SIGNAL").FirstOrDefault(Function(w) Not before.Contains(w))
        Loop
        If window Is Nothing Then p.Kill()
        Assert.True(window IsNot Nothing, "the program's window did not show")
        Xdo("windowraise " & window)
        Return p
    End Function

    Private Sub CloseMessageBoxes(ByVal state As Object)
        Try
            mainWin.BeginInvoke(Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                            SyncLock Messages
                                                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                                            End SyncLock
                                            f.Close()
                                        End If
                                    Next
                                End Sub)
        Catch
        End Try
    End Sub

    Public Function LastMessage() As String
        SyncLock Messages
            Return Messages.LastOrDefault()
        End SyncLock
    End Function
End Module
