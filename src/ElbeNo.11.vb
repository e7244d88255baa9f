' Fills the form's controls with values, limits, digit counts, radio choices and status buttons,
' either from stored settings categories or from replies to instrument queries. The setX Settings
' readers pull each value as a string through attrVal and convert it with StrToD, or use it
' directly as a Boolean under Option Strict Off. The callbacks receive a ViStatus and a reply
' string and change the form only when the status is VI_SUCCESS. Both paths share the pmDevMax,
' pmSensMax, fmDevMax and fmSensMax fields, conflictsList, and the setSLM/clearSLM indicators.
' Several controls take limits from one call and values from another, so the order in which those
' calls land decides what is shown.
Option Strict Off
Option Explicit On
Imports apcontrol
Imports MessagingToolkit.Barcode
Imports System.Environment
Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every settings lookup in this file goes through this wrapper, which passes the category and
    ''' key straight on to uFunc.attrVal and returns its string unchanged.
    ''' </summary>
    Private Function attrVal(ByVal cat As SettingsCategory, ByVal name As String) As String
        Return uFunc.attrVal(cat, name)
    End Function

    ''' <summary>
    ''' Loads the phase-modulation panel from the settings. One entry, apPmSensDev, serves both
    ''' deviation and sensitivity, so its maximum comes from the deviation maximum and is then
    ''' swapped for the sensitivity maximum when the external source is selected. After that the
    ''' method sets the values, the status button and indicators, the source and shape radios, and
    ''' the internal frequency entry with its digit counts and limits.
    ''' </summary>
    Private Sub setPhaseModulationSettings()
        Dim str As String
        Dim val As Double
        Dim L10 As Double

        ' When the deviation_max key is empty, the maximum falls back to pmDevRange() and is kept
        ' in pmDevMax for later use.
        str = attrVal(SettingsCategory.phase_modulation_settings, "deviation_max")
        If str <> "" Then
            pmDevMax = StrToD(str)
        Else
            pmDevMax = pmDevRange()
        End If

        L10 = 0
        ' The positive check keeps Log10 away from zero and negative values. For example, 1000
        ' gives Floor(3) + 1 = 4 integer digits and 999 gives Floor(2.9996) + 1 = 3.
        If pmDevMax > 0 Then
            L10 = Math.Floor(Math.Log10(pmDevMax)) + 1
        End If
        ' For a maximum below 1 the digit count turns negative, for example 0.05 gives
        ' Floor(-1.30) + 1 = -1, so Math.Max raises it to 0.
        apPmSensDev.DigitsInt = Math.Max(L10, 0)
        apPmSensDev.MaxVal = pmDevMax

        str = attrVal(SettingsCategory.phase_modulation_settings, "deviation_min")
        If str <> "" Then
            apPmSensDev.MinVal = StrToD(str)
        End If

        str = attrVal(SettingsCategory.phase_modulation_settings, "sensitivity_max")
        If str <> "" Then
            pmSensMax = StrToD(str)
        Else
            pmSensMax = pmSensRange()
        End If

        ' rbPmExt still holds whatever state it had before this call, because the source radios
        ' are set from the settings only further down.
        If rbPmExt.Checked Then
            apPmSensDev.MaxVal = pmSensMax
        End If

        val = StrToD(attrVal(SettingsCategory.phase_modulation_settings, "deviation"))
        setPmDevValue_GUI(val)

        val = StrToD(attrVal(SettingsCategory.phase_modulation_settings, "sensitivity"))
        setPmSensValue_GUI(val)

        ' PM is shown as on only when "enabled" is exactly "1" and neither PM INT nor PM EXT
        ' appears in conflictsList. Otherwise the button goes off and both PM indicators are
        ' cleared, whatever the source.
        If (attrVal(SettingsCategory.phase_modulation_settings, "enabled") = "1") And Not (conflictsList.Contains("PM INT") Or conflictsList.Contains("PM EXT")) Then
            setBtnStatus(True, btnPmStat)
            ' The block below then sets the PM source radios from the settings and sets the entry
            ' again if the button is on.
            If rbPmExt.Checked = True Then
                setSLM(SLMEnum.PM_EXT)
            Else
                setSLM(SLMEnum.PM_INT)
            End If
        Else
            setBtnOff(btnPmStat)
            clearSLM(SLMEnum.PM_EXT)
            clearSLM(SLMEnum.PM_INT)
        End If

        ' Any value other than "1", including an empty string, selects the internal source. The
        ' indicator is set again only when the status button turned on above.
        If attrVal(SettingsCategory.phase_modulation_settings, "source_external") = "1" Then
            rbPmExt.Checked = True
            rbPmInt.Checked = False
            If isBtnOn(btnPmStat) Then setSLM(SLMEnum.PM_EXT)

        Else
            rbPmExt.Checked = False
            rbPmInt.Checked = True
            If isBtnOn(btnPmStat) Then setSLM(SLMEnum.PM_INT)
        End If
        ' Calls the source-change handler directly, so anything that depends on the radios follows
        ' the state just written. Setting Checked to the value it already has raises no
        ' CheckedChanged event.
        rbPmInt_CheckedChanged(Nothing, Nothing)

        ' Each shape key is converted from its string to a Boolean, where "1" reads as true and
        ' "0" as false. If more than one key is true, the last assignment that runs decides which
        ' radio ends up checked.
        If attrVal(SettingsCategory.phase_modulation_settings, "internal_shape_rampdown") Then rbPmRdShape.Checked = True
        If attrVal(SettingsCategory.phase_modulation_settings, "internal_shape_rampup") Then rbPmRuShape.Checked = True
        If attrVal(SettingsCategory.phase_modulation_settings, "internal_shape_sine") Then rbPmSineShape.Checked = True
        If attrVal(SettingsCategory.phase_modulation_settings, "internal_shape_square") Then rbPmSquShape.Checked = True
        If attrVal(SettingsCategory.phase_modulation_settings, "internal_shape_triangle") Then rbPmTriShape.Checked = True


        str = attrVal(SettingsCategory.phase_modulation_settings, "internal_frequency_max")
        If str <> "" Then
            ' Integer digits from the maximum. For example, 50000 gives Floor(4.699) + 1 = 5.
            L10 = Math.Floor(Math.Log10(StrToD(str))) + 1
            pmFreq.DigitsInt = L10
            pmFreq.MaxVal = StrToD(str)
        End If
        Dim minVal As Double
        Dim frac As Double
        Dim minstr As String

        ' The number of fractional digits comes from the fractional part of the minimum. For
        ' example, 0.01 gives |Log10(0.01)| = 2, and a whole-number minimum leaves frac at 0.
        minstr = attrVal(SettingsCategory.phase_modulation_settings, "internal_frequency_min")
        If minstr <> "" Then
            minVal = StrToD(minstr)
            frac = minVal - Math.Floor(minVal)
            If frac <> 0 Then
                frac = Math.Abs(Math.Log10(frac))
            End If
            pmFreq.DigitsFrac = frac
            pmFreq.MinVal = minVal
        End If

        Dim valstr As String = attrVal(SettingsCategory.phase_modulation_settings, "internal_frequency")
        ' The frequency value is written only after the maximum, minimum and digit counts above
        ' have been set.
        pmFreq.SetVal(StrToD(valstr), True)
    End Sub

    ''' <summary>
    ''' Loads the reference section. The steps are: choose the reference source; enable only the
    ''' output radios whose frequency lies inside the allowed output range; set the
    ''' variable-reference and main reference entries in units scaled down by one million; show or
    ''' hide the clock in/out controls; and pick the reference output radio.
    ''' </summary>
    Private Sub setFrequencyReferenceSettings()
        Dim refselstr As String = ""

        ' The four checks run in sequence, so a later match overwrites an earlier one. The
        ' priority is EXTV, then SLAV, then EXT, then INT. When none matches, refSelector receives
        ' an empty string.
        If attrVal(SettingsCategory.frequency_reference_settings, "source_internal") = "1" Then refselstr = "INT"
        If attrVal(SettingsCategory.frequency_reference_settings, "source_external") = "1" Then refselstr = "EXT"
        If attrVal(SettingsCategory.frequency_reference_settings, "source_slave") = "1" Then refselstr = "SLAV"
        If attrVal(SettingsCategory.frequency_reference_settings, "source_external_variable") = "1" Then refselstr = "EXTV"
        refSelector(refselstr)

        Dim outpMin As Double = 0
        Dim outpMax As Double = 0
        Dim outpMinstr As String
        Dim outpMaxstr As String

        outpMinstr = attrVal(SettingsCategory.frequency_reference_settings, "reference_output_frequency_min")
        If outpMinstr <> "" Then outpMin = StrToD(outpMinstr)
        outpMaxstr = attrVal(SettingsCategory.frequency_reference_settings, "reference_output_frequency_max")
        If outpMaxstr <> "" Then outpMax = StrToD(outpMaxstr)

        Dim checkMinMax As Boolean
        ' In VB an empty string compares equal to Nothing, so checkMinMax is true when no minimum
        ' was given and the maximum is absent or zero. In that case every output radio is enabled.
        checkMinMax = (outpMinstr = Nothing And outpMax = 0)
        ' Each radio is enabled when its frequency lies inside the range. For example, a minimum
        ' of 1e7 and a maximum of 1e8 enables the 10 and 100 radios and disables the 1 GHz radio.
        rbRefOutp100.Enabled = (outpMin <= 1e8 And outpMax >= 1e8) Or (checkMinMax)
        rbRefOutp1002.Enabled = (outpMin <= 1e8 And outpMax >= 1e8) Or (checkMinMax)
        rbRefOutp10.Enabled = (outpMin <= 1e7 And outpMax >= 1e7) Or (checkMinMax)
        rbRefOutp102.Enabled = (outpMin <= 1e7 And outpMax >= 1e7) Or (checkMinMax)
        rbRefOutp1GHz.Enabled = (outpMin <= 1e9 And outpMax >= 1e9) Or (checkMinMax)


        'Variable frequency input
        Dim varRefMaxstr As String = attrVal(SettingsCategory.frequency_reference_settings, "reference_frequency_variable_max")
        Dim varRefMinstr As String = attrVal(SettingsCategory.frequency_reference_settings, "reference_frequency_variable_min")

        If varRefMaxstr <> "" Then
            ' The entry works in units one million times larger than the setting, so 100000000 is
            ' shown as 100.
            apfref2.MaxVal = StrToD(varRefMaxstr) / 1000000.0
        End If
        If varRefMinstr <> "" Then
            apfref2.MinVal = StrToD(varRefMinstr) / 1000000.0
        End If

        Dim extRefVarSupp As Boolean = (attrVal(SettingsCategory.frequency_reference_settings, "external_variable_reference_supported") = "1")

        rbRefSlave.Enabled = True

        apsinpoll.PollVarOutp = (attrVal(SettingsCategory.frequency_reference_settings, "external_variable_reference_supported") = "1")

        'CLOCK IN SETTINGS
        gb_clk_output.Visible = (attrVal(SettingsCategory.frequency_reference_settings, "clk_in_out_supported") = "1")
        cb_clock_in.Visible = (attrVal(SettingsCategory.frequency_reference_settings, "clk_in_out_supported") = "1")

        ' Exactly "1" checks the enable radio and exactly "0" checks the disable radio. Any other
        ' value, including an empty one, sets both to False.
        cb_clock_in.Checked = (attrVal(SettingsCategory.frequency_reference_settings, "source_external_sys_clock") = "1")
        rb_clock_out_enable.Checked = (attrVal(SettingsCategory.frequency_reference_settings, "CLK_reference") = "1")
        rb_clock_out_disable.Checked = (attrVal(SettingsCategory.frequency_reference_settings, "CLK_reference") = "0")


        ' Here the value is set before this entry's maximum and minimum, which is the opposite
        ' order from the other entries in this file.
        apfref1.SetVal(StrToD(attrVal(SettingsCategory.frequency_reference_settings, "reference_frequency")) / 1000000.0, True)
        apfref1.MaxVal = StrToD(attrVal(SettingsCategory.frequency_reference_settings, "reference_frequency_max")) / 1000000.0
        apfref1.MinVal = StrToD(attrVal(SettingsCategory.frequency_reference_settings, "reference_frequency_min")) / 1000000.0

        ' Any exception raised while reading or choosing the output frequency is caught and
        ' dropped, so the output radios stay as they were.
        Try
            If (attrVal(SettingsCategory.frequency_reference_settings, "external_reference") = "1") Then
                ' With isRoscOutpDiff set, only replies of exactly 1e7, 1e8 or 1e9 select a radio,
                ' and any other frequency leaves the radios untouched. Without it, the 10 radio is
                ' always chosen.
                If isRoscOutpDiff Then
                    Dim roscOutstr As Double = 10000000
                    roscOutstr = StrToD(attrVal(SettingsCategory.frequency_reference_settings, "reference_output_frequency"))
                    If roscOutstr = 10000000 Then
                        rbRefOutp10.Checked = True
                    ElseIf roscOutstr = 100000000 Then
                        rbRefOutp100.Checked = True
                    ElseIf roscOutstr = 1000000000 Then
                        rbRefOutp1GHz.Checked = True
                    End If
                Else
                    rbRefOutp10.Checked = True
                End If
            Else
                rbRefOutpDis.Checked = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Loads the AM panel. Depth and sensitivity are stored as fractions and shown as percentages,
    ''' so a depth of 0.3 is displayed as 30. The method then sets the source, the internal
    ''' frequency with its digit counts and limits, the shape, and finally the status button and its
    ''' indicator.
    ''' </summary>
    Private Sub setAmplitudeModulationSettings()
        'AM DEPTH VALUE
        apAmDept.SetVal(StrToD(attrVal(SettingsCategory.amplitude_modulation_settings, "depth")) * 100, True)
        Dim deptstr As String = attrVal(SettingsCategory.amplitude_modulation_settings, "depth_min")
        If deptstr <> "" Then
            apAmDept.MinVal = StrToD(deptstr) * 100
        End If
        deptstr = attrVal(SettingsCategory.amplitude_modulation_settings, "depth_max")
        If deptstr <> "" Then
            apAmDept.MaxVal = StrToD(deptstr) * 100
        End If

        'AM SENS
        apAmSens.SetVal(StrToD(attrVal(SettingsCategory.amplitude_modulation_settings, "sensitivity")) * 100, True)


        'AM SOURCE
        If attrVal(SettingsCategory.amplitude_modulation_settings, "source_external") = "1" Then
            rbAmSourExt.Checked = True
            If (isBtnOn(btnAMStat)) Then setSLM(SLMEnum.AM_EXT)
        Else
            rbAmSourExt.Checked = False
            If (isBtnOn(btnAMStat)) Then setSLM(SLMEnum.AM_INT)
        End If

        'AM INTERNAL FREQUENCY
        Dim L10 As Double
        Dim frac As Double
        Dim val As Double
        Dim minstr As String
        Dim maxstr As String
        Dim minVal As Double

        ' The internal frequency value is written before its limits here. An empty value leaves
        ' the entry's current value in place.
        Dim amintFreqstr As String = attrVal(SettingsCategory.amplitude_modulation_settings, "internal_frequency")
        If amintFreqstr <> "" Then
            apAmIntFreq.SetVal(StrToD(amintFreqstr), True)
        End If

        minstr = attrVal(SettingsCategory.amplitude_modulation_settings, "internal_frequency_min")
        If minstr <> "" Then
            minVal = StrToD(minstr)
            frac = minVal - Math.Floor(minVal)
            If frac <> 0 Then
                frac = Math.Abs(Math.Log10(frac))
            End If
            apAmIntFreq.DigitsFrac = frac
            apAmIntFreq.MinVal = minVal
        End If
        maxstr = attrVal(SettingsCategory.amplitude_modulation_settings, "internal_frequency_max")
        If maxstr <> "" Then
            val = StrToD(maxstr)
            ' The number of integer digits comes from the maximum. For example, 100000 gives
            ' Floor(5) + 1 = 6.
            L10 = Math.Floor(Math.Log10(val)) + 1
            apAmIntFreq.DigitsInt = L10
            apAmIntFreq.MaxVal = val
        End If

        ' Only "1" selects the sine shape, and any other value selects square.
        If attrVal(SettingsCategory.amplitude_modulation_settings, "internal_shape_sine") = "1" Then
            rbAmIntShapSine.Checked = True
        Else
            rbAmIntShapSqu.Checked = True
        End If

        'AM STATUS
        If (attrVal(SettingsCategory.amplitude_modulation_settings, "enabled")) Then
            setBtnOn(btnAMStat)
            If rbAmSourExt.Checked = True Then
                setSLM(SLMEnum.AM_EXT)
            Else
                setSLM(SLMEnum.AM_INT)
            End If
        Else
            setBtnOff(btnAMStat)
            clearSLM(SLMEnum.AM_EXT)
            clearSLM(SLMEnum.AM_INT)
        End If

    End Sub

    ''' <summary>
    ''' Loads the low-frequency output section. It shows or hides the generator, picks the source
    ''' and shape radios, sets the frequency entry with its limits and the amplitude entry, and
    ''' turns on frequency polling when the output is supported.
    ''' </summary>
    Private Sub setLowFrequencyOutputSettings()
        'LF OUTPUT
        If attrVal(SettingsCategory.low_frequency_output_settings, "lf_generator_supported") = "0" Then
            gbLfoLfg.Visible = False
            rbLfoSourLfg.Visible = False
        Else
            gbLfoLfg.Visible = True
            rbLfoSourLfg.Visible = True
        End If

        'LF SOURCE
        If attrVal(SettingsCategory.low_frequency_output_settings, "source_pulse_modulation") Then
            rbLfoSourPulm.Checked = True
        End If
        If attrVal(SettingsCategory.low_frequency_output_settings, "source_LFG") Then
            rbLfoSourLfg.Checked = True
        End If
        If attrVal(SettingsCategory.low_frequency_output_settings, "source_trigger") Then
            rbLfoSourTrig.Checked = True
        End If

        'LF FREQUENCY
        apLfoFreq.SetVal(StrToD(attrVal(SettingsCategory.low_frequency_output_settings, "lfg_frequency")), True)
        apLfoFreq.MaxVal = StrToD(attrVal(SettingsCategory.low_frequency_output_settings, "frequency_max"))
        apLfoFreq.MinVal = StrToD(attrVal(SettingsCategory.low_frequency_output_settings, "frequency_min"))

        'LF AMPLITUDE
        apLfoAmpl.SetVal(StrToD(attrVal(SettingsCategory.low_frequency_output_settings, "amplitude")), True)

        ' The shape radio assignments run between enterQuietMode and exitQuietMode, and the two
        ' calls are kept as a pair around them.
        enterQuietMode()
        'LF SHAPE
        If attrVal(SettingsCategory.low_frequency_output_settings, "shape_sine") Then
            rbLfoShapSine.Checked = True
        End If
        If attrVal(SettingsCategory.low_frequency_output_settings, "shape_triangle") Then
            rbLfoShapTri.Checked = True
        End If
        If attrVal(SettingsCategory.low_frequency_output_settings, "shape_square") Then
            rbLfoShapSqu.Checked = True
        End If
        exitQuietMode()
        ' Polling is only ever switched on here. A value other than "1" leaves PollLFOFreq
        ' unchanged.
        If attrVal(SettingsCategory.low_frequency_output_settings, "supported") = "1" Then
            apsinpoll.PollLFOFreq = True
        End If
    End Sub

    ''' <summary>
    ''' An options reply that contains "VREF" turns the slave radio into the variable-reference
    ''' choice and shows the second reference panel. Any other successful reply restores the slave
    ''' wording and hides the panel. The texts are looked up in the current language.
    ''' </summary>
    Private Sub optionscb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr.Contains("VREF") Then
                rbRefSlave.Visible = True
                rbRefSlave.Text = LanguageHelper.getStringInCurrentLanguage("Variable")
                panelRef2.Visible = True
                extRefLabel2.Text = LanguageHelper.getStringInCurrentLanguage("Variable Reference")
            Else
                rbRefSlave.Visible = False
                rbRefSlave.Text = LanguageHelper.getStringInCurrentLanguage("External 100MHz (slave)")
                panelRef2.Visible = False
                extRefLabel2.Text = LanguageHelper.getStringInCurrentLanguage("External Reference 2")
            End If
        End If
    End Sub

    Private Sub outpstatcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If StrToB(rcvstr) Then
                setBtnOn(btnrfonoff)
            Else
                setBtnOff(btnrfonoff)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The reply is multiplied by 1000 before display, so a reply of 0.002 is shown as 2.
    ''' </summary>
    Private Sub pulmintwidthcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            Appulsewidth1.SetVal(StrToD(rcvstr) * 1000, True)
        End If
    End Sub

    Private Sub pulmintwidthmincb(ByVal result As ViStatus, ByVal rcvstr As String)

    End Sub

    Private Sub pulmintwidthmaxcb(ByVal result As ViStatus, ByVal rcvstr As String)

    End Sub

    Private Sub pulmintpercb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            appwPulmIntPer.SetVal(StrToD(rcvstr) * 1000, True)
        End If
    End Sub

    Private Sub pulmintpermincb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            Dim pulmintpermintemp As Double = StrToD(rcvstr)
        End If
    End Sub

    Private Sub pulmintpermaxcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then

            Dim pulmintpermaxtemp As Double = StrToD(rcvstr)

        End If
    End Sub

    ''' <summary>
    ''' Only the exact reply "INV" checks the external polarity box. Every other successful reply
    ''' clears it.
    ''' </summary>
    Private Sub pulmpolcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr = "INV" Then
                cbPulmPolExt.Checked = True
            Else
                cbPulmPolExt.Checked = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Forwards to the external pulse checkbox handler with no sender or arguments, so both
    ''' controls run the same update.
    ''' </summary>
    Private Sub rbPulmExt_CheckedChanged(sender As Object, e As EventArgs) Handles rbPulmExt.CheckedChanged
        chbExtPulse_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub amintfreqcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                apAmIntFreq.SetVal(StrToD(rcvstr), True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The fractional digit count is derived the same way as in the settings readers. For example,
    ''' a minimum of 0.1 gives one fractional digit.
    ''' </summary>
    Private Sub amintfreqmincb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                Dim freq As Double
                Dim min As Double
                min = StrToD(rcvstr)
                freq = min - Math.Floor(min)
                If freq <> 0 Then freq = Math.Abs(Math.Log10(freq))
                apAmIntFreq.DigitsFrac = freq
                apAmIntFreq.MinVal = min
            End If
        End If
    End Sub

    Private Sub amintfreqmaxcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                Dim L10 As Double
                L10 = Math.Floor(Math.Log10(StrToD(rcvstr))) + 1
                apAmIntFreq.DigitsInt = L10
                apAmIntFreq.MaxVal = StrToD(rcvstr)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The depth reply is a fraction and is shown as a percentage, so 0.5 is displayed as 50. The
    ''' minimum and maximum callbacks below use the same scaling.
    ''' </summary>
    Private Sub amdeptcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            apAmDept.SetVal(StrToD(rcvstr) * 100, True)
        End If
    End Sub

    Private Sub amdeptmincb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                apAmDept.MinVal = StrToD(rcvstr) * 100
            End If
        End If
    End Sub

    Private Sub amdeptmaxcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                apAmDept.MaxVal = StrToD(rcvstr) * 100
            End If
        End If
    End Sub

    Private Sub amSensCb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            apAmSens.SetVal(StrToD(rcvstr) * 100, True) 'we want to display the value in %
        End If
    End Sub

    ''' <summary>
    ''' Only the exact reply "SINE" selects sine, and anything else selects square.
    ''' </summary>
    Private Sub amintshapcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr = "SINE" Then
                rbAmIntShapSine.Checked = True
            Else
                rbAmIntShapSqu.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Three replies are recognised. EXT selects the external source. INT selects the internal
    ''' source in normal mode. BITS selects the internal source in non-periodic mode. Any other
    ''' reply changes nothing. The pulse indicator is updated only while btnmod is on.
    ''' </summary>
    Private Sub pulmsourcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then

            If rcvstr = "EXT" Then
                rbPulmExt.Checked = True
                rbPulmInt.Checked = False
                enableInternModifiers(False)
                If (isBtnOn(btnmod)) Then setSLM(SLMEnum.PULSE_EXT)
            End If
            If rcvstr = "INT" Then
                rbPulmExt.Checked = False
                rbPulmInt.Checked = True
                rbPSelectNorm.Checked = True
                enableInternModifiers(True)
                If (isBtnOn(btnmod)) Then setSLM(SLMEnum.PULSE_INT)
            End If
            If rcvstr = "BITS" Then
                rbPulmExt.Checked = False
                rbPulmInt.Checked = True
                rbPSelectNonPer.Checked = True
                enableInternModifiers(True)
                If (isBtnOn(btnmod)) Then setSLM(SLMEnum.PULSE_INT)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The indicator comes from rbPulmExt, so the source has to be known before the status reply
    ''' can show the correct indicator.
    ''' </summary>
    Private Sub pulmstatcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If StrToB(rcvstr) Then
                setBtnOn(btnmod)
                If (rbPulmExt.Checked) Then
                    setSLM(SLMEnum.PULSE_EXT)
                    btnmod.Enabled = True
                Else
                    setSLM(SLMEnum.PULSE_INT)
                    btnmod.Enabled = True
                End If
            Else
                setBtnOff(btnmod)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any reply other than "EXT" means the internal source. The AM indicator changes only while
    ''' the AM button is on.
    ''' </summary>
    Private Sub amsourcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr = "EXT" Then
                rbAmSourExt.Checked = True
                If (isBtnOn(btnAMStat)) Then setSLM(SLMEnum.AM_EXT)
            Else
                rbAmSourExt.Checked = False
                If (isBtnOn(btnAMStat)) Then setSLM(SLMEnum.AM_INT)
            End If
        End If
    End Sub

    Private Sub amstatcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If StrToB(rcvstr) Then
                setBtnOn(btnAMStat)
                If rbAmSourExt.Checked = True Then
                    setSLM(SLMEnum.AM_EXT)
                Else
                    setSLM(SLMEnum.AM_INT)
                End If
            Else
                setBtnOff(btnAMStat)
            End If
        End If
    End Sub

    Private Sub fmsenscb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            setFmSensValue_GUI(StrToD(rcvstr))
        End If
    End Sub

    Private Sub fmdevcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            setFmDevValue_GUI(StrToD(rcvstr))
        End If
    End Sub

    ''' <summary>
    ''' Only the exact reply "AC" selects AC coupling, and every other successful reply selects DC.
    ''' </summary>
    Private Sub fmcoup(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr = "AC" Then
                rbFmCoupAc.Checked = True
                rbFmCoupDc.Checked = False
            Else
                rbFmCoupDc.Checked = True
                rbFmCoupAc.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A failed or empty reply falls back to fmSensRange(). The shared entry's maximum changes only
    ''' while the external source is selected.
    ''' </summary>
    Private Sub fmSensMaxCb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                fmSensMax = StrToD(rcvstr)
            Else
                fmSensMax = fmSensRange()
            End If
        Else
            fmSensMax = fmSensRange()
        End If

        If rbFmpmSourExt.Checked Then
            apFmSensDev.MaxVal = fmSensMax
        End If
    End Sub

    ''' <summary>
    ''' fmDevMax is set even when the query fails. The entry's maximum is then overwritten without
    ''' regard to the source, so whichever of this callback and fmSensMaxCb runs last decides
    ''' apFmSensDev.MaxVal.
    ''' </summary>
    Private Sub fmDevMaxCb(ByVal result As ViStatus, ByVal rcvstr As String)
        Dim L10 As Double
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                fmDevMax = StrToD(rcvstr)
            Else
                fmDevMax = fmDevRange()
            End If
        Else
            fmDevMax = fmDevRange()
        End If

        L10 = 0
        If fmDevMax > 0 Then
            L10 = Math.Floor(Math.Log10(fmDevMax)) + 1
        End If
        ' Math.Abs turns a negative digit count into a positive one. For example, a maximum of
        ' 0.05 gives -1, which becomes 1 digit.
        apFmSensDev.DigitsInt = Math.Abs(L10)

        apFmSensDev.MaxVal = fmDevMax


    End Sub

    Private Sub fmDevMinCb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                apFmSensDev.MinVal = StrToD(rcvstr)
            End If
        End If
    End Sub

    Private Sub fmIntFreqCb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            apFmPmFreq.SetVal(StrToD(rcvstr), True)
        End If
    End Sub

    ''' <summary>
    ''' Each check is a substring match and the checks run in sequence, so if a reply contains
    ''' several tokens, the last matching assignment decides the radio. The token SQU selects
    ''' rbFmFsShape.
    ''' </summary>
    Private Sub fmIntShapCb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then

            If rcvstr.Contains("RU") Then rbFmRampUpShape.Checked = True
            If rcvstr.Contains("RD") Then rbFmRampDownShape.Checked = True
            If rcvstr.Contains("SINE") Then rbFmSineShape.Checked = True
            If rcvstr.Contains("SQU") Then rbFmFsShape.Checked = True
            If rcvstr.Contains("TRI") Then rbFmTriangleShape.Checked = True
        End If
    End Sub

    Private Sub fmfreqmaxcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            ' If tbFM is showing, tab index 1 is selected while the limits change, and tbFM is
            ' selected again afterwards. The switch back happens even when rcvstr is empty.
            Dim switchback As Boolean = False
            ' SelectedTab is read only when the tab control has tabs.
            If (tabs_front.TabCount <> 0) Then
                If (tabs_front.SelectedTab.Name = "tbFM") Then

                    tabs_front.SelectTab(1)
                    switchback = True
                End If
            End If
            If rcvstr <> "" Then
                Dim L10 As Double
                ' Example: a maximum of 40000 gives Floor(4.60) + 1 = 5 integer digits.
                L10 = Math.Floor(Math.Log10(StrToD(rcvstr))) + 1
                apFmPmFreq.DigitsInt = L10
                apFmPmFreq.MaxVal = StrToD(rcvstr)
            End If
            If switchback = True Then tabs_front.SelectTab("tbFM")
        End If
    End Sub

    Private Sub fmfreqmincb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr <> "" Then
                Dim freq As Double
                Dim min As Double
                min = StrToD(rcvstr)
                freq = min - Math.Floor(min)
                If freq <> 0 Then freq = Math.Abs(Math.Log10(freq))
                apFmPmFreq.DigitsFrac = freq
                apFmPmFreq.MinVal = min
            End If
        End If
    End Sub

    ''' <summary>
    ''' As with PM, FM is shown as on only when the reply is true and neither FM INT nor FM EXT
    ''' appears in conflictsList. The indicator follows the source radio.
    ''' </summary>
    Private Sub fmstatcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If StrToB(rcvstr) And Not (conflictsList.Contains("FM INT") Or conflictsList.Contains("FM EXT")) Then
                setBtnOn(btnFmStat)
                If rbFmpmSourExt.Checked = True Then
                    setSLM(SLMEnum.FM_EXT)
                Else
                    setSLM(SLMEnum.FM_INT)
                End If
            Else
                setBtnOff(btnFmStat)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Any reply other than "EXT" selects the internal source. Both radios are set explicitly, and
    ''' the FM indicator changes only while the FM button is on.
    ''' </summary>
    Private Sub fmsourcb(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = VI_SUCCESS Then
            If rcvstr = "EXT" Then
                rbFmpmSourExt.Checked = True
                rbFmpmSourInt.Checked = False
                If (isBtnOn(btnFmStat)) Then setSLM(SLMEnum.FM_EXT)
            Else
                rbFmpmSourExt.Checked = False
                rbFmpmSourInt.Checked = True
                If (isBtnOn(btnFmStat)) Then setSLM(SLMEnum.FM_INT)
            End If
        End If
    End Sub

End Class
