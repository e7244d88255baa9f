' Keeps the form's controls in step with state reported by the apsinpoll object, whose events
' bring in reference lock and source, reference output, frequency, phase, power, ADC, battery and
' SCPI error values. handleRefLockValid stores ref_lock_valid, which both lock handlers read
' before they redraw their indicators. SweListMod is a bit set of active sweep, list and
' modulation modes; setSLM and clearSLM change it and call the conflict helpers, which enable or
' disable the controls of incompatible modes and record AM conflicts in conflictsList. The device
' conflict methods remove tabs and set isAPMSXXGorDDS2AorAPULNorAPSYN140, which refSelector later
' reads to decide how the lock-check controls are shown.
Imports APCONTROL, System.IO
Imports System.Math
Imports MessagingToolkit.Barcode


Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Redraws the second reference's lock indicator only while ref_lock_valid is set; otherwise
    ''' the event is ignored and any question-mark state from handleRefLockValid stays. With the
    ''' internal reference selected it always shows green "Free Run", whether or not lock is
    ''' reported.
    ''' </summary>
    Private Sub handleRefLock2(ByVal evRefState2 As Boolean) Handles apsinpoll.evRefLock2
        If ref_lock_valid Then
            If evRefState2 Then
                ext_ref_2_locked_status.Image = My.Resources.RectangleGreen
                If rbRefInt2.Checked Then
                    ext_ref_2_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Free Run")
                Else
                    ext_ref_2_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Locked")
                End If
            Else
                If rbRefInt2.Checked Then
                    ext_ref_2_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Free Run")
                    ext_ref_2_locked_status.Image = My.Resources.RectangleGreen
                Else
                    ext_ref_2_locked_status.Image = My.Resources.Delete
                    ext_ref_2_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Not Locked")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the lock check is supported but the reported lock is not valid, both indicators are set
    ''' to an orange "unknown" state. Becoming valid redraws nothing here; the indicators change on
    ''' the next evRefLock or evRefLock2 event.
    ''' </summary>
    Private Sub handleRefLockValid(ByVal valid As Boolean) Handles apsinpoll.ref_lock_valid_changed
        ref_lock_valid = valid
        If uFunc.attrVal(SettingsCategory.frequency_reference_settings, "ref_lock_check_supported") = "1" And Not ref_lock_valid Then
            ext_ref_locked_status.Image = My.Resources.QuestionMarkOrange
            ext_ref_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Unknown Lock State")
            ext_ref_2_locked_status.Image = My.Resources.QuestionMarkOrange
            ext_ref_2_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Unknown Lock State")
        End If
    End Sub

    ''' <summary>
    ''' Same logic as handleRefLock2, applied to the first reference's indicator and rbRefInt.
    ''' </summary>
    Private Sub handleRefLock(ByVal evRefState As Boolean) Handles apsinpoll.evRefLock
        If ref_lock_valid Then
            If evRefState Then
                ext_ref_locked_status.Image = My.Resources.RectangleGreen
                If rbRefInt.Checked Then
                    ext_ref_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Free Run")
                Else
                    ext_ref_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Locked")
                End If
            Else
                If rbRefInt.Checked Then
                    ext_ref_locked_status.Image = My.Resources.RectangleGreen
                    ext_ref_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Free Run")
                Else
                    ext_ref_locked_status.Image = My.Resources.Delete
                    ext_ref_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Not Locked")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps the reported source string to a radio button; panelRef2 is disabled only for "INT". Any
    ''' other string leaves the controls unchanged.
    ''' </summary>
    Private Sub refSelector2(ByVal refStateStr As String)
        If refStateStr = "EXT" Then
            rbRefExt2.Checked = True
            panelRef2.Enabled = True
        End If
        If refStateStr = "INT" Then
            rbRefInt2.Checked = True
            panelRef2.Enabled = False
        End If
        If refStateStr = "SLAV" Then
            rbRefSlave2.Checked = True
            panelRef2.Enabled = True
        End If
    End Sub

    Private Sub handleRefFreq2(ByVal RefFreq2 As Double, ByVal RefSour2 As String) Handles apsinpoll.evRefConfCh2
        ' The frequency arrives in Hz and is shown in MHz, e.g. 10000000 becomes 10.
        apfref2.SetVal(RefFreq2 / 1000000, True)
        refSelector2(RefSour2)
    End Sub

    ''' <summary>
    ''' Applies the reported source of the first reference to the radio buttons, panels, lock-check
    ''' controls and output group. The If blocks compare against distinct strings, so at most one
    ''' runs; an unknown string only leaves ExtV lock polling switched off.
    ''' </summary>
    Private Sub refSelector(ByVal refStateStr As String)
        Dim check_rosc_supported As Boolean

        check_rosc_supported = uFunc.attrVal(SettingsCategory.frequency_reference_settings, "ref_lock_check_supported") = "1"

        ' Reset first so that only the "EXTV" branch turns ExtV lock polling back on.
        apsinpoll.PollRoscLockExtV = False

        If refStateStr = "EXT" Then
            rbRefExt.Checked = True
            panelRef.Enabled = True
            panelRef2.Enabled = False

            If isAPMSXXGorDDS2AorAPULNorAPSYN140 Then
                ' apfref1 holds MHz, and handleRefFreq sets it before calling here, so this reads
                ' the frequency just received. For example, 10 keeps the lock-check controls
                ' visible and 100 hides them.
                If (apfref1.GetVal > 10) Then
                    btnRefLockCheck.Visible = False
                    ext_ref_locked_status.Visible = False
                    ext_ref_locked_status_text.Visible = False
                Else
                    btnRefLockCheck.Visible = True
                    ext_ref_locked_status.Visible = True
                    ext_ref_locked_status_text.Visible = True
                End If
                panelRef2.Enabled = False
                panelRef.Enabled = True

            ElseIf check_rosc_supported Then
                btnRefLockCheck.Visible = check_rosc_supported
                ext_ref_locked_status.Visible = check_rosc_supported
                ext_ref_locked_status_text.Visible = check_rosc_supported
            End If


            gpRefOutp.Enabled = True
        End If
        If refStateStr = "INT" Then
            rbRefInt.Checked = True
            panelRef.Enabled = False
            If isAPMSXXGorDDS2AorAPULNorAPSYN140 Then
                panelRef2.Enabled = False
                panelRef.Enabled = False
            End If
            gpRefOutp.Enabled = True
            ' Only the button is hidden here; the lock status image and text keep their
            ' visibility.
            btnRefLockCheck.Visible = False
        End If
        If refStateStr = "SLAV" Then
            rbRefSlave.Checked = True
            panelRef.Enabled = False
            panelRef2.Enabled = False
            gpRefOutp.Enabled = True
        End If
        ' External-V mode reuses the slave radio button, enables the second reference panel and
        ' turns on ExtV lock polling for apsinpoll.
        If refStateStr = "EXTV" Then
            rbRefSlave.Checked = True
            panelRef2.Enabled = True
            panelRef.Enabled = False
            apsinpoll.PollRoscLockExtV = True
            gpRefOutp.Enabled = True
            If isAPMSXXGorDDS2AorAPULNorAPSYN140 Then
                btnRefLockCheck.Visible = True
                btnRefLockCheck2.Visible = True
            Else
                btnRefLockCheck.Visible = check_rosc_supported
                btnRefLockCheck2.Visible = check_rosc_supported
            End If

        End If
        ' Clock-in disables both reference panels and the reference output group.
        If refStateStr = "CIN" Then
            cb_clock_in.Checked = True
            panelRef2.Enabled = False
            panelRef.Enabled = False
            btnRefLockCheck.Visible = False
            gpRefOutp.Enabled = False
        End If
    End Sub

    Private Sub handleRefFreq(ByVal RefFreq As Double, ByVal RefSour As String) Handles apsinpoll.evRefConfCh
        apfref1.SetVal(RefFreq / 1000000, True)
        refSelector(RefSour)
    End Sub

    ''' <summary>
    ''' Both radio buttons are set explicitly rather than relying on the group to clear the other
    ''' one.
    ''' </summary>
    Private Sub handle_ref_clk_out_change(ByVal ref_clk_out As Boolean) Handles apsinpoll.ev_ref_clk_out
        rb_clock_out_enable.Checked = ref_clk_out
        rb_clock_out_disable.Checked = Not ref_clk_out
    End Sub

    Private Sub handleRefOut(ByVal RefOutFreq As Double, ByVal RefOut As String) Handles apsinpoll.evRefOutConfCh
        ' Any "1" in the output state means enabled. The frequency then selects the button: below
        ' 55 MHz gives 10, below 1 GHz gives 100, anything higher gives 1 GHz. For example,
        ' 100000000 selects rbRefOutp100.
        If RefOut.Contains("1") Then
            If RefOutFreq < 55000000 Then
                rbRefOutp10.Checked = True
            ElseIf RefOutFreq < 1000000000 Then
                rbRefOutp100.Checked = True
            Else
                rbRefOutp1GHz.Checked = True
            End If
        Else
            rbRefOutpDis.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Both branches end with setSLM(SLMEnum.NONE), which overwrites SweListMod with NONE and
    ''' re-enables every conflicted control, so a source change drops all recorded mode state.
    ''' </summary>
    Private Sub handleFMPMSour(ByVal FMSour As Boolean) Handles apsinpoll.evFMPMSour
        If FMSour Then
            rbFmpmSourExt.Checked = True
            rbFmpmSourInt.Checked = False
            clearSLM(SLMEnum.NONE)
            setSLM(SLMEnum.NONE)
        Else
            rbFmpmSourExt.Checked = False
            rbFmpmSourInt.Checked = True
            clearSLM(SLMEnum.NONE)
            setSLM(SLMEnum.NONE)
        End If
    End Sub

    Private Sub handleFreq(ByVal evFreq As String) Handles apsinpoll.evFreqCh
        ' The raw string is kept in Freq, and its numeric value is parsed for the display.
        Freq = evFreq
        Apfreq1.SetVal(APConv.StrToD(evFreq), True)
    End Sub

    Private Sub handleFreqDual1(ByVal evFreqDual1 As String) Handles apsinpoll.evFreqDual1Ch
        apfreq1b.SetVal(APConv.StrToD(evFreqDual1), True)
    End Sub

    Private Sub handleFreqDual2(ByVal evFreqDual2 As String) Handles apsinpoll.evFreqDual2Ch
        ' Writes each second-channel frequency change to the console as a trace.
        Console.WriteLine("Freq 2 Changed " & evFreqDual2)
        apfreq2.SetVal(APConv.StrToD(evFreqDual2), True)
    End Sub

    Private Sub handlePhase(ByVal evPhase As String) Handles apsinpoll.evPhaseCh
        Apphase1.SetVal(APConv.StrToD(evPhase), True)
    End Sub

    Private Sub handlePhaseDual1(ByVal evPhase As String) Handles apsinpoll.evPhaseDual1Ch
        Apphase1b.SetVal(APConv.StrToD(evPhase), True)
    End Sub

    Private Sub handleDual2Phase(ByVal evPhase As String) Handles apsinpoll.evPhaseDual2Ch
        Apphase2.SetVal(APConv.StrToD(evPhase), True)
    End Sub

    ''' <summary>
    ''' Shows the power rounded to the display's fractional digits by scaling to an Integer and
    ''' back. For example, -12.3456 with two digits becomes -1235 and is shown as -12.35; with three
    ''' digits it becomes -12346 and is shown as -12.346.
    ''' </summary>
    Private Sub handlePow(ByVal evPow As Double) Handles apsinpoll.evPowCh
        Pow = evPow

        Dim pwri As Integer
        Dim dgg As Integer = 100

        If Appwr1.DigitsFrac = 3 Then
            dgg = 1000
        End If

        Try
            ' The implicit Double-to-Integer conversion rounds to nearest; a result outside the
            ' Integer range throws, and the catch turns that into the MinValue sentinel.
            pwri = evPow * dgg
        Catch
            pwri = System.Int32.MinValue
        End Try

        ' A sentinel value or the apsyn field being True leaves the display untouched, although
        ' Pow has already been stored.
        If pwri <> System.Int32.MinValue And apsyn = False Then
            Appwr1.SetVal(pwri / dgg, True)
        End If
    End Sub

    Private Sub handleADCVal(ByVal ADCVal As Integer) Handles apsinpoll.evADCVal
        ' Clamping keeps the reading in 0..16383 before it reaches the progress bar and the
        ' voltage formula.
        If ADCVal < 0 Then
            ADCVal = 0
        End If
        If ADCVal > 16383 Then
            ADCVal = 16383
        End If
        pbADCVal.Value = ADCVal
        ' Linear scale with 16383 mapped to 5 V; for example, 8192 gives about 2.5002 V.
        Dim voltage As Double = ADCVal * 5 / 16383
        lblADCVal.Text = (voltage.ToString("0.0000") + " ") + LanguageHelper.getStringInCurrentLanguage("V")
    End Sub

    Private Sub handleBatteryVoltage(ByVal voltage As Double) Handles apsinpoll.evBatteryVoltageChanged
        ' Maps 5..9 V linearly onto 0..1000000; for example, 7 V gives 500000. Readings at or
        ' beyond either end pin the bar and colour the label orange-red.
        Dim normPB As Double = 1000000 * (voltage - 5) / 4

        If normPB <= 0 Then
            pbBattery.Value = 0
            lblBatteryVoltage.BackColor = Color.OrangeRed
        ElseIf normPB >= 1000000 Then
            pbBattery.Value = 1000000
            lblBatteryVoltage.BackColor = Color.OrangeRed
        Else
            pbBattery.Value = CInt(normPB)
            lblBatteryVoltage.BackColor = Color.Transparent
        End If

        lblBatteryVoltage.Text = (voltage.ToString("0.000") + " ") + LanguageHelper.getStringInCurrentLanguage("V")

    End Sub

    Private Sub handleSystErr(ByVal SystErr() As String) Handles apsinpoll.evSystErr
        Dim messageStr As String = ""
        ' The queue entries are joined with no separator between them.
        For Each s As String In SystErr
            messageStr = messageStr & s
        Next

        messageStr = (messageStr + System.Environment.NewLine) + LanguageHelper.getStringInCurrentLanguage("Continue SYST:ERR-polling?")
        Dim res As MsgBoxResult
        res = MsgBox(messageStr, MsgBoxStyle.YesNo, LanguageHelper.getStringInCurrentLanguage("Debug info: SCPI error queue"))

        ' Answering No unchecks cbPollSystErr; answering Yes leaves it checked.
        If res = MsgBoxResult.No Then
            cbPollSystErr.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Adds a mode bit and disables the controls of modes that conflict with it, then refreshes
    ''' through btnModAllCB.
    ''' </summary>
    Private Sub setSLM(ByVal slm As SLMEnum)
        SweListMod = SweListMod Or slm

        'conflicts
        If slm = SLMEnum.NONE Then
            SweListMod = slm
            clearConflicts()
        ElseIf slm And SLMEnum.SWE_POW Then
            conflictSweFreq(True)
            conflictListFreq(True)
            conflictListPow(True)
            conflictPulseInt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.SWE_FREQ Then
            conflictSwePow(True)
            conflictListFreq(True)
            conflictListPow(True)
            conflictPulseInt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.LIST_POW Then
            conflictSweFreq(True)
            conflictSwePow(True)
            conflictPulseInt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.LIST_FREQ Then
            conflictSweFreq(True)
            conflictSwePow(True)
            conflictPulseInt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.AM_INT Then
            conflictPulseInt(True)
            conflictPulseExt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictLFO(True)
        ElseIf slm And SLMEnum.AM_EXT Then
            conflictPulseInt(True)
            conflictPulseExt(True)
            conflictVOR(True)
            conflictILS(True)
        ElseIf slm And SLMEnum.PULSE_INT Then
            conflictAMInt(True)
            conflictAMExt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictSweFreq(True)
            conflictSwePow(True)
            conflictListFreq(True)
            conflictListPow(True)
        ElseIf slm And SLMEnum.PULSE_EXT Then
            conflictAMInt(True)
            conflictAMExt(True)
            conflictVOR(True)
            conflictILS(True)
        ElseIf slm And SLMEnum.FM_EXT Then
            conflictPMInt(True)
            conflictPMExt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.PM_EXT Then
            conflictFMInt(True)
            conflictFMExt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.FM_INT Then
            conflictPMInt(True)
            conflictPMExt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.PM_INT Then
            conflictFMInt(True)
            conflictFMExt(True)
            conflictVOR(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.VOR Then
            conflictSweFreq(True)
            conflictSwePow(True)
            conflictListFreq(True)
            conflictListPow(True)
            conflictFMInt(True)
            conflictFMExt(True)
            conflictPMInt(True)
            conflictPMExt(True)
            conflictAMInt(True)
            conflictAMExt(True)
            conflictPulseInt(True)
            conflictPulseExt(True)
            conflictILS(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.ILS Then
            conflictSweFreq(True)
            conflictSwePow(True)
            conflictListFreq(True)
            conflictListPow(True)
            conflictFMInt(True)
            conflictFMExt(True)
            conflictPMInt(True)
            conflictPMExt(True)
            conflictAMInt(True)
            conflictAMExt(True)
            conflictPulseInt(True)
            conflictPulseExt(True)
            conflictVOR(True)
            conflictChirp(True)
        ElseIf slm And SLMEnum.CHIRP Then
            conflictSweFreq(True)
            conflictSwePow(True)
            conflictListFreq(True)
            conflictListPow(True)
            conflictFMInt(True)
            conflictFMExt(True)
            conflictPMInt(True)
            conflictPMExt(True)
            conflictVOR(True)
            conflictILS(True)
        ElseIf slm And SLMEnum.LFO Then
            conflictAMInt(True)

        End If


        btnModAllCB()
    End Sub

    ''' <summary>
    ''' Removes a mode bit and re-enables the controls listed for that mode, using the same match
    ''' order as setSLM.
    ''' </summary>
    Private Sub clearSLM(ByVal slm As SLMEnum)
        SweListMod = SweListMod And Not slm

        'conflicts
        If slm = SLMEnum.NONE Then
            'do nothing
        ElseIf slm And SLMEnum.SWE_POW Then
            conflictSweFreq(False)
            conflictListFreq(False)
            conflictListPow(False)
            conflictPulseInt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.SWE_FREQ Then
            conflictSwePow(False)
            conflictListFreq(False)
            conflictListPow(False)
            conflictPulseInt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.LIST_POW Then
            conflictSweFreq(False)
            conflictSwePow(False)
            conflictPulseInt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.LIST_FREQ Then
            conflictSweFreq(False)
            conflictSwePow(False)
            conflictPulseInt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.AM_INT Then
            conflictPulseInt(False)
            conflictPulseExt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictLFO(False)
        ElseIf slm And SLMEnum.AM_EXT Then
            conflictPulseInt(False)
            conflictPulseExt(False)
            conflictVOR(False)
            conflictILS(False)
        ElseIf slm And SLMEnum.PULSE_INT Then
            conflictAMInt(False)
            conflictAMExt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictSweFreq(False)
            conflictSwePow(False)
            conflictListFreq(False)
            conflictListPow(False)
        ElseIf slm And SLMEnum.PULSE_EXT Then
            conflictAMInt(False)
            conflictAMExt(False)
            conflictVOR(False)
            conflictILS(False)
        ElseIf slm And SLMEnum.FM_EXT Then
            conflictPMInt(False)
            conflictPMExt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.PM_EXT Then
            conflictFMInt(False)
            conflictFMExt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.FM_INT Then
            conflictPMInt(False)
            conflictPMExt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.PM_INT Then
            conflictFMInt(False)
            conflictFMExt(False)
            conflictVOR(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.VOR Then
            conflictSweFreq(False)
            conflictSwePow(False)
            conflictListFreq(False)
            conflictListPow(False)
            conflictFMInt(False)
            conflictFMExt(False)
            conflictPMInt(False)
            conflictPMExt(False)
            conflictAMInt(False)
            conflictAMExt(False)
            conflictPulseInt(False)
            conflictPulseExt(False)
            conflictILS(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.ILS Then
            conflictSweFreq(False)
            conflictSwePow(False)
            conflictListFreq(False)
            conflictListPow(False)
            conflictFMInt(False)
            conflictFMExt(False)
            conflictPMInt(False)
            conflictPMExt(False)
            conflictAMInt(False)
            conflictAMExt(False)
            conflictPulseInt(False)
            conflictPulseExt(False)
            conflictVOR(False)
            conflictChirp(False)
        ElseIf slm And SLMEnum.CHIRP Then
            conflictSweFreq(False)
            conflictSwePow(False)
            conflictListFreq(False)
            conflictListPow(False)
            conflictFMInt(False)
            conflictFMExt(False)
            conflictPMInt(False)
            conflictPMExt(False)
            conflictVOR(False)
            conflictILS(False)
        ElseIf slm And SLMEnum.LFO Then
            conflictAMInt(False)

        End If
        btnModAllCB()
    End Sub

    ''' <summary>
    ''' Translates a display name into a mode flag for setSLM. Names that are not listed are
    ''' ignored, including any for sweeps, lists or LFO.
    ''' </summary>
    Private Sub setSLMbyName(ByVal f_name As String)
        If f_name = "AM EXT" Then
            setSLM(SLMEnum.AM_EXT)
        End If
        If f_name = "AM INT" Then
            setSLM(SLMEnum.AM_INT)
        End If
        If f_name = "CHIRP" Then
            setSLM(SLMEnum.CHIRP)
        End If
        If f_name = "FM EXT" Then
            setSLM(SLMEnum.FM_EXT)
        End If
        If f_name = "FM INT" Then
            setSLM(SLMEnum.FM_INT)
        End If
        If f_name = "ILS" Then
            setSLM(SLMEnum.ILS)
        End If
        If f_name = "PM EXT" Then
            setSLM(SLMEnum.PM_EXT)
        End If
        If f_name = "PM INT" Then
            setSLM(SLMEnum.PM_INT)

        End If
        If f_name = "PULSE EXT" Then
            setSLM(SLMEnum.PULSE_EXT)
        End If
        If f_name = "PULSE INT" Then
            setSLM(SLMEnum.PULSE_INT)
        End If
        If f_name = "VOR" Then
            setSLM(SLMEnum.VOR)
        End If
    End Sub

    ''' <summary>
    ''' Both tests use the accumulated SweListMod; with a multi-bit argument, isSLM is true if any
    ''' of the bits is set.
    ''' </summary>
    Private Function isnotSLM(ByVal slm As SLMEnum) As Boolean
        Return (SweListMod And slm) = 0
    End Function

    Private Function isSLM(ByVal slm As SLMEnum) As Boolean
        Return (SweListMod And slm) <> 0
    End Function

    ''' <summary>
    ''' Releases every conflict group, then empties conflictsList so that no AM conflict entry stays
    ''' behind.
    ''' </summary>
    Private Sub clearConflicts()
        conflictSwePow(False)
        conflictSweFreq(False)
        conflictListPow(False)
        conflictListFreq(False)
        conflictAMInt(False)
        conflictAMExt(False)
        conflictPulseInt(False)
        conflictPulseExt(False)
        conflictFMInt(False)
        conflictPMInt(False)
        conflictFMExt(False)
        conflictPMExt(False)
        conflictLFO(False)
        conflictILS(False)
        conflictVOR(False)
        conflictChirp(False)
        conflictsList.Clear()
    End Sub

    ''' <summary>
    ''' The Contains checks make removing and re-adding safe to repeat. Pages are re-added at the
    ''' end of the collection, so their order can differ from the original.
    ''' </summary>
    Private Sub conflictAPMS3003(ByVal status As Boolean)
        If status Then
            If tabs.TabPages.Contains(tbMod) Then
                tabs.TabPages.Remove(tbMod)
            End If
            If tabs.TabPages.Contains(tbLFO) Then
                tabs.TabPages.Remove(tbLFO)
            End If
            panelRef.Visible = False
        Else
            If Not tabs.TabPages.Contains(tbMod) Then
                tabs.TabPages.Add(tbMod)
            End If
            If Not tabs.TabPages.Contains(tbLFO) Then
                tabs.TabPages.Add(tbLFO)
            End If
            panelRef.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Puts back the front tabs removed by conflictAPMSXXG or conflictDDS2A, appending any missing
    ''' page, and returns the sync-sweep and reference controls to their non-family state. The
    ''' device family flag is not changed here.
    ''' </summary>
    Private Sub reinitializeModulationTabs()
        If Not tabs_front.TabPages.Contains(tbILS) Then
            tabs_front.TabPages.Add(tbILS)
        End If
        tbILS.Show()
        If Not tabs_front.TabPages.Contains(tbVOR) Then
            tabs_front.TabPages.Add(tbVOR)
        End If
        tbVOR.Show()

        If Not tabs_front.TabPages.Contains(tbCHIRP) Then
            tabs_front.TabPages.Add(tbCHIRP)
        End If
        tbCHIRP.Show()

        If Not tabs_front.TabPages.Contains(tbPM) Then
            tabs_front.TabPages.Add(tbPM)
            tbPM.Show()
        End If
        tbPM.Show()

        If Not tabs_front.TabPages.Contains(tbFM) Then
            tabs_front.TabPages.Add(tbFM)
        End If
        tbFM.Show()

        If Not tabs_front.TabPages.Contains(tbAM) Then
            tabs_front.TabPages.Add(tbAM)
        End If

        tbAM.Show()

        btnStartSyncSweep.Enabled = False
        btnSyncSweepSettings.Enabled = False
        btnRefLockCheck.Visible = False
        rbRefSlave.Visible = True

    End Sub

    Private Sub conflictAPMSXXG()
        ' This flag steers refSelector for the EXT, INT and EXTV sources.
        isAPMSXXGorDDS2AorAPULNorAPSYN140 = True

        If tabs_front.TabPages.Contains(tbAM) Then
            tabs_front.TabPages.Remove(tbAM)
        End If
        If tabs_front.TabPages.Contains(tbFM) Then
            tabs_front.TabPages.Remove(tbFM)
        End If
        If tabs_front.TabPages.Contains(tbPM) Then
            tabs_front.TabPages.Remove(tbPM)
        End If
        If tabs_front.TabPages.Contains(tbCHIRP) Then
            tabs_front.TabPages.Remove(tbCHIRP)
        End If
        If tabs_front.TabPages.Contains(tbVOR) Then
            tabs_front.TabPages.Remove(tbVOR)
        End If
        If tabs_front.TabPages.Contains(tbILS) Then
            tabs_front.TabPages.Remove(tbILS)
        End If

        btnRefLockCheck.Visible = True
        btnStartSyncSweep.Enabled = True
        btnSyncSweepSettings.Enabled = True
    End Sub

    ''' <summary>
    ''' This device loses only the FM and PM tabs; its AM, CHIRP, VOR and ILS tabs stay.
    ''' </summary>
    Private Sub conflictDDS2A()
        isAPMSXXGorDDS2AorAPULNorAPSYN140 = True
        If tabs_front.TabPages.Contains(tbFM) Then
            tabs_front.TabPages.Remove(tbFM)
        End If
        If tabs_front.TabPages.Contains(tbPM) Then
            tabs_front.TabPages.Remove(tbPM)
        End If

        btnRefLockCheck.Visible = True

    End Sub

    ''' <summary>
    ''' Only marks the device family for refSelector; no tabs are removed.
    ''' </summary>
    Private Sub conflictAPULN()
        isAPMSXXGorDDS2AorAPULNorAPSYN140 = True

    End Sub

    Private Sub conflictAPSYN140()
        isAPMSXXGorDDS2AorAPULNorAPSYN140 = True
    End Sub

    ''' <summary>
    ''' A True status disables, and a False status enables, every direct child of the power sweep
    ''' tab; nested controls follow their container's Enabled state.
    ''' </summary>
    Private Sub conflictSwePow(ByVal status As Boolean)
        For Each cont As Control In tbpsweep.Controls
            cont.Enabled = Not status
        Next
    End Sub

    Private Sub conflictSweFreq(ByVal status As Boolean)
        For Each cont As Control In tbfsweep.Controls
            cont.Enabled = Not status
        Next
    End Sub

    Private Sub conflictListPow(ByVal status As Boolean)
        ' The local apsyn shadows the class field. It stays True when uFunc is not set; otherwise
        ' it reflects the power settings' "supported" value.
        Dim apsyn As Boolean = True
        If Not uFunc Is Nothing Then
            apsyn = uFunc.attrVal(SettingsCategory.power_settings, "supported") = "1"
        End If
        ' Releasing the conflict re-checks the box instead of restoring its previous state, and an
        ' unsupported device keeps it unchecked and disabled.
        cbPowModeList.Checked = apsyn And Not status
        cbPowModeList.Enabled = apsyn And Not status
    End Sub

    Private Sub conflictListFreq(ByVal status As Boolean)
        ' Releasing the conflict also re-checks the box, as in conflictListPow.
        cbFreqModeList.Checked = Not status
        cbFreqModeList.Enabled = Not status
    End Sub

    Private Sub conflictAMInt(ByVal status As Boolean)
        ' apsyn here is the class field, so while it is True even a False status takes the
        ' blocking branch.
        If Not (status Or apsyn) Then
            amShapeBox.Enabled = True
            amSourceBox.Enabled = True
            rbAmSourInt.Enabled = True
            amPanelFreq.Enabled = True
            amPanelSend.Enabled = True
            btnAMStat.Enabled = True
            conflictsList.Remove("AM INT")
        Else
            ' The whole AM group is disabled only when the external source is already blocked as
            ' well. Otherwise only the internal radio is disabled, plus the AM status button when
            ' internal is the selected source.
            If conflictsList.Contains("AM EXT") Then
                amShapeBox.Enabled = False
                amSourceBox.Enabled = False
                amPanelFreq.Enabled = False
                amPanelSend.Enabled = False
                btnAMStat.Enabled = False
            End If
            If rbAmSourInt.Checked Then
                btnAMStat.Enabled = False
            End If
            rbAmSourInt.Enabled = False
            conflictsList.Add("AM INT")

        End If

    End Sub

    Private Sub conflictAMExt(ByVal status As Boolean)
        ' Mirror of conflictAMInt: AM EXT is recorded in conflictsList, and the whole group is
        ' disabled only when AM INT is already recorded.
        If Not (status Or apsyn) Then
            rbAmSourExt.Enabled = True
            amShapeBox.Enabled = True
            amSourceBox.Enabled = True
            amPanelFreq.Enabled = True
            amPanelSend.Enabled = True
            btnAMStat.Enabled = True
            conflictsList.Remove("AM EXT")
        Else
            If conflictsList.Contains("AM INT") Then
                amShapeBox.Enabled = False
                amSourceBox.Enabled = False
                amPanelFreq.Enabled = False
                amPanelSend.Enabled = False
                btnAMStat.Enabled = False
            End If
            If rbAmSourExt.Checked Then
                btnAMStat.Enabled = False
            End If
            rbAmSourExt.Enabled = False
            conflictsList.Add("AM EXT")
        End If
    End Sub

End Class
