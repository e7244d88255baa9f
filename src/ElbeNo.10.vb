' Copies device settings, read as strings through uFunc.attrVal and grouped by SettingsCategory,
' into the form's controls and into APSINsettings.range_settings. Each set…Settings method reads
' its category's attributes, treats flags as on only when they equal "1" (or off when they equal
' "0"), parses numbers with APConv.StrToD, and pushes the results into check boxes, radio buttons,
' numeric controls and their limits. Times arrive in seconds and are scaled to milliseconds, or to
' microseconds for the trigger delay, before display. Modulation and mode states go through
' setBtnStatus together with setSLM or clearSLM, so a mode button and its SLM marker are changed
' in the same step. The FM method also writes the form fields fmDevMax and fmSensMax.
Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The RF button is on only for "1"; any other value, including an empty one, turns it off.
    ''' When vref_supported is "1", rbRefSlave is relabelled as a variable reference and panelRef2
    ''' is shown. Otherwise the external slave labels come back and panelRef2 is hidden, but
    ''' rbRefSlave.Visible keeps whatever it had.
    ''' </summary>
    Private Sub setChannelSettings()
        If uFunc.attrVal(SettingsCategory.channel_settings, "rf_enabled") = "1" Then
            setRFBtnOn(btnrfonoff)
        Else
            setRFBtnOff(btnrfonoff)
        End If
        If uFunc.attrVal(SettingsCategory.channel_settings, "vref_supported") = "1" Then
            Me.rbRefSlave.Visible = True
            Me.rbRefSlave.Text = LanguageHelper.getStringInCurrentLanguage("Variable")
            Me.panelRef2.Visible = True
            Me.extRefLabel2.Text = LanguageHelper.getStringInCurrentLanguage("Variable Reference")
        Else
            Me.rbRefSlave.Text = LanguageHelper.getStringInCurrentLanguage("External 100MHz (slave)")
            Me.panelRef2.Visible = False
            Me.extRefLabel2.Text = LanguageHelper.getStringInCurrentLanguage("External Reference 2")
        End If
    End Sub

    ''' <summary>
    ''' The limits are stored exactly as StrToD returns them, in the units the attributes carry. The
    ''' CW trigger flag sets the check box and the visibility of its apply button together.
    ''' </summary>
    Private Sub setFrequencySettings()
        APSINsettings.range_settings.FREQ_MAX = APConv.StrToD(uFunc.attrVal(SettingsCategory.frequency_settings, "max"))
        APSINsettings.range_settings.FREQ_MIN = APConv.StrToD(uFunc.attrVal(SettingsCategory.frequency_settings, "min"))
        If uFunc.attrVal(SettingsCategory.frequency_settings, "cw_trigger_enabled") = "1" Then
            triggerFreqCWCheckbox.Checked = True
            CWTriggerApplyFreqBtn.Visible = True
        Else
            triggerFreqCWCheckbox.Checked = False
            CWTriggerApplyFreqBtn.Visible = False
        End If

        If isDual Then
        End If

    End Sub

    Private Sub setPowerSettings()
        ' This comes from the "supported" attribute, and its only use is to set cbPowModeList when
        ' list mode is allowed.
        Dim auto_alc As Boolean = uFunc.attrVal(SettingsCategory.power_settings, "supported") = "1"
        Appwr1.SetVal(APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "power")), True)
        APSINsettings.range_settings.POW_MIN = APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "min"))
        APSINsettings.range_settings.POW_MAX = APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "max"))
        ' One "max" attribute feeds range_settings.POW_MAX and the maximum of all three power
        ' controls, so they share a single upper bound.
        Appwr1.MaxVal = APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "max"))
        apPowStar.MaxVal = APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "max"))
        apPowStop.MaxVal = APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "max"))

        ' The smallest power step the device reports is stored as the step size.
        APSINsettings.range_settings.POW_STEP = APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "power_step_min"))
        apPowStar.SetVal(APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "start")), False)
        apPowStop.SetVal(APConv.StrToD(uFunc.attrVal(SettingsCategory.power_settings, "stop")), False)

        If uFunc.attrVal(SettingsCategory.power_settings, "alc_low_noise") = "1" Then  'Low noise power mode
            cbLoNoise.Checked = True
        Else
            cbLoNoise.Checked = False
        End If
        ' The three mode flags are checked in order, and the fixed flag comes last. With
        ' power_mode_sweep "1" and power_mode_fixed "1", btnpsweep is switched on and then off
        ' again. None of these branches turns btnLsweep off.
        If uFunc.attrVal(SettingsCategory.power_settings, "power_mode_sweep") = "1" Then  'Can be only sweeped
            'access to sweeped mode
            setBtnStatus(True, btnpsweep)
        End If
        If uFunc.attrVal(SettingsCategory.power_settings, "power_mode_list") = "1" Then
            'access to sweeped mode
            setBtnStatus(True, btnLsweep)
            cbPowModeList.Checked = auto_alc
        End If
        If uFunc.attrVal(SettingsCategory.power_settings, "power_mode_fixed") = "1" Then
            setBtnStatus(False, btnpsweep)
        End If

        ' One auto_levelling flag shows or hides all four ALC group boxes together.
        Dim is_auto_alc As Boolean = uFunc.attrVal(SettingsCategory.power_settings, "auto_levelling") = "1"
        gbAlcSweFreq.Visible = is_auto_alc
        gbAlcSwePow.Visible = is_auto_alc
        gbAlcSweList.Visible = is_auto_alc
        gbPulmAlcHold.Visible = is_auto_alc
    End Sub

    Private Sub setSweepSettings()
        ' Linear spacing takes priority. The log flag is read only when lin is not "1". If neither
        ' is "1", both radio buttons keep their state.
        If uFunc.attrVal(SettingsCategory.sweep_settings, "sweep_spacing_lin") = "1" Then  'Linear sweep
            rblinear.Checked = True
        ElseIf uFunc.attrVal(SettingsCategory.sweep_settings, "sweep_spacing_log") = "1" Then 'Logaritmic sweep
            rblog.Checked = True
        End If

        'CASE THE SWEEP IS CONTINUOUS THE REPEAT COUNT IS 0
        Dim repeats As String = uFunc.attrVal(SettingsCategory.sweep_settings, "sweep_count")
        ' The frequency sweep and the power sweep share one repeat count. The text is trimmed only
        ' when it is written into the boxes.
        If repeats = "0" Then  'Infinite sweep
            FrSwInf.Checked = True
            PwSwInf.Checked = True
        Else
            FrSwInf.Checked = False
            PwSwInf.Checked = False
            repeats = repeats.Trim
            FrSwRep.Text = repeats
            PwSwRep.Text = repeats
        End If

        Dim DWELTI As Double = APConv.StrToD(uFunc.attrVal(SettingsCategory.sweep_settings, "dwell_time"))
        ' The minimum is lowered to zero before Value is set, because a NumericUpDown rejects a
        ' Value below its Minimum. The Maximum is not changed here, so the scaled value must fit
        ' under it. A dwell of 0.005 s is shown as 5 ms.
        FrSwDwTi.Minimum = 0D
        FrSwDwTi.Value = DWELTI * 1000.0
        PwSwDwTi.Minimum = 0D
        PwSwDwTi.Value = DWELTI * 1000.0
        Dim DELAY As Double = APConv.StrToD(uFunc.attrVal(SettingsCategory.sweep_settings, "delay_time"))
        ' The delay goes through the same seconds-to-milliseconds scaling into both the frequency
        ' and power sweep controls.
        FrSwOffT.Minimum = 0D
        FrSwOffT.Value = DELAY * 1000.0
        PwSwOfTi.Minimum = 0D
        PwSwOfTi.Value = DELAY * 1000.0
        Dim po As String = uFunc.attrVal(SettingsCategory.sweep_settings, "points").Trim
        FrSwPo.Text = po
        PwSwPo.Text = po

        ' Only "1" counts as an upward sweep. Any other value, including an empty one, checks
        ' FrSwRand. The power sweep direction is not touched here.
        If uFunc.attrVal(SettingsCategory.sweep_settings, "sweep_direction_up") = "1" Then 'Sweep Direction Up
            FrSwRand.Checked = False
        Else
            FrSwRand.Checked = True
        End If

        ' The device minimum is stored one microsecond lower: 0.001 becomes 0.000999.
        ' DWEL_DEL_MIN_PE is a fixed constant and is not read from the device.
        APSINsettings.range_settings.DWEL_DEL_MIN = APConv.StrToD(uFunc.attrVal(SettingsCategory.sweep_settings, "point_time_min")) - 0.000001
        APSINsettings.range_settings.DWEL_DEL_MIN_PE = 0.019999
        ' A single point_time_max bounds both dwell and delay, and both minimums are fixed at
        ' zero.
        Dim del_max As Double = APConv.StrToD(uFunc.attrVal(SettingsCategory.sweep_settings, "point_time_max"))
        APSINsettings.range_settings.DWEL_MAX = del_max
        APSINsettings.range_settings.DEL_MAX = del_max
        APSINsettings.range_settings.DWEL_MIN = 0.0
        APSINsettings.range_settings.DEL_MIN = 0.0
    End Sub

    Private Sub setListSettings()
        ' The list length limit is parsed as an integer with StrToI32, not as a double.
        APSINsettings.range_settings.LIST_LEN_MAX = APConv.StrToI32(uFunc.attrVal(SettingsCategory.list_settings, "list_points_max"))

        Dim repeats As String = uFunc.attrVal(SettingsCategory.list_settings, "list_count")
        ' A count of "0" means an endless list sweep. Any other value is copied untrimmed into
        ' tbLSweepRep, and the infinite check box keeps its state.
        If repeats = "0" Then  'Infinite sweep
            cbLSweepRepInf.Checked = True
        Else
            tbLSweepRep.Text = repeats
        End If

        ' Up takes priority, then down. If neither flag is "1", the list falls back to random
        ' order.
        If uFunc.attrVal(SettingsCategory.list_settings, "list_direction_up") = "1" Then 'Sweep Direction Up
            rbLsweepUp.Checked = True
        ElseIf uFunc.attrVal(SettingsCategory.list_settings, "list_direction_down") = "1" Then 'Sweep Direction Down
            rbLsweepDown.Checked = True
        Else
            rbLsweepRand.Checked = True
        End If
    End Sub


    Private Sub setPulseModulationSettings()
        ' If neither polarity flag is "1", cbPulmPolExt keeps its state.
        If uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "polarity_normal") = "1" Then
            cbPulmPolExt.Checked = False
        ElseIf uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "polarity_inverted") = "1" Then
            cbPulmPolExt.Checked = True
        End If

        ' Only an explicit "0" hides the external source option. An empty or missing value leaves
        ' it visible.
        If uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "source_external_supported") = "0" Then
            rbPulmExt.Visible = False
        Else
            rbPulmExt.Visible = True
        End If

        ' The three source flags are checked one after another, not as an If/ElseIf chain. If
        ' several are "1", the last one wins: bitstream, then internal, then external. Internal
        ' and bitstream both map to PULSE_INT and differ only in which pulse-select radio button
        ' is checked. setSLM runs here only if btnmod is already on from before this method;
        ' btnmod itself is updated further down.
        If uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "source_external") = "1" Then
            rbPulmExt.Checked = True
            rbPulmInt.Checked = False

            enableInternModifiers(False)
            If getBtnStatus(btnmod) Then setSLM(SLMEnum.PULSE_EXT)
        End If
        If uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "source_internal") = "1" Then
            rbPulmExt.Checked = False
            rbPulmInt.Checked = True
            rbPSelectNorm.Checked = True

            enableInternModifiers(True)
            If getBtnStatus(btnmod) Then setSLM(SLMEnum.PULSE_INT)
        End If
        If uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "source_bitstream") = "1" Then
            rbPulmExt.Checked = False
            rbPulmInt.Checked = True
            rbPSelectNonPer.Checked = True

            enableInternModifiers(True)
            If getBtnStatus(btnmod) Then setSLM(SLMEnum.PULSE_INT)
        End If

        ' The limits are scaled from seconds to milliseconds and clamped. An int_period_max of 200
        ' s becomes 200000 ms, which is cut to 99999.9999. Negative minimums become 0.
        ' pulse_width_resolution is the minimum step for both the period and the width.
        appwPulmIntPer.MinVal = Math.Max(0, APConv.StrToD(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "int_period_min")) * 1000)
        appwPulmIntPer.MaxVal = Math.Min(99999.9999, APConv.StrToD(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "int_period_max")) * 1000)
        appwPulmIntPer.MinStep = Math.Max(0, APConv.StrToD(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "pulse_width_resolution")) * 1000)
        Appulsewidth1.MinVal = Math.Max(0, APConv.StrToD(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "pulse_width_min")) * 1000)
        Appulsewidth1.MaxVal = Math.Min(99999.9999, APConv.StrToD(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "pulse_width_max")) * 1000) 'Max pulse width in second converted in milliseconds
        Appulsewidth1.MinStep = Math.Max(0, APConv.StrToD(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "pulse_width_resolution")) * 1000)

        ' The current width and period are set after their limits are in place, using the same
        ' seconds-to-milliseconds scaling.
        Appulsewidth1.SetVal(APConv.StrToD(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "pulse_width")) * 1000, False)
        appwPulmIntPer.SetVal(APConv.StrToD(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "int_period")) * 1000, False)

        ' When pulse is enabled, the SLM marker follows whichever source radio button the lines
        ' above left checked. When it is disabled, both pulse markers are cleared, whatever the
        ' source.
        If uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "enabled") = "1" Then 'Check pulse ON
            setBtnStatus(True, btnmod)
            If rbPulmExt.Checked Then
                setSLM(SLMEnum.PULSE_EXT)
                btnmod.Enabled = True
            Else
                setSLM(SLMEnum.PULSE_INT)
                btnmod.Enabled = True
            End If
        Else
            setBtnStatus(False, btnmod)
            clearSLM(SLMEnum.PULSE_EXT)
            clearSLM(SLMEnum.PULSE_INT)
        End If

    End Sub

    Public Sub setTriggerSettings()

        ' Only "0" selects continuous off. Any other value, including an empty one, selects
        ' continuous on.
        If uFunc.attrVal(SettingsCategory.trigger_settings, "initiate_continuous_enabled") = "0" Then 'Initiate continuous OFF
            rbTrigContOff.Checked = True
        Else '"1" 
            rbTrigContOn.Checked = True
        End If

        ' The source flags are separate Ifs, so if several are "1", the last assignment is applied
        ' last. source_key maps to rbTrigSourExt2 and source_external to rbTrigSourExt1.
        If uFunc.attrVal(SettingsCategory.trigger_settings, "source_immediate") = "1" Then
            rbTrigSourImm.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.trigger_settings, "source_key") = "1" Then
            rbTrigSourExt2.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.trigger_settings, "source_bus") = "1" Then
            rbTrigSourBus.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.trigger_settings, "source_external") = "1" Then
            rbTrigSourExt1.Checked = True
        End If

        ' The slope flags follow the same pattern: each "1" checks its radio button, in the order
        ' written.
        If uFunc.attrVal(SettingsCategory.trigger_settings, "slope_positive") = "1" Then
            rbTrigSlopPos.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.trigger_settings, "slope_positive_negative") = "1" Then
            rbTrigSlopPn.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.trigger_settings, "slope_negative") = "1" Then
            rbTrigSlopNeg.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.trigger_settings, "slope_negative_positive") = "1" Then
            rbTrigSlopNp.Checked = True
        End If

        '"normal": "1",
        '"point": "0",
        '"gate": "0"

        If uFunc.attrVal(SettingsCategory.trigger_settings, "type_normal") = "1" Then
            rbTrigTypeNorm.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.trigger_settings, "type_point") = "1" Then
            rbTrigTypePoin.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.trigger_settings, "type_gate") = "1" Then
            rbTrigTypeGate.Checked = True
        End If

        ' The event count is copied as text, unparsed.
        tbTrigECO.Text = uFunc.attrVal(SettingsCategory.trigger_settings, "event_count")
        Dim delay_use As Double
        Try
            ' CType parses the string with Visual Basic conversion, not APConv.StrToD. An empty or
            ' non-numeric value raises an exception, and the catch turns it into 0.0. A delay of
            ' 0.000015 s is then shown as 15.
            delay_use = CType(uFunc.attrVal(SettingsCategory.trigger_settings, "trigger_delay"), Double)
        Catch ex As System.Exception
            delay_use = 0.0
        End Try
        tbTrigDel.Text = (delay_use * 1000000.0).ToString 'Convert in Microseconds
        ' Only the first output mode flag that equals "1" applies. If none does, the radio buttons
        ' keep their state.
        If uFunc.attrVal(SettingsCategory.trigger_settings, "output_mode_normal") = "1" Then
            rbTrigOutNorm.Checked = True
        ElseIf uFunc.attrVal(SettingsCategory.trigger_settings, "output_mode_point") = "1" Then
            rbTrigOutPoin.Checked = True
        ElseIf uFunc.attrVal(SettingsCategory.trigger_settings, "output_mode_gate") = "1" Then
            rbTrigOutGate.Checked = True
        ElseIf uFunc.attrVal(SettingsCategory.trigger_settings, "output_mode_valid") = "1" Then
            rbTrigOutVal.Checked = True
        End If
        Dim ecoscpiname As String = uFunc.attrVal(SettingsCategory.trigger_settings, "trigger_event_count_enabled")
        ' The event counter group is shown when the attribute is "1" or empty. A device that does
        ' not report the attribute still gets the group.
        event_counter_groupbox.Visible = ecoscpiname = "" Or ecoscpiname = "1"
    End Sub

    Public Sub setChirpSettings()

        'Chirp RF settings
        Dim sweepTime As Double = APConv.StrToD(uFunc.attrVal(SettingsCategory.chirp_settings, "chirp_time"))
        ' A chirp time of 0.002 s becomes 2 ms before it reaches ChirpSweTime.
        sweepTime = sweepTime * 1000 'Convert in Milliseconds
        ChirpSweTime.SetVal(sweepTime, True)

        Dim chirpPeriod As Double = APConv.StrToD(uFunc.attrVal(SettingsCategory.chirp_settings, "chirp_period"))
        chirpPeriod = chirpPeriod * 1000 'Convert in Milliseconds
        ' The repetition period is set before its maximum is assigned on the next lines.
        ChirpRepetitionPeriod.SetVal(chirpPeriod, True)

        Dim chirpPeriodMax As Double = APConv.StrToD(uFunc.attrVal(SettingsCategory.chirp_settings, "chirp_period_max"))
        chirpPeriodMax = chirpPeriodMax * 1000 'Convert in Milliseconds
        ChirpRepetitionPeriod.MaxVal = chirpPeriodMax

        'chirp_count_min and chirp_count_max
        chirpCount.Minimum = CDec(APConv.StrToD(uFunc.attrVal(SettingsCategory.chirp_settings, "chirp_count_min")))
        chirpCount.Maximum = CDec(APConv.StrToD(uFunc.attrVal(SettingsCategory.chirp_settings, "chirp_count_max")))

        ' The center frequency limits come from the frequency category and are divided by
        ' 1,000,000, so 6000000000 becomes 6000. They are applied only when the attribute is not
        ' empty.
        If uFunc.attrVal(SettingsCategory.frequency_settings, "min") <> "" Then
            ChirpCenterFreq.MinVal = APConv.StrToD(uFunc.attrVal(SettingsCategory.frequency_settings, "min")) / 1000000
        End If

        If uFunc.attrVal(SettingsCategory.frequency_settings, "max") <> "" Then
            ChirpCenterFreq.MaxVal = APConv.StrToD(uFunc.attrVal(SettingsCategory.frequency_settings, "max")) / 1000000
        End If

        ' "INF" disables the count box and checks chirpCountInf. A numeric count is applied only
        ' if it lies within the limits set above; otherwise the box keeps its previous value. The
        ' infinite check box is not cleared in this branch.
        If uFunc.attrVal(SettingsCategory.chirp_settings, "chirp_count") = "INF" Then
            chirpCount.Enabled = False
            chirpCountInf.Checked = True
        Else
            chirpCount.Enabled = True
            Dim chirpCountVal As Double = APConv.StrToD(uFunc.attrVal(SettingsCategory.chirp_settings, "chirp_count"))
            If (chirpCountVal <= chirpCount.Maximum And chirpCountVal >= chirpCount.Minimum) Then chirpCount.Value = chirpCountVal
        End If

        ' The four direction flags reduce to a start direction plus a bidirectional flag: up_down
        ' means up and bidirectional, down_up means down and bidirectional. If several flags are
        ' "1", the later checks override the earlier ones.
        If uFunc.attrVal(SettingsCategory.chirp_settings, "direction_down") = "1" Then
            chirpDirDown.Checked = True
            chirpBiDir.Checked = False
        End If
        If uFunc.attrVal(SettingsCategory.chirp_settings, "direction_up") = "1" Then
            chirpDirUp.Checked = True
            chirpBiDir.Checked = False
        End If
        If uFunc.attrVal(SettingsCategory.chirp_settings, "direction_up_down") = "1" Then
            chirpDirUp.Checked = True
            chirpBiDir.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.chirp_settings, "direction_down_up") = "1" Then
            chirpDirDown.Checked = True
            chirpBiDir.Checked = True
        End If

        ' The chirp button and the CHIRP SLM marker are switched together.
        If uFunc.attrVal(SettingsCategory.chirp_settings, "frequency_mode_chirp") = "1" Then  'Check Chirp ON
            setBtnStatus(True, btnChirpStart)
            setSLM(SLMEnum.CHIRP)
        Else
            setBtnStatus(False, btnChirpStart)
            clearSLM(SLMEnum.CHIRP)
        End If

        ' The fixed flag is checked after the sweep flag, so it switches btnsweep off even when
        ' the sweep flag has just switched it on. The list flag also checks cbFreqModeList.
        If uFunc.attrVal(SettingsCategory.chirp_settings, "frequency_mode_sweep") = "1" Then  'Check Chirp Advanced Sweeper ON

            setBtnStatus(True, btnsweep)

        End If
        If uFunc.attrVal(SettingsCategory.chirp_settings, "frequency_mode_list") = "1" Then

            setBtnStatus(True, btnLsweep)
            cbFreqModeList.Checked = True
        End If
        If uFunc.attrVal(SettingsCategory.chirp_settings, "frequency_mode_fixed") = "1" Then
            setBtnStatus(False, btnsweep)
        End If

    End Sub
    Private Sub setFrequencyModulationSettings()
        Dim d As String = uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "deviation_max")

        ' We're checking two things:
        '    1. if the attribute was not specified 
        '    2. if the value of the attribute is valid (i.e. not empty)
        If d <> "" Then
            ' When the attribute is empty, fmDevRange() supplies the maximum instead.
            fmDevMax = APConv.StrToD(d)
        Else
            fmDevMax = fmDevRange()
        End If

        ' The number of integer digits is floor(log10(max)) + 1, so 1000000 gives 7. A maximum of
        ' zero or below skips Log10 and leaves 0. Max clamps small fractions: 0.05 gives
        ' floor(-1.30) + 1 = -1, which becomes 0.
        Dim n_digits_int As Double = 0
        If fmDevMax > 0 Then
            n_digits_int = Math.Floor(Math.Log10(fmDevMax)) + 1D
        End If
        apFmSensDev.DigitsInt = Math.Max(n_digits_int, 0)
        apFmSensDev.MaxVal = fmDevMax

        Dim dm As String = uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "deviation_min")
        If dm <> "" Then
            apFmSensDev.MinVal = APConv.StrToD(dm)
        End If

        Dim s As String = uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "sensitivity_max")

        If s <> "" Then
            ' As with the deviation, fmSensRange() supplies the sensitivity maximum when the
            ' attribute is empty.
            fmSensMax = APConv.StrToD(s)
        Else
            fmSensMax = fmSensRange()
        End If

        ' This reads the source radio button as it was before this method sets it further down. If
        ' the external source is still checked from earlier, the sensitivity maximum replaces
        ' fmDevMax as the control's upper bound.
        If rbFmpmSourExt.Checked Then
            apFmSensDev.MaxVal = fmSensMax
        End If

        ' The deviation and sensitivity values go through the form's GUI setters rather than
        ' straight into the controls.
        setFmDevValue_GUI(APConv.StrToD(uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "deviation")))
        setFmSensValue_GUI(APConv.StrToD(uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "sensitivity")))
        ' The attribute string is used directly as a Boolean condition, so it must be text Visual
        ' Basic can convert, such as "1", "0", "True" or "False". If the FM button is already on,
        ' the matching SLM marker is set.
        If uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "source_external") Then
            rbFmpmSourExt.Checked = True
            rbFmpmSourInt.Checked = False
            If getBtnStatus(btnFmStat) Then setSLM(SLMEnum.FM_EXT)
        Else
            rbFmpmSourExt.Checked = False
            rbFmpmSourInt.Checked = True
            If getBtnStatus(btnFmStat) Then setSLM(SLMEnum.FM_INT)
        End If
        ' The coupling flag is converted the same way: true selects AC, anything else selects DC.
        If uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "coupling_AC") Then
            rbFmCoupAc.Checked = True
            rbFmCoupDc.Checked = False
        Else
            rbFmCoupDc.Checked = True
            rbFmCoupAc.Checked = False
        End If
        apFmPmFreq.SetVal(APConv.StrToD(uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "internal_frequency")), True)

        ' The shapes are checked separately, so if several are true, the last one checked
        ' (triangle) ends up selected.
        If uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "internal_shape_rampup") Then rbFmRampUpShape.Checked = True
        If uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "internal_shape_rampdown") Then rbFmRampDownShape.Checked = True
        If uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "internal_shape_sine") Then rbFmSineShape.Checked = True
        If uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "internal_shape_square") Then rbFmFsShape.Checked = True
        If uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "internal_shape_triangle") Then rbFmTriangleShape.Checked = True

        ' FM is switched on only when enabled is "1" and conflictsList contains neither "FM INT"
        ' nor "FM EXT". Otherwise the button goes off and both FM markers are cleared.
        If uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "enabled") = "1" And Not (conflictsList.Contains("FM INT") Or conflictsList.Contains("FM EXT")) Then
            setBtnStatus(True, btnFmStat)
            If rbFmpmSourExt.Checked Then
                setSLM(SLMEnum.FM_EXT)
            Else
                setSLM(SLMEnum.FM_INT)
            End If
        Else
            setBtnStatus(False, btnFmStat)
            clearSLM(SLMEnum.FM_EXT)
            clearSLM(SLMEnum.FM_INT)
        End If
        Dim returnFront As Boolean = False
        ' TabCount is used as a Boolean, so any non-zero count passes. When the FM tab is already
        ' in front, it is selected again here and once more after apFmPmFreq gets its new digits
        ' and maximum. If another tab is in front, no tab is selected.
        If tabs_front.TabCount Then
            If tabs_front.SelectedTab.Name = "tbFM" Then
                tabs_front.SelectTab(tbFM)
                returnFront = True
            End If
        End If

        Dim mx As String = uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "internal_frequency_max")
        If mx <> "" Then
            ' Integer digits for the internal frequency maximum, e.g. 50000 gives Floor(4.70) + 1 =
            ' 5.
            n_digits_int = Math.Floor(Math.Log10(APConv.StrToD(mx))) + 1
            apFmPmFreq.DigitsInt = n_digits_int
            apFmPmFreq.MaxVal = APConv.StrToD(mx)
        End If

        If returnFront Then
            tabs_front.SelectTab(tbFM)
        End If

        Dim mn As String = uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "internal_frequency_min")

        If mn <> "" Then
            Dim mn_ As Double = APConv.StrToD(mn)
            ' The fractional digits come from the fractional part of the minimum. 0.01 gives
            ' |log10(0.01)| = 2. A whole-number minimum gives 0. A fraction such as 0.05 gives
            ' about 1.30 before it is assigned to DigitsFrac.
            Dim n_digits_frac As Double = mn_ - Math.Floor(mn_)
            If n_digits_frac <> 0 Then n_digits_frac = Math.Abs(Math.Log10(n_digits_frac))
            apFmPmFreq.DigitsFrac = n_digits_frac
            apFmPmFreq.MinVal = mn_
        End If
    End Sub

End Class
