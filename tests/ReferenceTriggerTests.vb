''' <summary>The REFERENCE, TRIGGER and LF OUT jobs through the real main window against the stand-in.</summary>
Public Class ReferenceTriggerTests
    Private Shared Function D() As String
        Return String.Join(" | ", Instr.Log.Where(Function(x) Not x.Contains("?")).Reverse().Take(12)) & " polq=" & Instr.Log.Count(Function(x) x = "TRIG:OUTP:POL?") & " n=" & Form.trigger_outp_polarity_normal.Checked & " i=" & Form.trigger_outp_polarity_inverted.Checked & " pol=" & Instr.GetSetting("TRIG:OUTP:POL") & " cd=" & Form.rb_clock_out_disable.Checked & " ce=" & Form.rb_clock_out_enable.Checked
    End Function
    <Fact>
    Public Sub ReferenceSourceAndExternalFrequency()
        Ready()
        Press(Form.rbRefExt)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:SOUR") = "EXT"), "L7 " & D())
        TypeInto(Form.apfref1, "100")
        Assert.True(Received("ROSC:EXT:FREQ:JUMP 100000000"), "L9 " & D())
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:EXT:FREQ") = "100000000"), "L10 " & D())
        Instr.SetSetting("ROSC:EXT:FREQ", "20000000")
        Assert.True(WaitFor(Function() Form.apfref1.GetVal() = 20), "L12 " & D())

        Press(Form.rbRefSlave)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:SOUR") = "SLAV"), "L15 " & D())
        Instr.SetSetting("ROSC:SOUR", "INT")
        Assert.True(WaitFor(Function() Form.rbRefInt.Checked), "L17 " & D())
        Assert.Equal("INT", Instr.GetSetting("ROSC:SOUR"))
        TypeInto(Form.apfref1, "10")
    End Sub

    <Fact>
    Public Sub ReferenceOutput()
        Ready()
        Press(Form.rbRefOutp100)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:OUTP:FREQ") = "100000000" AndAlso Instr.GetSetting("ROSC:OUTP") = "1"), "L26 " & D())
        Instr.SetSetting("ROSC:OUTP:FREQ", "1GHZ")
        Assert.True(WaitFor(Function() Form.rbRefOutp1GHz.Checked), "L28 " & D())
        Press(Form.rbRefOutp10)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:OUTP:FREQ") = "10000000"), "L30 " & D())
        Press(Form.rbRefOutpDis)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:OUTP") = "0"), "L32 " & D())
        Assert.True(WaitFor(Function() Form.rbRefOutpDis.Checked), "L33 " & D())
    End Sub

    <Fact>
    Public Sub ReferenceLockCheck()
        Ready()
        Press(Form.rbRefExt)
        Assert.True(WaitFor(Function() Form.btnRefLockCheck.Visible), "L40 " & D())
        Instr.ClearLog()
        Press(Form.btnRefLockCheck)
        Assert.True(Received("SOUR:ROSC:LOCK:TEST"), "L43 " & D())
        Assert.True(Received("*OPC?"), "L44 " & D())
        Assert.True(WaitFor(Function() Not Form.busyWin.isShowing()), "L45 " & D())
        Assert.True(WaitFor(Function() Form.ext_ref_locked_status_text.Text = "Locked"), "L46 " & D())
        Instr.SetSetting("STAT:QUES:COND", "32")
        Assert.True(WaitFor(Function() Form.ext_ref_locked_status_text.Text = "Not Locked"), "L48 " & D())
        Instr.SetSetting("STAT:QUES:COND", "0")
        Assert.True(WaitFor(Function() Form.ext_ref_locked_status_text.Text = "Locked"), "L50 " & D())
        Press(Form.rbRefInt)
        Assert.True(WaitFor(Function() Instr.GetSetting("ROSC:SOUR") = "INT"), "L52 " & D())
    End Sub

    ''' <summary>On a dual unit, opening the reference tab reads back the second source's
    ''' reference; its output frequency is the second source's, not the first's.</summary>
    <Fact>
    Public Sub SecondSourceReferenceAndItsReadBackWhenTheTabOpens()
        Dim dual = StartDualStandIn()
        Try
            Ready(dual)
            Press(Form.rbRefExt2)
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR2:ROSC:SOUR") = "EXT"), "L63 " & D())
            Press(Form.rbRefOutp1002)
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR2:ROSC:OUTP:FREQ") = "100000000" AndAlso dual.GetSetting("SOUR2:ROSC:OUTP") = "1"), "L65 " & D())
            dual.SetSetting("SOUR2:ROSC:SOUR", "INT")
            Assert.True(WaitFor(Function() Form.rbRefInt2.Checked), "L67 " & D())

            ShowTab(Form.tbCW)
            dual.SetSetting("SOUR2:ROSC:OUTP", "OFF")
            ShowTab(Form.tbReference)
            Assert.True(WaitFor(Function() Form.rbRefOutpDis2.Checked), "L72 " & D())
            ShowTab(Form.tbCW)
            dual.SetSetting("SOUR2:ROSC:OUTP", "ON")
            ShowTab(Form.tbReference)
            Assert.True(WaitFor(Function() Form.rbRefOutp1002.Checked), "L76 " & D())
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
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR1:ROSC:COUT") = "1"), "L90 " & D())
            dual.SetSetting("SOUR1:ROSC:COUT", "OFF")
            Assert.True(WaitFor(Function() Form.rb_clock_out_disable.Checked), "L92 " & D())
            Press(Form.cb_clock_in)
            Assert.True(WaitFor(Function() dual.GetSetting("SOUR1:ROSC:SOUR") = "CIN"), "L94 " & D())
            Assert.True(WaitFor(Function() Not Form.gpRefOutp.Enabled), "L95 " & D())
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
            Assert.True(WaitFor(Function() Instr.GetSetting("INIT:CONT") = "0" AndAlso Instr.GetSetting("TRIG:SOUR") = "BUS" AndAlso Instr.GetSetting("TRIG:SLOP") = "NEG"), "L109 " & D())
            Instr.ClearLog()
            Press(Form.btnInitImm)
            Press(Form.btnTrig)
            Assert.True(WaitFor(Function() Instr.Log.Contains("INIT") AndAlso Instr.Log.Contains("TRIG")), "L113 " & D())

            ' What the instrument reports is shown when the settings are read at connect.
            Instr.SetSetting("TRIG:SOUR", "EXT")
            Instr.SetSetting("TRIG:SLOP", "PN")
            Quiet()
            Ready()
            Assert.True(WaitFor(Function() Form.rbTrigSourExt1.Checked AndAlso Form.rbTrigSlopPn.Checked AndAlso Form.rbTrigContOff.Checked), "L120 " & D())
        Finally
            Press(Form.rbTrigContOn)
            Press(Form.rbTrigSourImm)
            Press(Form.rbTrigSlopPos)
        End Try
        Assert.True(WaitFor(Function() Instr.GetSetting("INIT:CONT") = "1" AndAlso Instr.GetSetting("TRIG:SOUR") = "IMM" AndAlso Instr.GetSetting("TRIG:SLOP") = "POS"), "L126 " & D())
    End Sub

    <Fact>
    Public Sub TriggerTypeEventCountAndDelay()
        Ready()
        Press(Form.rbTrigTypeGate)
        Ui(Sub()
               Form.tbTrigECO.Text = "300"
               Form.tbTrigDel.Text = "2.5"
           End Sub)
        Press(Form.btnTrigApply)
        Assert.True(Received("TRIG:DEL 2500 NS"), "L138 " & D())
        Assert.Equal("GATE", Instr.GetSetting("TRIG:TYPE"))
        Assert.Equal("256", Instr.GetSetting("TRIG:ECO"))
        Assert.Equal("256", Ui(Function() Form.tbTrigECO.Text))

        Instr.SetSetting("TRIG:TYPE", "POIN")
        Instr.SetSetting("TRIG:ECO", "7")
        Instr.SetSetting("TRIG:DEL", "4 US")
        Quiet()
        Ready()
        Assert.True(WaitFor(Function() Form.rbTrigTypePoin.Checked AndAlso Form.tbTrigECO.Text = "7" AndAlso Form.tbTrigDel.Text = "4"), "L148 " & D())

        Press(Form.rbTrigTypeNorm)
        Ui(Sub()
               Form.tbTrigECO.Text = "1"
               Form.tbTrigDel.Text = "0"
           End Sub)
        Press(Form.btnTrigApply)
        Assert.True(WaitFor(Function() Instr.GetSetting("TRIG:TYPE") = "NORM" AndAlso Instr.GetSetting("TRIG:DEL") = "0"), "L156 " & D())
    End Sub

    <Fact>
    Public Sub TriggerOutputModeAndPolarity()
        Ready()
        Press(Form.rbTrigOutGate)
        Assert.True(WaitFor(Function() Instr.GetSetting("TRIG:OUTP:MODE") = "GATE"), "L163 " & D())
        Assert.True(WaitFor(Function() Form.rbTrigOutGate.Checked), "L164 " & D())
        Press(Form.trigger_outp_polarity_inverted)
        Assert.True(WaitFor(Function() Instr.GetSetting("TRIG:OUTP:POL") = "INV"), "L166 " & D())
        Instr.SetSetting("TRIG:OUTP:POL", "NORM")
        Assert.True(WaitFor(Function() Form.trigger_outp_polarity_normal.Checked), "L168 " & D())
        Press(Form.rbTrigOutNorm)
        Assert.True(WaitFor(Function() Instr.GetSetting("TRIG:OUTP:MODE") = "NORM"), "L170 " & D())
    End Sub

    <Fact>
    Public Sub LfOutputOnSourceFrequencyAmplitudeAndShape()
        Ready()
        Press(Form.rbLfoSourTrig)
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:SOUR") = "TRIG" AndAlso Not Form.gbLfoLfg.Enabled), "L177 " & D())
        Press(Form.rbLfoSourLfg)
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:SOUR") = "LFG" AndAlso Form.gbLfoLfg.Enabled), "L179 " & D())

        TypeInto(Form.apLfoFreq, "2000")
        TypeInto(Form.apLfoAmpl, "0.5")
        Press(Form.rbLfoShapSqu)
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:FREQ") = "2000" AndAlso Instr.GetSetting("LFO:AMPL") = "0.5" AndAlso Instr.GetSetting("LFO:SHAP") = "SQU"), "L184 " & D())
        Assert.False(Ui(Function() Form.apLfoAmpl.Enabled))
        Instr.SetSetting("LFO:FREQ", "5000")
        Assert.True(WaitFor(Function() Form.apLfoFreq.GetVal() = 5000), "L187 " & D())

        Press(Form.btnLfoStat)
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:STAT") = "1" AndAlso Form.btnLfoStat.Text = "ON"), "L190 " & D())
        Press(Form.btnLfoStat)
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:STAT") = "0" AndAlso Form.btnLfoStat.Text = "OFF"), "L192 " & D())
        Press(Form.rbLfoShapSine)
        TypeInto(Form.apLfoFreq, "1000")
        TypeInto(Form.apLfoAmpl, "1")
        Assert.True(WaitFor(Function() Instr.GetSetting("LFO:SHAP") = "SINE" AndAlso Instr.GetSetting("LFO:FREQ") = "1000"), "L196 " & D())
    End Sub
End Class
