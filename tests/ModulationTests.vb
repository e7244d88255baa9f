Imports System.Reflection
Imports ElbeNo

''' <summary>The jobs of tab MODULATION (pulse and its bit editor, AM, FM, PM, chirp, VOR, ILS, DME)
''' through the real main window against the instrument stand-in.</summary>
Public Class ModulationTests

    ' ------------------------------------------------------------------ what a user does

    ''' <summary>Shows tab MODULATION and the given sub-tab, connected.</summary>
    Private Shared Sub ShowTab(page As TabPage)
        ' ShowTab is the first step of every test here. It connects, waits for the instrument
        ' traffic that connecting sets off to settle, selects the tab, and then empties the log so
        ' that later Received checks only match commands the test itself causes.
        Connect()
        ' The settings load that follows the connection (and the channel read by the first poll)
        ' has ended once a job queued behind it has run.
        For i = 1 To 2
            ' Each round queues an APWAITFORDONE job whose callback sets done, then waits up to 20
            ' for it. The second round waits out work that was queued while the first round was
            ' still pending.
            Dim done = False
            Ui(Sub() Form.apc.AJob(New APWAITFORDONE(Sub() done = True)))
            Assert.True(WaitFor(Function() done, 20))
        Next
        Ui(Sub()
               ' The top tab is found by its caption text, so First throws if no tab is captioned
               ' exactly "MODULATION".
               Form.tabs.SelectedTab = Form.tabs.TabPages.Cast(Of TabPage).First(Function(p) p.Text = "MODULATION")
               Form.tabs_front.SelectedTab = page
           End Sub)
        ' Without this, commands sent by the settings load could satisfy a Received check before
        ' the test's own action has sent anything.
        Instr.ClearLog()
    End Sub

    ' A DME read-back of the settings load still on its way may overwrite a first entry.
    Private Shared Function Sticks(c As Control, text As String, header As String, expected As String) As Boolean
        ' Types the text up to five times, each time waiting with a limit of 2 for the setting to
        ' read expected, and returns False only if all five tries fail. For example, typing 4 for
        ' "DME:PWIDth" passes once the instrument holds 4E-06 and nothing overwrites it.
        For i = 1 To 5
            TypeIn(c, text)
            If WaitFor(Function() Setting(header) = expected, 2) Then Return True
        Next
        Return False
    End Function

    Private Shared Function Setting(header As String) As String
        ' Checks read the value the instrument holds rather than a control's text, so they confirm
        ' what was actually applied.
        Return Instr.GetSetting(header)
    End Function

    Private Shared Function IsOn(b As Button) As Boolean
        ' A button counts as on only when its caption is exactly "ON". Under another caption
        ' language this is false whatever the state, which is why the Russian part of the AM test
        ' checks the setting instead.
        Return Ui(Function() b.Text = "ON")
    End Function

    ' ------------------------------------------------------------------ one test per job

    <Fact>
    Public Sub PulseSendsItsSettingsAndSwitchesOnAndOff()
        ShowTab(Form.tbPulm)
        ' The box works in milliseconds: 0.5 is sent as "0.5MS" and held in seconds as 0.0005,
        ' which is checked near the end.
        TypeIn(Form.Appulsewidth1, "0.5")
        Assert.True(Received("PULM:INT:WIDT 0.5MS"))
        TypeIn(Form.appwPulmIntPer, "2")
        Assert.True(Received("PULM:INT:PER 2MS"))
        ' Ticking the polarity box sends INV; unticking it later must bring the setting back to
        ' NORM.
        Click(Form.cbPulmPolExt)
        Assert.True(Received("PULM:POL INV"))
        Click(Form.btnmod)
        Assert.True(Received("PULM:STAT ON"))
        ' The setting is read right after Received without WaitFor, so the command is expected to
        ' be applied by the time it appears in the log.
        Assert.Equal("1", Setting("PULM:STAT"))
        Assert.True(IsOn(Form.btnmod))
        ' A source change while ON switches pulse off around it and on again.
        Click(Form.rbPulmExt)
        ' Only the end state is checked: the source must have changed, and STAT must be back at 1
        ' once the off/on pair has run.
        Assert.True(WaitFor(Function() Setting("PULM:SOUR") = "EXT" AndAlso Setting("PULM:STAT") = "1"))
        Click(Form.rbPulmInt)
        Assert.True(WaitFor(Function() Setting("PULM:SOUR") = "INT" AndAlso Setting("PULM:STAT") = "1"))
        Assert.True(IsOn(Form.btnmod))
        Click(Form.btnmod)
        Assert.True(Received("PULM:STAT OFF"))
        Assert.True(WaitFor(Function() Not IsOn(Form.btnmod)))
        Click(Form.cbPulmPolExt)
        Assert.True(WaitFor(Function() Setting("PULM:POL") = "NORM"))
        ' 0.5 ms and 2 ms read back in seconds as 0.0005 and 0.002, showing that the typed values
        ' survived the source changes and the ON/OFF cycle.
        Assert.Equal("0.0005", Setting("PULM:INT:WIDT"))
        Assert.Equal("0.002", Setting("PULM:INT:PER"))

        ' Bit-train mode loads the pattern and shows the instrument's bit time in the width box.
        Instr.SetSetting("PULM:BITS:TIME", "0.0007")
        Click(Form.rbPSelectNonPer)
        Assert.True(Received("PULM:SOUR BITS"))
        Assert.True(WaitFor(Function() Form.Appulsewidth1.GetVal() = 0.7))
        ' Likewise, a normal width of 0.0003 s must appear as 0.3 on switching back, proving the
        ' box is reloaded from the other setting rather than left at 0.7.
        Instr.SetSetting("PULM:INT:WIDT", "0.0003")
        Click(Form.rbPSelectNorm)
        Assert.True(WaitFor(Function() Form.Appulsewidth1.GetVal() = 0.3))
        Assert.Equal("INT", Setting("PULM:SOUR"))
    End Sub

    <Fact>
    Public Sub PulseBitEditorSendsPatternAndStartBit()
        ShowTab(Form.tbPulm)
        Click(Form.rbPSelectNonPer)
        ' The click is posted with BeginInvoke so the call returns at once even if the button
        ' opens the editor modally. The editor is then found by polling OpenForms until it is
        ' visible.
        Ui(Sub() Form.BeginInvoke(Sub() Form.btnPulmEditor.PerformClick()))
        Dim ed As PulmBitEditor = Nothing
        Assert.True(WaitFor(Function()
                                ed = Application.OpenForms.OfType(Of PulmBitEditor)().FirstOrDefault()
                                Return ed IsNot Nothing AndAlso ed.Visible
                            End Function))
        Ui(Sub()
               ' Seven bits with start bit 3. OK must send both the pattern and the start bit and
               ' close the editor, which the following checks confirm in that order.
               ed.tbBits.Text = "1011001"
               ed.nudStartBit.Text = "3"
               ed.btnOK.PerformClick()
           End Sub)
        Assert.True(Received("PULM:BITS 1011001"))
        Assert.True(Received("PULM:BITS:STAR 3"))
        Assert.Equal("1011001", Setting("PULM:BITS"))
        Assert.True(WaitFor(Function() Not Application.OpenForms.OfType(Of PulmBitEditor)().Any()))
        ' Returning to normal mode leaves the source at INT for the tests that follow.
        Click(Form.rbPSelectNorm)
        Assert.True(WaitFor(Function() Setting("PULM:SOUR") = "INT"))
    End Sub

    <Fact>
    Public Sub AmSendsItsSettingsAndSwitchesOnAndOff()
        ShowTab(Form.tbAM)
        ' The stand-in's maximum, 100000, takes six integer digits.
        Assert.Equal(6, Ui(Function() Form.apAmIntFreq.DigitsInt))
        ' 2500 is sent as a bare number, while a depth of 40 goes out as "40PCT" and reads back as
        ' the fraction 0.4 at the end.
        TypeIn(Form.apAmIntFreq, "2500")
        Assert.True(Received("AM:INT:FREQ 2500"))
        TypeIn(Form.apAmDept, "40")
        Assert.True(Received("AM:DEPT 40PCT"))
        Click(Form.rbAmIntShapSqu)
        Assert.True(WaitFor(Function() Setting("AM:INT:SHAP") = "SQU"))
        Click(Form.btnAMStat)
        Assert.True(Received("AM:STAT ON"))
        Assert.Equal("1", Setting("AM:STAT"))
        Assert.True(WaitFor(Function() IsOn(Form.btnAMStat)))
        Click(Form.btnAMStat)
        Assert.True(Received("AM:STAT OFF"))
        Assert.True(WaitFor(Function() Not IsOn(Form.btnAMStat)))
        ' In Russian the button's caption is the Russian one.
        Ui(Sub() Form.ToolStripComboBox_Language.SelectedIndex = 1)
        Try
            ' IsOn cannot be used here, so each click is checked through AM:STAT alone.
            Click(Form.btnAMStat)
            Assert.True(WaitFor(Function() Setting("AM:STAT") = "1"))
            Click(Form.btnAMStat)
            Assert.True(WaitFor(Function() Setting("AM:STAT") = "0"))
        Finally
            Ui(Sub() Form.ToolStripComboBox_Language.SelectedIndex = 0)
        End Try
        Click(Form.rbAmSourExt)
        Assert.True(WaitFor(Function() Setting("AM:SOUR") = "EXT"))
        ' In external mode the box holds sensitivity in percent, so 70 is sent as 0.7.
        TypeIn(Form.apAmSens, "70")
        Assert.True(Received("AM:SENS 0.7"))
        Click(Form.rbAmSourInt)
        Click(Form.rbAmIntShapSine)
        Assert.True(WaitFor(Function() Setting("AM:SOUR") = "INT" AndAlso Setting("AM:INT:SHAP") = "SINE"))
        ' The depth of 40 typed in internal mode is still held as 0.4 after the source and shape
        ' round trip.
        Assert.Equal("0.4", Setting("AM:DEPT"))
    End Sub

    <Fact>
    Public Sub FmSendsItsSettingsAndSwitchesOnAndOff()
        ShowTab(Form.tbFM)
        ' The same box sends FM:DEV with the internal source and FM:SENS with the external source,
        ' as the second entry of 5000 below shows.
        TypeIn(Form.apFmSensDev, "25000")
        Assert.True(Received("FM:DEV 25000"))
        TypeIn(Form.apFmPmFreq, "2000")
        Assert.True(Received("FM:INT:FREQ 2000"))
        Click(Form.rbFmTriangleShape)
        Assert.True(WaitFor(Function() Setting("FM:INT:SHAP") = "TRI"))
        Click(Form.btnFmStat)
        Assert.True(Received("FM:STAT ON"))
        Assert.Equal("1", Setting("FM:STAT"))
        Assert.True(WaitFor(Function() IsOn(Form.btnFmStat)))
        Click(Form.btnFmStat)
        Assert.True(Received("FM:STAT OFF"))
        Assert.True(WaitFor(Function() Not IsOn(Form.btnFmStat)))
        Click(Form.rbFmpmSourExt)
        Assert.True(WaitFor(Function() Setting("FM:SOUR") = "EXT"))
        Click(Form.rbFmCoupAc)
        Assert.True(WaitFor(Function() Setting("FM:COUP") = "AC"))
        ' Now that the source is EXT, this value must go out as sensitivity rather than deviation.
        TypeIn(Form.apFmSensDev, "5000")
        Assert.True(Received("FM:SENS 5000"))
        Click(Form.rbFmCoupDc)
        Click(Form.rbFmpmSourInt)
        Click(Form.rbFmSineShape)
        Assert.True(WaitFor(Function() Setting("FM:SOUR") = "INT" AndAlso Setting("FM:COUP") = "DC" AndAlso Setting("FM:INT:SHAP") = "SINE"))
        ' The later 5000 went to sensitivity, so deviation still holds the 25000 typed first.
        Assert.Equal("25000", Setting("FM:DEV"))
        Assert.Equal("2000", Setting("FM:INT:FREQ"))
    End Sub

    <Fact>
    Public Sub PmSendsItsSettingsAndSwitchesOnAndOff()
        ShowTab(Form.tbPM)
        ' As with FM, this box sends PM:DEV with the internal source and PM:SENS once the source
        ' is external.
        TypeIn(Form.apPmSensDev, "2")
        Assert.True(Received("PM:DEV 2"), "L187")
        TypeIn(Form.pmFreq, "3000")
        Assert.True(Received("PM:INT:FREQ 3000"), "L189")
        Click(Form.rbPmTriShape)
        Assert.True(WaitFor(Function() Setting("PM:INT:SHAP") = "TRI"), "L191")
        Click(Form.btnPmStat)
        Assert.True(Received("PM:STAT ON"), "L193")
        Assert.Equal("1", Setting("PM:STAT"))
        Assert.True(WaitFor(Function() IsOn(Form.btnPmStat)), "L195")
        Click(Form.btnPmStat)
        Assert.True(Received("PM:STAT OFF"), "L197")
        Assert.True(WaitFor(Function() Not IsOn(Form.btnPmStat)), "L198")
        ' The button shows what the instrument reports.
        Instr.SetSetting("PM:STAT", "1")
        Assert.True(WaitFor(Function() IsOn(Form.btnPmStat)), "L201")
        Instr.SetSetting("PM:STAT", "0")
        Assert.True(WaitFor(Function() Not IsOn(Form.btnPmStat)), "L203")
        Click(Form.rbPmExt)
        Assert.True(WaitFor(Function() Setting("PM:SOUR") = "EXT"), "L205")
        TypeIn(Form.apPmSensDev, "3")
        Assert.True(Received("PM:SENS 3"), "L207")
        Click(Form.rbPmInt)
        Click(Form.rbPmSineShape)
        Assert.True(WaitFor(Function() Setting("PM:SOUR") = "INT" AndAlso Setting("PM:INT:SHAP") = "SINE"), "L210")
        ' Deviation keeps 2 because the later 3 was sent as sensitivity.
        Assert.Equal("2", Setting("PM:DEV"))
    End Sub

    <Fact>
    Public Sub ChirpSendsItsSettingsAndStartsAndStops()
        ShowTab(Form.tbCHIRP)
        ' Frequencies are sent with an MHZ suffix and times with ms; 5 ms and 8 ms read back in
        ' seconds as 0.005 and 0.008 at the end.
        TypeIn(Form.ChirpCenterFreq, "1500")
        Assert.True(Received("FREQ:CENT 1500MHZ"))
        TypeIn(Form.ChirpFreqSpan, "20")
        Assert.True(Received("FREQ:SPAN 20MHZ"))
        TypeIn(Form.ChirpSweTime, "5")
        Assert.True(Received("CHIR:TIME 5ms"))
        TypeIn(Form.ChirpRepetitionPeriod, "8")
        Assert.True(Received("CHIR:PER 8ms"))
        ' Setting Value directly must send the count without any further click.
        Ui(Sub() Form.chirpCount.Value = 3)
        Assert.True(Received("CHIR:COUN 3"))
        Click(Form.chirpDirDown)
        Assert.True(WaitFor(Function() Setting("CHIR:DIR") = "DOWN"))
        Click(Form.chirpBiDir)
        Assert.True(WaitFor(Function() Setting("CHIR:DIR") = "DU"))
        ' "Disable RF when idle" has no read-back: the box starts ticked whatever the instrument holds.
        Dim blank = Ui(Function() Form.cbChirpBlankRF.Checked)
        Click(Form.cbChirpBlankRF)
        ' The expected value is the opposite of the box's start state: a box that started ticked
        ' must send 0 after the click, and one that started clear must send 1.
        Assert.True(WaitFor(Function() Setting("CHIR:BLAN") = If(blank, "0", "1")))
        ' Switching to an infinite count replaces the count of 3 with INF.
        Click(Form.chirpCountInf)
        Assert.True(Received("CHIR:COUN INF"))

        ' Start puts the instrument into chirp frequency mode and the button shows ON; the second
        ' click must return the mode to FIX.
        Click(Form.btnChirpStart)
        Assert.True(Received("FREQ:MODE CHIR"))
        Assert.Equal("CHIR", Setting("FREQ:MODE"))
        Assert.True(IsOn(Form.btnChirpStart))
        Click(Form.btnChirpStart)
        Assert.True(WaitFor(Function() Setting("FREQ:MODE") = "FIX"))
        Assert.True(WaitFor(Function() Not IsOn(Form.btnChirpStart)))

        ' Undoes each change so the chirp controls are back in a finite, upward state, which
        ' FiniteChirpEndsAndCanBeStartedAgain asserts at its start.
        Click(Form.chirpCountInf)
        Click(Form.cbChirpBlankRF)
        Click(Form.chirpBiDir)
        Click(Form.chirpDirUp)
        Ui(Sub() Form.chirpCount.Value = 1)
        ' Blanking must be back at its start value, the reverse of the earlier check.
        Assert.True(WaitFor(Function() Setting("CHIR:DIR") = "UP" AndAlso Setting("CHIR:BLAN") = If(blank, "1", "0") AndAlso Setting("CHIR:COUN") = "1"))
        Assert.Equal("0.005", Setting("CHIR:TIME"))
        Assert.Equal("0.008", Setting("CHIR:PER"))
    End Sub

    <Fact>
    Public Sub VorAndItsIdentifierFollowTheControls()
        ShowTab(Form.tbVOR)
        Click(Form.rbVorNorth)
        ' The bearing is set in radians; 1.5707963 is 90 degrees, so the bearing box must show 90
        ' within 0.01 once VOR starts.
        Instr.SetSetting("VOR:BEAR", "1.5707963")
        ' Starting with North selected sends both VOR ON and the test mode NORTH.
        Click(Form.btnVORstart)
        Assert.True(Received("VOR ON"))
        Assert.True(Received("VOR:TEST NORTH"))
        Assert.Equal("1", Setting("VOR"))
        Assert.True(WaitFor(Function() Math.Abs(Form.Apc_VorBear.GetVal() - 90) < 0.01))
        ' Changing the test mode while running must change only VOR:TEST and leave VOR on.
        Click(Form.rbVorEast)
        Assert.True(WaitFor(Function() Setting("VOR:TEST") = "EAST"))
        Assert.True(IsOn(Form.btnVORstart))
        Click(Form.rbVorMan)
        ' Manual mode sends the bearing in radians, so 45 degrees becomes 0.785. The AM0 box works
        ' in percent, with 25 going out as 0.25.
        TypeIn(Form.Apc_VorBear, "45")
        Assert.True(Received("VOR:BEAR 0.785"))
        TypeIn(Form.Apc_VorAm0, "25")
        Assert.True(Received("VOR:AM0 0.25"))
        TypeIn(Form.Apc_VorFm, "15")
        Assert.True(Received("VOR:FM:IND 15"))
        Click(Form.btnVORstart)
        Assert.True(Received("VOR OFF"))
        Assert.True(WaitFor(Function() Setting("VOR") = "0" AndAlso Not IsOn(Form.btnVORstart)))
        ' North is selected again so a later run begins from the same mode.
        Click(Form.rbVorNorth)

        Click(Form.rb_vor_id_on)
        Assert.True(WaitFor(Function() Setting("VOR:IDEN:STAT") = "1"))
        Click(Form.rb_vor_mode_continuous)
        Assert.True(WaitFor(Function() Setting("VOR:IDEN:MODE") = "CONT"))
        ' The identifier text reaches the instrument only through the send button, not through
        ' typing.
        Ui(Sub() Form.id_string.Text = "XY12")
        Click(Form.btn_vor_id_send)
        Assert.True(WaitFor(Function() Setting("VOR:IDEN") = "XY12"))
        Click(Form.rb_vor_mode_periodic)
        Click(Form.rb_vor_id_off)
        Assert.True(WaitFor(Function() Setting("VOR:IDEN:STAT") = "0" AndAlso Setting("VOR:IDEN:MODE") = "PER"))
    End Sub

    <Fact>
    Public Sub IlsAndItsGlideSlopeIdentifierFollowTheControls()
        ShowTab(Form.tbILS)
        ' Localizer with the centerline test gives DDM0. An AM0 of 0.15 set on the instrument must
        ' appear as 15 in the box after start.
        Click(Form.rbIlsLoc)
        Click(Form.rbLocCenterline)
        Instr.SetSetting("ILS:LOC:AM0", "0.15")
        Click(Form.ILSstart)
        Assert.True(Received("ILS:LOC ON"))
        Assert.True(Received("ILS:LOC:TEST DDM0"))
        Assert.Equal("1", Setting("ILS:LOC"))
        Assert.True(WaitFor(Function() Form.Apc_IlsAm0.GetVal() = 15))
        Click(Form.rbLocRight)
        Assert.True(WaitFor(Function() Setting("ILS:LOC:TEST") = "RIGHT"))
        ' Switching to glide slope while running must turn the localizer off and the glide slope
        ' on, with its own test mode UP, and leave the button ON.
        Click(Form.rbIlsGs)
        Click(Form.rbGsUp)
        Assert.True(WaitFor(Function() Setting("ILS:GS") = "1" AndAlso Setting("ILS:LOC") = "0" AndAlso Setting("ILS:GS:TEST") = "UP"))
        Assert.True(IsOn(Form.ILSstart))
        Click(Form.rbGsMan)
        ' 35 percent is held as 0.35.
        TypeIn(Form.Apc_IlsAm1, "35")
        Assert.True(WaitFor(Function() Setting("ILS:GS:AM1") = "0.35"))
        Click(Form.ILSstart)
        Assert.True(WaitFor(Function() Setting("ILS:GS") = "0" AndAlso Not IsOn(Form.ILSstart)))

        ' The identifier controls on this tab drive the glide-slope identifier settings.
        Click(Form.rb_ils_id_on)
        Assert.True(WaitFor(Function() Setting("ILS:GS:IDEN:STAT") = "1"))
        Click(Form.rb_ils_rep_mode_continuous)
        Assert.True(WaitFor(Function() Setting("ILS:GS:IDEN:MODE") = "CONT"))
        Ui(Sub() Form.tb_ils_id_string.Text = "AB34")
        Click(Form.btn_ils_id_send)
        Assert.True(WaitFor(Function() Setting("ILS:GS:IDEN") = "AB34"))
        Click(Form.rb_ils_rep_mode_periodic)
        Click(Form.rb_ils_id_off)
        ' Restores localizer centerline for later runs; the final check covers only the identifier
        ' settings.
        Click(Form.rbIlsLoc)
        Click(Form.rbLocCenterline)
        Assert.True(WaitFor(Function() Setting("ILS:GS:IDEN:STAT") = "0" AndAlso Setting("ILS:GS:IDEN:MODE") = "PER"))
    End Sub

    <Fact>
    Public Sub DmeSendsPulseShapeFilterStateAndDelays()
        ShowTab(Form.tab_dme)
        ' Times are typed in microseconds and held in seconds: 4 becomes 4E-06 and 36 becomes
        ' 3.6E-05.
        Assert.True(Sticks(Form.input_pulse_width, "4", "DME:PWIDth", "4E-06"))
        Assert.True(Sticks(Form.input_pulse_pair_spacing, "36", "DME:PSPAcing", "3.6E-05"))
        Click(Form.rb_dme_filter_cos)
        Assert.True(WaitFor(Function() Setting("DME:FILTer") = "COS"))
        Click(Form.btn_dme_state)
        Assert.True(WaitFor(Function() Setting("DME:STAT") = "1" AndAlso IsOn(Form.btn_dme_state)))
        Click(Form.btn_dme_state)
        Assert.True(WaitFor(Function() Setting("DME:STAT") = "0" AndAlso Not IsOn(Form.btn_dme_state)))

        ' The selection is cleared before adding. The check below expects the new 60 µs entry,
        ' 6E-05, at the end of the list, so its index is the old count, before.
        Ui(Sub() Form.lbx_dme_pulse_pair_delays.SelectedIndex = -1)
        Dim before = Ui(Function() Form.lbx_dme_pulse_pair_delays.Items.Count)
        TypeIn(Form.input_delay_between_pulse_pairs, "60")
        Click(Form.btn_dme_add_delay_entry)
        Assert.True(WaitFor(Function() Setting("DME:DEL").EndsWith(",6E-05")))
        ' Selecting index before picks the new entry for the move and remove buttons.
        Ui(Sub() Form.lbx_dme_pulse_pair_delays.SelectedIndex = before)
        Click(Form.btn_dme_move_delay_entry_up)
        ' With one earlier entry, moving up puts the new one first, so the list starts with
        ' "6E-05,". For any other count the expected prefix is empty, which every string starts
        ' with.
        Assert.True(WaitFor(Function() Setting("DME:DEL").StartsWith(If(before = 1, "6E-05,", ""))))
        Click(Form.btn_dme_remove_selected_delay_entry)
        ' Removing the selected entry must drop 6E-05 and bring the list back to its old count.
        Assert.True(WaitFor(Function() Not Setting("DME:DEL").Contains("6E-05")))
        Assert.Equal(before, Ui(Function() Form.lbx_dme_pulse_pair_delays.Items.Count))
        ' The filter goes back to GAUSS for later runs.
        Click(Form.rb_dme_filter_gauss)
        Assert.True(WaitFor(Function() Setting("DME:FILTer") = "GAUSS"))
    End Sub

    ' ------------------------------------------------------------------ rules the jobs rest on

    <Fact>
    Public Sub FiniteChirpEndsAndCanBeStartedAgain()
        ShowTab(Form.tbCHIRP)
        ' The chirp can end by itself only with a continuous trigger, an immediate source and a
        ' finite count, so the test checks these start conditions before relying on them.
        Assert.True(Ui(Function() Form.rbTrigContOn.Checked AndAlso Form.rbTrigSourImm.Checked AndAlso Not Form.chirpCountInf.Checked))
        ' Two passes prove that a finished chirp can be started again. The log is cleared on each
        ' pass so the second pass cannot match commands from the first.
        For pass = 1 To 2
            Instr.ClearLog()
            Click(Form.btnChirpStart)
            Assert.True(Received("FREQ:MODE CHIR"), "chirp not started, pass " & pass)
            ' The stand-in ends the single chirp; the program returns to a fixed frequency.
            Assert.True(Received("FREQ:MODE FIX"))
            ' The button must also fall back from ON once the mode returns to FIX.
            Assert.True(WaitFor(Function() Not IsOn(Form.btnChirpStart)))
        Next
        Assert.Equal("FIX", Setting("FREQ:MODE"))
    End Sub
End Class
