''' <summary>The REFERENCE, TRIGGER and LF OUT jobs through the real main window against the stand-in.</summary>
Public Class ReferenceTriggerTests
    Implements IDisposable

    ''' <summary>Each test leaves the CONTROL tab shown, where the tests of other classes connect.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds and disposes a new instance for every Fact, so this runs after each test of
        ' the class, whether its asserts passed or not.
        ShowTab(Form.tbctrl)
    End Sub

    <Fact>
    Public Sub ReferenceSourceAndExternalFrequency()
        Ready()
        ' Choosing the external reference must set ROSC:SOUR to EXT and enable the frequency field
        ' before anything is typed into it.
        Press(Form.rbRefExt)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:SOUR") = "EXT" AndAlso Form.apfref1.Enabled))
        TypeInto(Form.apfref1, "100")
        ' The field is in MHz: typing 100 sends 100 × 1,000,000 = 100000000 Hz with the JUMP form
        ' of the command.
        Assert.True(Received("ROSC:EXT:FREQ:JUMP 100000000"))
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:EXT:FREQ") = "100000000"))
        ' A change made on the instrument side reaches the field by polling: 20000000 Hz reads
        ' back as 20 MHz.
        Instr.SetSetting("ROSC:EXT:FREQ", "20000000")
        Assert.True(WaitFor(Function() Form.apfref1.GetVal() = 20))

        Press(Form.rbRefSlave)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:SOUR") = "SLAV"))
        PollRounds()
        ' With the slave source set, the instrument switching itself back to INT must check the
        ' internal button after the polling rounds.
        Instr.SetSetting("ROSC:SOUR", "INT")
        Assert.True(WaitFor(Function() Form.rbRefInt.Checked))
        Assert.Equal("INT", Instr.GetSetting("ROSC:SOUR"))
        Instr.SetSetting("ROSC:EXT:FREQ", "10MHZ")
    End Sub

    <Fact>
    Public Sub ReferenceOutput()
        Ready()
        Press(Form.rbRefOutp100)
        ' The 100 MHz output choice writes two settings: the frequency 100000000 and output state
        ' 1.
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:OUTP:FREQ") = "100000000" AndAlso Instr.GetSetting("ROSC:OUTP") = "1"))
        ' The instrument reports 1 GHz as unit-suffixed text, and the window must still match it
        ' to the 1 GHz button.
        Instr.SetSetting("ROSC:OUTP:FREQ", "1GHZ")
        Assert.True(WaitFor(Function() Form.rbRefOutp1GHz.Checked))
        Press(Form.rbRefOutp10)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:OUTP:FREQ") = "10000000"))
        ' Disabling writes ROSC:OUTP 0, and the disabled button must stay checked after the next
        ' read-back.
        Press(Form.rbRefOutpDis)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:OUTP") = "0"))
        Assert.True(WaitFor(Function() Form.rbRefOutpDis.Checked))
    End Sub

    <Fact>
    Public Sub ReferenceLockCheck()
        Ready()
        Press(Form.rbRefExt)
        ' The lock check button only shows while the external reference is chosen.
        Assert.True(WaitFor(Function() Form.btnRefLockCheck.Visible))
        ' Clearing the log first means the Received checks below can only match commands sent by
        ' this click.
        Instr.ClearLog()
        Press(Form.btnRefLockCheck)
        Assert.True(Received("SOUR:ROSC:LOCK:TEST"))
        ' *OPC? follows the lock test, and the busy window must close once it is answered.
        Assert.True(Received("*OPC?"))
        Assert.True(WaitFor(Function() Not Form.busyWin.isShowing()))
        Assert.True(WaitFor(Function() Form.ext_ref_locked_status_text.Text = "Locked"))
        PollRounds()
        ' A questionable-condition value of 32 turns the status text to Not Locked; going back to
        ' 0 turns it to Locked again.
        Instr.SetSetting("STAT:QUES:COND", "32")
        Assert.True(WaitFor(Function() Form.ext_ref_locked_status_text.Text = "Not Locked"))
        Instr.SetSetting("STAT:QUES:COND", "0")
        Assert.True(WaitFor(Function() Form.ext_ref_locked_status_text.Text = "Locked"))
        Press(Form.rbRefInt)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:SOUR") = "INT"))
    End Sub

    ''' <summary>On a dual unit, opening the reference tab reads back the second source's
    ''' reference; its output frequency is the second source's, not the first's.</summary>
    <Fact>
    Public Sub SecondSourceReferenceAndItsReadBackWhenTheTabOpens()
        Dim dual = StartDualStandIn()
        Try
            Ready(dual)
            Press(Form.rbRefExt2)
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR2:ROSC:SOUR") = "EXT"))
            Press(Form.rbRefOutp1002)
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR2:ROSC:OUTP:FREQ") = "100000000" AndAlso dual.GetSetting("SOUR2:ROSC:OUTP") = "1"))
            PollRounds()
            dual.SetSetting("SOUR2:ROSC:SOUR", "INT")
            Assert.True(WaitFor(Function() Form.rbRefInt2.Checked))

            ' Leaving the reference tab and opening it again is what makes the window read the
            ' second source's reference back.
            ShowTab(Form.tbCW)
            dual.SetSetting("SOUR2:ROSC:OUTP", "OFF")
            ShowTab(Form.tbReference)
            ' OFF from the instrument checks Disabled; ON then checks 100 MHz because the stored
            ' output frequency is still 100000000.
            Assert.True(WaitFor(Function() Form.rbRefOutpDis2.Checked))
            ShowTab(Form.tbCW)
            dual.SetSetting("SOUR2:ROSC:OUTP", "ON")
            ShowTab(Form.tbReference)
            Assert.True(WaitFor(Function() Form.rbRefOutp1002.Checked))
            Assert.Equal("100000000", dual.GetSetting("SOUR2:ROSC:OUTP:FREQ"))
        Finally
            Quiet()
            dual.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ClockInAndOut()
        Dim dual = StartDualStandIn()
        Try
            Ready(dual)
            Press(Form.rb_clock_out_enable)
            ' Enabling clock out writes COUT 1 on source 1; OFF set on the instrument must then
            ' check the disable button.
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR1:ROSC:COUT") = "1"))
            PollRounds()
            dual.SetSetting("SOUR1:ROSC:COUT", "OFF")
            Assert.True(WaitFor(Function() Form.rb_clock_out_disable.Checked))
            Press(Form.cb_clock_in)
            ' Clock in sets the source to CIN and greys out the reference output group.
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR1:ROSC:SOUR") = "CIN"))
            Assert.True(WaitFor(Function() Not Form.gpRefOutp.Enabled))
        Finally
            Quiet()
            dual.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TriggerRunModeSourceSlopeSoftwareTriggerAndArm()
        Ready()
        Try
            Press(Form.rbTrigContOff)
            Press(Form.rbTrigSourBus)
            Press(Form.rbTrigSlopNeg)
            Assert.True(WaitFor(Function() Instr.GetSetting("INIT:CONT") = "0" AndAlso Instr.GetSetting("TRIG:SOUR") = "BUS" AndAlso Instr.GetSetting("TRIG:SLOP") = "NEG"))
            ' Cleared so Log holds only what the arm and software-trigger buttons send.
            Instr.ClearLog()
            Press(Form.btnInitImm)
            Press(Form.btnTrig)
            Assert.True(WaitFor(Function() Instr.Log.Contains("INIT") AndAlso Instr.Log.Contains("TRIG")))

            ' What the instrument reports is shown when the settings are read at connect.
            Instr.SetSetting("TRIG:SOUR", "EXT")
            ' Quiet then Ready reconnects, so EXT and PN are shown from the read at connect;
            ' INIT:CONT is still 0 from above.
            Instr.SetSetting("TRIG:SLOP", "PN")
            Quiet()
            Ready()
            Assert.True(WaitFor(Function() Form.rbTrigSourExt1.Checked AndAlso Form.rbTrigSlopPn.Checked AndAlso Form.rbTrigContOff.Checked))
        Finally
            ' The Finally block puts back continuous run, immediate source and positive slope, and
            ' the assert after it checks that they arrived.
            Press(Form.rbTrigContOn)
            Press(Form.rbTrigSourImm)
            Press(Form.rbTrigSlopPos)
        End Try
        Assert.True(WaitFor(Function() Instr.GetSetting("INIT:CONT") = "1" AndAlso Instr.GetSetting("TRIG:SOUR") = "IMM" AndAlso Instr.GetSetting("TRIG:SLOP") = "POS"))
    End Sub

    <Fact>
    Public Sub TriggerTypeEventCountAndDelay()
        Ready()
        Press(Form.rbTrigTypeGate)
        Ui(Sub()
               ' 300 is more than the event count the instrument keeps: both the instrument and
               ' the box end up at 256.
               Form.tbTrigECO.Text = "300"
               Form.tbTrigDel.Text = "2.5"
           End Sub)
        Press(Form.btnTrigApply)
        ' The delay box is in µs: 2.5 becomes 2.5 × 1000 = 2500 NS in the command.
        Assert.True(Received("TRIG:DEL 2500 NS"))
        Assert.Equal("GATE", Instr.GetSetting("TRIG:TYPE"))
        Assert.Equal("256", Instr.GetSetting("TRIG:ECO"))
        Assert.Equal("256", Ui(Function() Form.tbTrigECO.Text))

        Instr.SetSetting("TRIG:TYPE", "POIN")
        Instr.SetSetting("TRIG:ECO", "7")
        ' Read back at connect, 4 US shows as 4 in the µs box and POIN checks the point type.
        Instr.SetSetting("TRIG:DEL", "4 US")
        Quiet()
        Ready()
        Assert.True(WaitFor(Function() Form.rbTrigTypePoin.Checked AndAlso Form.tbTrigECO.Text = "7" AndAlso Form.tbTrigDel.Text = "4"))

        Press(Form.rbTrigTypeNorm)
        Ui(Sub()
               Form.tbTrigECO.Text = "1"
               Form.tbTrigDel.Text = "0"
           End Sub)
        ' Normal type, a count of 1 and a delay of 0 are sent back with one Apply.
        Press(Form.btnTrigApply)
        Assert.True(WaitFor(Function() Instr.GetSetting("TRIG:TYPE") = "NORM" AndAlso Instr.GetSetting("TRIG:DEL") = "0"))
    End Sub

    <Fact>
    Public Sub TriggerOutputModeAndPolarity()
        Ready()
        Press(Form.rbTrigOutGate)
        ' Gate output mode is written and stays checked after read-back; inverted polarity then
        ' writes INV.
        Assert.True(WaitFor(Function() Instr.GetSetting("TRIG:OUTP:MODE") = "GATE"))
        Assert.True(WaitFor(Function() Form.rbTrigOutGate.Checked))
        Press(Form.trigger_outp_polarity_inverted)
        Assert.True(WaitFor(Function() Instr.GetSetting("TRIG:OUTP:POL") = "INV"))
        PollRounds()
        ' Normal polarity set on the instrument must reach the window by polling.
        Instr.SetSetting("TRIG:OUTP:POL", "NORM")
        Assert.True(WaitFor(Function() Form.trigger_outp_polarity_normal.Checked))
        Press(Form.rbTrigOutNorm)
        Assert.True(WaitFor(Function() Instr.GetSetting("TRIG:OUTP:MODE") = "NORM"))
    End Sub

    <Fact>
    Public Sub LfOutputOnSourceFrequencyAmplitudeAndShape()
        Ready()
        Press(Form.rbLfoSourTrig)
        ' The trigger source greys out the generator group; choosing LFG enables it again.
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:SOUR") = "TRIG" AndAlso Not Form.gbLfoLfg.Enabled))
        Press(Form.rbLfoSourLfg)
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:SOUR") = "LFG" AndAlso Form.gbLfoLfg.Enabled))

        TypeInto(Form.apLfoFreq, "2000")
        TypeInto(Form.apLfoAmpl, "0.5")
        Press(Form.rbLfoShapSqu)
        ' Frequency, amplitude and square shape go out as separate settings; the square shape
        ' disables the amplitude box.
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:FREQ") = "2000" AndAlso Instr.GetSetting("LFO:AMPL") = "0.5" AndAlso Instr.GetSetting("LFO:SHAP") = "SQU"))
        Assert.False(Ui(Function() Form.apLfoAmpl.Enabled))
        ' An instrument-side frequency of 5000 must show in the field by polling.
        Instr.SetSetting("LFO:FREQ", "5000")
        Assert.True(WaitFor(Function() Form.apLfoFreq.GetVal() = 5000))

        Press(Form.btnLfoStat)
        ' The state button toggles both the instrument state and its own ON/OFF text.
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:STAT") = "1" AndAlso Form.btnLfoStat.Text = "ON"))
        Press(Form.btnLfoStat)
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:STAT") = "0" AndAlso Form.btnLfoStat.Text = "OFF"))
        ' Puts back the sine shape, 1000 and 1 for later tests.
        Press(Form.rbLfoShapSine)
        TypeInto(Form.apLfoFreq, "1000")
        TypeInto(Form.apLfoAmpl, "1")
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:SHAP") = "SINE" AndAlso Instr.GetSetting("LFO:FREQ") = "1000"))
    End Sub
End Class
