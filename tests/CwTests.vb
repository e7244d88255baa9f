Imports System.Reflection

''' <summary>What a user does with the controls of the main window, used by the CW, reference,
''' trigger and LF-output tests.</summary>
Public Module CwInput
    ''' <summary>Types text into an apcontrol entry field and presses Enter.</summary>
    Public Sub TypeInto(ByVal entry As Control, ByVal text As String)
        Settle(Ui(Function() Reveal(entry)))
        Assert.True(Ui(Function() entry.Visible AndAlso entry.Enabled), entry.Name & " cannot be typed into")
        TypeIn(entry, text)
    End Sub

    ''' <summary>Brings the tab pages that hold a control to the front (on the UI thread).</summary>
    Private Function Reveal(ByVal c As Control) As Boolean
        Dim changed = False
        While c IsNot Nothing
            If TypeOf c Is TabPage AndAlso CType(c.Parent, TabControl).SelectedTab IsNot c Then
                CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
                changed = True
            End If
            c = c.Parent
        End While
        Return changed
    End Function

    Private current As Instrument.InstrumentServer

    ''' <summary>After a tab was brought to the front, waits until what it reads back has been
    ''' answered and shown (two poll rounds), as a user looks at the tab before using it.</summary>
    Private Sub Settle(ByVal tabChanged As Boolean)
        If tabChanged Then PollRounds()
    End Sub

    ''' <summary>Waits for two poll rounds, so what was sent has been read back and shown.</summary>
    Public Sub PollRounds()
        If current Is Nothing OrElse Not Ui(Function() Form.apc.connected()) Then Return
        Dim n = current.Log.Count(Function(l) l = "SYST:ERR:ALL?")
        WaitFor(Function() current.Log.Count(Function(l) l = "SYST:ERR:ALL?") >= n + 2, 5)
    End Sub

    ''' <summary>Clicks a button, check box or radio button as the mouse does: its tab shown, the focus on it.</summary>
    Public Sub Press(ByVal b As ButtonBase)
        Settle(Ui(Function() Reveal(b)))
        Ui(Sub()
               Assert.True(b.Visible AndAlso b.Enabled, b.Name & " cannot be clicked")
               b.Focus()
           End Sub)
        Click(b)
    End Sub

    Public Sub ShowTab(ByVal page As TabPage)
        Ui(Sub() Form.tabs.SelectedTab = page)
    End Sub

    ''' <summary>The kept value of a stand-in setting as a number.</summary>
    Public Function Setting(ByVal server As Instrument.InstrumentServer, ByVal header As String) As Double
        Return Double.Parse(server.GetSetting(header), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A second stand-in, a dual-source unit (serial 320-045000014-0002, 2 channels)
    ''' with clock in/out, from the data it ships (as instrument.exe &lt;port&gt; dual starts it).</summary>
    Public Function StartDualStandIn() As Instrument.InstrumentServer
        Dim s As New Instrument.InstrumentServer(0, 2, Instrument.InstrumentServer.DualDataFolder)
        s.Start()
        Return s
    End Function

    ''' <summary>Connects (to Instr, or to another stand-in) and waits until the settings the program
    ''' reads at connect are shown, as a user waits before using the window.</summary>
    Public Sub Ready(Optional ByVal server As Instrument.InstrumentServer = Nothing)
        Dim stand = If(server, Instr)
        Dim before = stand.Log.Length
        If Not Ui(Function() Form.apc.connected()) Then ShowTab(Form.tbctrl)
        If server Is Nothing Then Connect() Else ConnectTo(server)
        current = stand
        WaitFor(Function()
                    Dim lines = stand.Log.Skip(before).ToList()
                    If Not lines.Contains("*IDN?") Then Return True
                    Dim conf = lines.LastIndexOf("DIAG:CONF?")
                    Return lines.Where(Function(l) l = "DIAG:CONF?").Count() >= 2 AndAlso lines.Skip(conf).Count(Function(l) l = "STAT:QUES:COND?") >= 2
                End Function, 15)
    End Sub

    ''' <summary>Disconnects once the poll has stopped and the queued jobs are done: closing while the
    ''' comm thread waits in a callback hangs under Mono (the thread is not aborted), and the
    ''' REFERENCE tab, when it is selected while the tabs are removed at close, queues queries.</summary>
    Public Sub Quiet()
        If Not Ui(Function() Form.apc.connected()) Then Return
        ShowTab(Form.tbctrl)
        Ui(Sub() Form.apsinpoll.Halt())
        WaitFor(Function() Not Form.apc.Busy)
        Disconnect()
    End Sub

    ''' <summary>Connects by typed address and port to another stand-in than Instr.</summary>
    Public Sub ConnectTo(ByVal server As Instrument.InstrumentServer)
        Quiet()
        ShowTab(Form.tbctrl)
        ConnectByAddress(server.Port.ToString())
        Assert.True(WaitFor(Function() Form.apc.connected()), "no connection")
        Assert.True(Received("STAT:QUES:COND?", 20, server), "no polling")
    End Sub
End Module

''' <summary>The CW and CW DUAL jobs through the real main window against the stand-in.</summary>
Public Class CwTests
    Implements IDisposable

    ''' <summary>Each test leaves the CONTROL tab shown, where the tests of other classes connect.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ShowTab(Form.tbctrl)
    End Sub

    Private Shared Function Near(ByVal a As Double, ByVal b As Double) As Boolean
        Return Math.Abs(a - b) < 0.001
    End Function

    <Fact>
    Public Sub FrequencyIsSentAndThePolledOneShown()
        Ready()
        TypeInto(Form.Apfreq1, "2 345 678 901")
        Assert.True(Received("FREQ 2345678901"))
        Assert.True(WaitFor(Function() Instr.GetSetting("FREQ") = "2345678901"))
        Instr.SetSetting("FREQ", "1.5GHZ")
        Assert.True(WaitFor(Function() Near(Form.Apfreq1.GetVal(), 1500000000.0)))
    End Sub

    <Fact>
    Public Sub PowerAndLowNoiseAlcAreSentAndThePolledPowerShown()
        Ready()
        TypeInto(Form.Appwr1, "-12.5")
        Assert.True(Received("POW -12.5"))
        Assert.True(WaitFor(Function() Instr.GetSetting("POW") = "-12.5"))
        Instr.SetSetting("POW", "-7.25")
        Assert.True(WaitFor(Function() Near(Form.Appwr1.GetVal(), -7.25)))

        Press(Form.cbLoNoise)
        Assert.True(Received("POW:ALC:LOWN ON"))
        Assert.Equal(3, Ui(Function() Form.Appwr1.DigitsFrac))
        Press(Form.cbLoNoise)
        Assert.True(Received("POW:ALC:LOWN OFF"))
        Assert.True(WaitFor(Function() Instr.GetSetting("POW:ALC:LOWN") = "0"))
    End Sub

    <Fact>
    Public Sub PhaseIsSentInDegreesAndThePolledOneShown()
        Ready()
        TypeInto(Form.Apphase1, "45")
        Assert.True(Received("PHAS:ADJ 45 DEG"))
        Assert.True(WaitFor(Function() Near(Setting(Instr, "PHAS:ADJ"), Math.PI / 4)))
        Instr.SetSetting("PHAS:ADJ", "90 DEG")
        Assert.True(WaitFor(Function() Near(Form.Apphase1.GetVal(), 90)))
        TypeInto(Form.Apphase1, "0")
        Assert.True(WaitFor(Function() Near(Setting(Instr, "PHAS:ADJ"), 0)))
    End Sub

    <Fact>
    Public Sub RfButtonsOfEveryTabAndTheToolStripSwitchTheOutput()
        Ready()
        Instr.SetSetting("OUTP:STAT", "OFF")
        Assert.True(WaitFor(Function() CStr(Form.btnrfonoff.Tag) = "RF OFF"))
        Instr.ClearLog()
        Press(Form.btnrfonoff)
        Assert.True(Received("OUTP:STAT ON"))
        Assert.True(WaitFor(Function() Form.btnRFOnOff3.Text = "RF ON" AndAlso Form.toolstrip_button_rf_state.Checked))
        Assert.Equal("1", Instr.GetSetting("OUTP:STAT"))

        Press(Form.btnRFOnOff3)
        Assert.True(Received("OUTP:STAT OFF"))
        Assert.True(WaitFor(Function() Form.btnrfonoff.Text = "RF OFF" AndAlso Not Form.toolstrip_button_rf_state.Checked))

        Instr.ClearLog()
        Ui(Sub() Form.toolstrip_button_rf_state.PerformClick())
        Assert.True(Received("OUTP:STAT ON"))
        Assert.True(WaitFor(Function() Form.btnrfonoff.Text = "RF ON"))
        Ui(Sub() Form.toolstrip_button_rf_state.PerformClick())
        Assert.True(Received("OUTP:STAT OFF"))
        Assert.True(WaitFor(Function() Instr.GetSetting("OUTP:STAT") = "0" AndAlso Form.btnrfonoff.Text = "RF OFF"))
    End Sub

    <Fact>
    Public Sub OutputBlankingAndRfOffModeFromTheToolStrip()
        Ready()
        Instr.ClearLog()
        Ui(Sub() Form.toolstrip_button_output_blanking.PerformClick())
        Assert.True(WaitFor(Function() Instr.GetSetting("OUTP:BLAN") = "1"))
        Assert.True(WaitFor(Function() Form.toolstrip_button_output_blanking.Text = "Output Blanking On" AndAlso Form.rbPulmOutpBlankingOn.Checked))
        Ui(Sub() Form.toolstrip_button_output_blanking.PerformClick())
        Assert.True(WaitFor(Function() Instr.GetSetting("OUTP:BLAN") = "0"))
        Assert.True(WaitFor(Function() Form.toolstrip_button_output_blanking.Text = "Output Blanking Off"))

        Assert.True(WaitFor(Function() Form.toolstrip_button_rf_off_mode.Visible))
        Ui(Sub() Form.toolstrip_button_rf_off_mode.PerformClick())
        Assert.True(Received("OUTP:OFF:MODE QUIC"))
        Assert.True(WaitFor(Function() Form.toolstrip_button_rf_off_mode.Text = "RF Off Mode: Quick"))
        Instr.SetSetting("OUTP:OFF:MODE", "FULL")
        Assert.True(WaitFor(Function() Form.toolstrip_button_rf_off_mode.Text = "RF Off Mode: Full" AndAlso Not Form.toolstrip_button_rf_off_mode.Checked))
    End Sub

    <Fact>
    Public Sub FrequencyAppliedByTrigger()
        Ready()
        Try
            Press(Form.triggerFreqCWCheckbox)
            Assert.True(Received("FREQ:TRIG ON"))
            Assert.Equal("1", Instr.GetSetting("FREQ:TRIG"))
            Instr.ClearLog()
            TypeInto(Form.Apfreq1, "3000000000")
            Assert.True(Ui(Function() Form.CWTriggerApplyFreqBtn.Visible))
            Assert.False(Received("FREQ 3000000000", 1))
            Press(Form.CWTriggerApplyFreqBtn)
            Assert.True(Received("FREQ 3000000000"))
            Assert.True(WaitFor(Function() Instr.GetSetting("FREQ") = "3000000000"))
        Finally
            If Ui(Function() Form.triggerFreqCWCheckbox.Checked) Then Press(Form.triggerFreqCWCheckbox)
        End Try
        Assert.True(Received("FREQ:TRIG OFF"))
        Assert.True(WaitFor(Function() Instr.GetSetting("FREQ:TRIG") = "0" AndAlso Not Form.CWTriggerApplyFreqBtn.Visible))
    End Sub

    <Fact>
    Public Sub ModAllSwitchesTheActiveModulationsOffAndBackOn()
        Ready()
        Press(Form.btnmod)
        Assert.True(WaitFor(Function() Instr.GetSetting("PULM:STAT") = "1" AndAlso Form.btnModAll.Text = "MOD ON"))
        Press(Form.btnModAll)
        Assert.True(WaitFor(Function() Instr.GetSetting("PULM:STAT") = "0" AndAlso Form.btnModAll.Text = "MOD OFF"))
        Press(Form.btnModAll)
        Assert.True(WaitFor(Function() Instr.GetSetting("PULM:STAT") = "1" AndAlso Form.btnModAll.Text = "MOD ON"))
        Press(Form.btnmod)
        Assert.True(WaitFor(Function() Instr.GetSetting("PULM:STAT") = "0" AndAlso Form.btnModAll.Text = "MOD OFF"))
    End Sub

    ''' <summary>The RF button goes by the state the instrument reported at connect, also when it
    ''' is clicked before the first poll has answered.</summary>
    <Fact>
    Public Sub RfButtonClickedBeforeTheFirstPollSwitchesTheReportedState()
        Ready()
        Instr.SetSetting("OUTP:STAT", "OFF")
        Assert.True(WaitFor(Function() CStr(Form.btnrfonoff.Tag) = "RF OFF"))
        Quiet()
        Instr.SetSetting("OUTP:STAT", "ON")
        Instr.ClearLog()
        Dim clicked = 0
        Dim clickAtFirstPoll As Instrument.InstrumentServer.LineReceivedEventHandler =
            Sub(line)
                If line = "OUTP:STAT?" AndAlso Threading.Interlocked.Exchange(clicked, 1) = 0 Then Form.BeginInvoke(New Action(Sub()
                                                                                                                          Form.tabs.SelectedTab = Form.tbCW
                                                                                                                          Form.btnrfonoff.PerformClick()
                                                                                                                      End Sub))
            End Sub
        ShowTab(Form.tbctrl)
        AddHandler Instr.LineReceived, clickAtFirstPoll
        Try
            Connect()
        Finally
            RemoveHandler Instr.LineReceived, clickAtFirstPoll
        End Try
        Assert.True(Received("OUTP:STAT OFF"))
        Assert.False(Received("OUTP:STAT ON", 0))
        Assert.True(WaitFor(Function() Instr.GetSetting("OUTP:STAT") = "0" AndAlso CStr(Form.btnrfonoff.Tag) = "RF OFF"))
    End Sub

    <Fact>
    Public Sub DualSourceChannelsFrequencyPhaseLocksSyncAndRf()
        Dim dual = StartDualStandIn()
        Try
            Ready(dual)
            Assert.True(WaitFor(Function() Form.tabs.TabPages.Contains(Form.tbCW2)))
            TypeInto(Form.apfreq1b, "1000000")
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR1:FREQ") = "1000000"))
            TypeInto(Form.apfreq2, "2000000")
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR2:FREQ") = "2000000"))
            TypeInto(Form.Apphase1b, "30")
            TypeInto(Form.Apphase2, "60")
            Assert.True(WaitFor(Function() Near(Setting(dual, "SOUR2:PHAS:ADJ"), Math.PI / 3)))
            Assert.True(Near(Setting(dual, "SOUR1:PHAS:ADJ"), Math.PI / 6))

            ' Frequency lock keeps the offset; SYNC copies channel 1 to channel 2.
            Press(Form.cbFreqLock)
            TypeInto(Form.apfreq1b, "5000000")
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR2:FREQ") = "6000000"))
            Press(Form.cbFreqLock)
            Press(Form.btnFreqSync)
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR2:FREQ") = "5000000"))
            Press(Form.cbPhaseLock)
            TypeInto(Form.Apphase1b, "40")
            Assert.True(WaitFor(Function() Near(Setting(dual, "SOUR2:PHAS:ADJ"), Math.PI / 3 + Math.PI / 18)))
            Press(Form.cbPhaseLock)
            Press(Form.btnPhaseSync)
            Assert.True(WaitFor(Function() Near(Setting(dual, "SOUR2:PHAS:ADJ"), Math.PI * 40 / 180)))

            ' What each channel reports is shown.
            dual.SetSetting("SOUR2:FREQ", "7000000")
            dual.SetSetting("SOUR1:PHAS:ADJ", "10 DEG")
            Assert.True(WaitFor(Function() Near(Form.apfreq2.GetVal(), 7000000) AndAlso Near(Form.Apphase1b.GetVal(), 10)))

            ' RF of both channels.
            Assert.True(WaitFor(Function() CStr(Form.btnrfonoffb.Tag) = "RF OFF"))
            Press(Form.btnrfonoffb)
            Assert.True(WaitFor(Function() dual.GetSetting("OUTP:STAT", 1) = "1" AndAlso dual.GetSetting("OUTP:STAT", 2) = "1"))
            Assert.True(WaitFor(Function() Form.btnrfonoffb.Text = "RF ON"))
            Press(Form.btnrfonoffb)
            Assert.True(WaitFor(Function() dual.GetSetting("OUTP:STAT", 1) = "0" AndAlso dual.GetSetting("OUTP:STAT", 2) = "0"))
        Finally
            Quiet()
            dual.Stop()
        End Try
        ' A single-source instrument connected next is not polled for a second source.
        Connect()
        Instr.ClearLog()
        Assert.True(Received("STAT:QUES:COND?"))
        Instr.ClearLog()
        Assert.True(Received("STAT:QUES:COND?"))
        Assert.DoesNotContain(Instr.Log, Function(l) l.StartsWith("SOUR2:"))
        Quiet()
    End Sub
End Class
