' Turns front-panel control changes into instrument command strings sent through apsin_puts, and
' queues queries through apc.AJob whose callbacks update the controls once replies arrive. It
' covers the reference output, power, frequency with the chirp centre, external reference
' frequency jumps with an error-checked fallback, FM and PM source, shape, coupling and amplitude,
' pulse modulation in normal and bit-sequence mode, and the modulation on/off states reported by
' apsinpoll events. One control per group, apFmSensDev or apPmSensDev, shows either sensitivity or
' deviation. The fields fmDev/fmSens and pmDev/pmSens hold the value of whichever mode is hidden,
' so switching source swaps them. The SLM flags record which modulation is on. Changing a source
' first turns that modulation off, then sets the new source, then turns it on again and resends
' the amplitude.
Option Explicit On

Imports apcontrol
Imports System.Threading
Imports MessagingToolkit.Barcode
Imports Microsoft.VisualBasic

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound to Click, not CheckedChanged, so it runs only on a user click; nothing is sent if the
    ''' click leaves the button unchecked.
    ''' </summary>
    Private Sub rbRefOutpDis_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbRefOutpDis.Click
        If rbRefOutpDis.Checked Then
            apsin_puts("ROSC:OUTP OFF")
        End If
    End Sub



    ''' <summary>
    ''' The output frequency is sent before ROSC:OUTP ON, so the output comes up at 10 MHz rather
    ''' than at a previous setting.
    ''' </summary>
    Private Sub rbRefOutp10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbRefOutp10.Click
        If rbRefOutp10.Checked Then
            apsin_puts("ROSC:OUTP:FREQ 10MHZ")
            apsin_puts("ROSC:OUTP ON")
        End If
        'forces a ROSC re-read of ROSC:OUTP:FREQ when change is coming from the front-panel (updateModuleRefICa() handles the case that the reference IC is changed)
        If isAPMSXXGorDDS2AorAPULNorAPSYN140 Then
            ' apfref1 holds MHz (the reference handlers multiply it by 1000000 before sending), so
            ' this sets the flag for external references above 10 MHz only.
            If (rbRefExt.Checked = True) AndAlso (apfref1.GetVal() > 10) Then apsinpoll.InitRefOutFreq = True
            ' In slave mode the re-read flag is set whatever the reference frequency is; the 100
            ' MHz handler below has no slave case.
            If rbRefSlave.Checked = True Then apsinpoll.InitRefOutFreq = True
        End If
    End Sub

    Private Sub rbRefOutp100_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbRefOutp100.Click
        If rbRefOutp100.Checked Then
            apsin_puts("ROSC:OUTP:FREQ 100MHZ")
            apsin_puts("ROSC:OUTP ON")
        End If
        'forces a ROSC re-read of ROSC:OUTP:FREQ when change is coming from the front-panel (updateModuleRefICa() handles the case that the reference IC is changed)
        If isAPMSXXGorDDS2AorAPULNorAPSYN140 Then
            If (rbRefExt.Checked = True) AndAlso (apfref1.GetVal() > 10) Then apsinpoll.InitRefOutFreq = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the 10 and 100 MHz handlers, this one never sets apsinpoll.InitRefOutFreq.
    ''' </summary>
    Private Sub rbRefOutp1GHz_Click(sender As System.Object, e As System.EventArgs) Handles rbRefOutp1GHz.Click
        If rbRefOutp1GHz.Checked Then
            apsin_puts("ROSC:OUTP:FREQ 1GHZ")
            apsin_puts("ROSC:OUTP ON")
        End If
    End Sub

    ''' <summary>
    ''' Reads the power from the control, sends it tagged with ReplaceID.POW, then writes the same
    ''' value back into the control.
    ''' </summary>
    Private Sub Appwr1_ValueChanged() Handles Appwr1.ValueChanged
        apsinpoll.pause() 'pause ist not needed for any better resiliency, as stepper moters can be forces every time
        Pow = Appwr1.GetVal()

        apsin_puts("POW " + APConv.ToStr(Pow), ReplaceID.POW)

        Appwr1.SetVal(Pow, True)
    End Sub

    Private Sub txtRecv1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRecv1.TextChanged
        ' Pushes status_text to the right edge with its left margin. For example, a form width of
        ' 800, txtRecv1 width of 300 and status_text width of 200 give a left margin of
        ' 800-300-200-20 = 280.
        status_text.Margin = New System.Windows.Forms.Padding(Me.Width - txtRecv1.Width - status_text.Width - 20, 3, 0, 2)

    End Sub

    Private Sub status_text_TextChanged(sender As System.Object, e As System.EventArgs) Handles status_text.TextChanged
        ' Recomputed whenever the text changes, because a new text can change status_text.Width
        ' and so the margin that keeps it right-aligned.
        status_text.Margin = New System.Windows.Forms.Padding(Me.Width - txtRecv1.Width - status_text.Width - 20, 3, 0, 2)

    End Sub


    ''' <summary>
    ''' Same margin formula, rerun when the strip is resized so the status text follows the new form
    ''' width.
    ''' </summary>
    Private Sub StatusStrip1_SizeChanged(sender As System.Object, e As System.EventArgs) Handles StatusStrip1.SizeChanged
        status_text.Margin = New System.Windows.Forms.Padding(Me.Width - txtRecv1.Width - status_text.Width - 20, 3, 0, 2)

    End Sub

    ''' <summary>
    ''' Reply handler for FREQ:MODE?. It acts only on a successful reply that is exactly "CHIR". It
    ''' then sends the current Freq string as the chirp centre and queries FREQ:CENT? so that
    ''' chirFreqCentCb receives the value the device accepted.
    ''' </summary>
    Private Sub setChirpCentre(result As ViStatus, rcvStr As String)
        If result = ViStatus.VI_SUCCESS AndAlso rcvStr = "CHIR" Then

            apsin_puts("FREQ:CENT " + Freq, ReplaceID.NONE)
            apc.AJob(New APQUERY("FREQ:CENT?", AddressOf chirFreqCentCb))
        End If
    End Sub

    ''' <summary>
    ''' Freq is kept as the string from APConv.ToStr, so the exact text sent to the device is also
    ''' what is parsed back below.
    ''' </summary>
    Private Sub Apfreq1_freqchange() Handles Apfreq1.freqchange
        apsinpoll.pause()
        Freq = APConv.ToStr(Apfreq1.GetVal())

        Console.WriteLine("Freq Changed " + Freq)

        ' While the CW trigger apply button is visible, no FREQ command is sent from this handler.
        If Me.CWTriggerApplyFreqBtn.Visible = False Then
            apsin_puts("FREQ " + Freq, ReplaceID.FREQ)

            'for chirp mode the center frequency need to be set
            apc.AJob(New APQUERY("FREQ:MODE?", AddressOf setChirpCentre))
        End If

        Dim FreqD As Double = APConv.StrToD(Freq)

        ' Round-tripping through the string makes the control show the value exactly as it was
        ' formatted for sending.
        Apfreq1.SetVal(APConv.StrToD(Freq), True)
        ' Only queues the four MAX queries; their replies are handled later by the callbacks.
        rangePmFmDevSens()

        ' Because the queries above are asynchronous, this cap applies to the MaxVal present now,
        ' before any reply has been handled.
        If apFmSensDev.MaxVal > 999999999.0 Then
            apFmSensDev.MaxVal = 999999999.0
        End If
    End Sub

    ''' <summary>
    ''' The control value is in MHz: 10 becomes 10000000 Hz in the JUMP command, and the error queue
    ''' is then read to see whether the jump was accepted.
    ''' </summary>
    Private Sub fref_freqchange() Handles apfref1.ValueChanged
        apsin_puts("ROSC:EXT:FREQ:JUMP " & APConv.ToStr(apfref1.GetVal() * 1000000)) 'convert to Hz, jumpp directly
        apc.AJob(New APQUERY("SYST:ERR:ALL?", AddressOf fref_freqchange_jumperror)) 'check if jump was successful
    End Sub

    ''' <summary>
    ''' Success requires VI_SUCCESS and a reply text of exactly 0,"No error". Any other error text,
    ''' or a failed query, sends the plain ROSC:EXT:FREQ command with the same Hz value.
    ''' </summary>
    Private Sub fref_freqchange_jumperror(status As ViStatus, rcvStr As String)
        'if jump successfully, just query new freq
        If (status = ViStatus.VI_SUCCESS) AndAlso (rcvStr = "0,""No error""") Then
            ' After a successful jump, the frequency actually in effect is read back and handed to
            ' QueryRefFreqCallback.
            apc.AJob(New APQUERY("ROSC:EXT:FREQ?", AddressOf QueryRefFreqCallback))
        Else
            'otherwise (old firmware !?) jump to new frequency in the "old" fashion
            apsin_puts("ROSC:EXT:FREQ " & APConv.ToStr(apfref1.GetVal() * 1000000)) 'convert to Hz
        End If
    End Sub


    ''' <summary>
    ''' Acts only in slave mode. Dual units get an error-checked jump on source 2. Other units get
    ''' ROSC:EXT:VAR:FREQ only when the channel setting vref_supported is "1"; with neither, nothing
    ''' is sent.
    ''' </summary>
    Private Sub fref_freqchange2() Handles apfref2.ValueChanged
        If rbRefSlave.Checked Then
            If isDual Then
                apsin_puts("SOUR2:ROSC:EXT:FREQ:JUMP " & APConv.ToStr(apfref2.GetVal() * 1000000)) 'convert to Hz, jumpp directly
                apc.AJob(New APQUERY("SYST:ERR:ALL?", AddressOf fref_freqchange_jumperror2)) 'check if jump was successful
            ElseIf uFunc.attrVal(SettingsCategory.channel_settings, "vref_supported") = "1" Then
                apsin_puts("ROSC:EXT:VAR:FREQ " & APConv.ToStr(apfref2.GetVal() * 1000000))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only dual units have a fallback. A non-dual unit reaching the Else branch sends nothing.
    ''' </summary>
    Private Sub fref_freqchange_jumperror2(status As ViStatus, rcvStr As String)
        'if jump successfully, just query new freq
        If (status = ViStatus.VI_SUCCESS) AndAlso ((rcvStr = "0,""No error""") And isDual) Then
            'nothing to do here, as it updates automatically  
        Else
            'raise "old" fashion command, that does not try to jump
            If isDual Then
                apsin_puts("SOUR2:ROSC:EXT:FREQ " & APConv.ToStr(apfref2.GetVal() * 1000000)) 'convert to Hz
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each of the five shape handlers inspects all five buttons and sends the command for
    ''' whichever one is checked at that moment, so any of them produces the same result. A switch
    ''' raises CheckedChanged on more than one button, so the command can be sent more than once; if
    ''' none is checked, nothing is sent.
    ''' </summary>
    Private Sub rbFmSineShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFmSineShape.CheckedChanged
        If rbFmSineShape.Checked Then apsin_puts("FM:INT:SHAP SINE")
        If rbFmFsShape.Checked Then apsin_puts("FM:INT:SHAP SQU")
        If rbFmRampUpShape.Checked Then apsin_puts("FM:INT:SHAP RU")
        If rbFmRampDownShape.Checked Then apsin_puts("FM:INT:SHAP RD")
        If rbFmTriangleShape.Checked Then apsin_puts("FM:INT:SHAP TRI")
    End Sub

    Private Sub rbFmRampShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFmRampUpShape.CheckedChanged
        If rbFmSineShape.Checked Then apsin_puts("FM:INT:SHAP SINE")
        If rbFmFsShape.Checked Then apsin_puts("FM:INT:SHAP SQU")
        If rbFmRampUpShape.Checked Then apsin_puts("FM:INT:SHAP RU")
        If rbFmRampDownShape.Checked Then apsin_puts("FM:INT:SHAP RD")
        If rbFmTriangleShape.Checked Then apsin_puts("FM:INT:SHAP TRI")
    End Sub

    Private Sub rbFmFsShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFmFsShape.CheckedChanged
        If rbFmSineShape.Checked Then apsin_puts("FM:INT:SHAP SINE")
        If rbFmFsShape.Checked Then apsin_puts("FM:INT:SHAP SQU")
        If rbFmRampUpShape.Checked Then apsin_puts("FM:INT:SHAP RU")
        If rbFmRampDownShape.Checked Then apsin_puts("FM:INT:SHAP RD")
        If rbFmTriangleShape.Checked Then apsin_puts("FM:INT:SHAP TRI")
    End Sub

    Private Sub rbFmTriangleShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFmTriangleShape.CheckedChanged
        If rbFmSineShape.Checked Then apsin_puts("FM:INT:SHAP SINE")
        If rbFmFsShape.Checked Then apsin_puts("FM:INT:SHAP SQU")
        If rbFmRampUpShape.Checked Then apsin_puts("FM:INT:SHAP RU")
        If rbFmRampDownShape.Checked Then apsin_puts("FM:INT:SHAP RD")
        If rbFmTriangleShape.Checked Then apsin_puts("FM:INT:SHAP TRI")
    End Sub

    Private Sub rbFmRampDownShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFmRampDownShape.CheckedChanged
        If rbFmSineShape.Checked Then apsin_puts("FM:INT:SHAP SINE")
        If rbFmFsShape.Checked Then apsin_puts("FM:INT:SHAP SQU")
        If rbFmRampUpShape.Checked Then apsin_puts("FM:INT:SHAP RU")
        If rbFmRampDownShape.Checked Then apsin_puts("FM:INT:SHAP RD")
        If rbFmTriangleShape.Checked Then apsin_puts("FM:INT:SHAP TRI")
    End Sub

    ''' <summary>
    ''' Scales the constant 1e8 by the band factor from getN and doubles it for AC coupling. At 3
    ''' GHz, N is 1/4, so DC gives 2.5e7 and AC gives 5e7.
    ''' </summary>
    Private Function fmSensRange() As Double
        Dim N As Double
        Dim range As Double = 0
        N = getN(Apfreq1.GetVal())

        If rbFmCoupAc.Checked Then
            range = N * 2 * 10 ^ 8  ' MHz
        Else
            range = N * 10 ^ 8
        End If

        Return range
    End Function

    ''' <summary>
    ''' Below 1.25 GHz the range is 5 percent of the carrier: 1 GHz gives 5e7. Above that it is
    ''' N*2e8: 3 GHz gives 0.25*2e8 = 5e7.
    ''' </summary>
    Private Function fmDevRange() As Double
        Dim N As Double
        Dim range As Double = 0
        If Apfreq1.GetVal() < 12.5 * 10 ^ 8 Then
            range = 5 * Apfreq1.GetVal() / 100
        Else
            N = getN(Apfreq1.GetVal())

            range = N * 2 * 10 ^ 8  ' MHz
        End If
        Return range
    End Function

    ''' <summary>
    ''' Maps the carrier in Hz to a band factor: below 2.5 GHz it is 1/8, below 5 GHz 1/4, below 10
    ''' GHz 1/2, and 1 from 10 GHz upward. The initial 1 is always overwritten by one of the
    ''' branches.
    ''' </summary>
    Private Function getN(freq As Double) As Double
        Dim N As Double = 1

        If freq < 2.5 * 10 ^ 9 Then
            N = 1 / 8
        ElseIf freq < 5 * 10 ^ 9 Then
            N = 1 / 4
        ElseIf freq < 10 * 10 ^ 9 Then
            N = 1 / 2
        Else
            N = 1
        End If

        Return N
    End Function

    ''' <summary>
    ''' Queues the device's maximum FM and PM deviation and sensitivity in this order; each reply
    ''' goes to its own callback.
    ''' </summary>
    Private Sub rangePmFmDevSens()
        apc.AJob(New APQUERY("FM:DEV? MAX", AddressOf fmDevMaxCb))
        apc.AJob(New APQUERY("FM:SENS? MAX", AddressOf fmSensMaxCb))

        apc.AJob(New APQUERY("PM:DEV? MAX", AddressOf pmDevMaxCb))
        apc.AJob(New APQUERY("PM:SENS? MAX", AddressOf pmSensMaxCb))

    End Sub


    ''' <summary>
    ''' The PM sensitivity range is a constant 360, whatever the carrier.
    ''' </summary>
    Private Function pmSensRange() As Double
        Dim range As Double
        range = 360
        Return range
    End Function

    ''' <summary>
    ''' Below 1.25 GHz the range is carrier*5e-7: 1 GHz gives 500. Above that it is getN*300: 3 GHz
    ''' gives 0.25*300 = 75.
    ''' </summary>
    Private Function pmDevRange() As Double
        Dim range As Double = 0
        If Apfreq1.GetVal() < 12.5 * 10 ^ 8 Then
            range = Apfreq1.GetVal() * 5.0E-7
        Else
            range = getN(Apfreq1.GetVal()) * 300
        End If
        Return range
    End Function

    ''' <summary>
    ''' If FM is on with either source, it is switched off and reEnable remembers this. The source
    ''' is then changed, and FM is switched back on with the flag for the new source.
    ''' </summary>
    Private Sub rbFmpmSourExt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFmpmSourExt.CheckedChanged
        Dim reEnable As Boolean = False
        If isSLM(SLMEnum.FM_EXT) = True Then
            apsin_puts("FM:STAT OFF")
            clearSLM(SLMEnum.FM_EXT)
            setBtnOff(Me.btnFmStat)
            reEnable = True
        End If
        If isSLM(SLMEnum.FM_INT) Then
            apsin_puts("FM:STAT OFF")
            clearSLM(SLMEnum.FM_INT)
            setBtnOff(Me.btnFmStat)
            reEnable = True
        End If

        If rbFmpmSourExt.Checked Then
            apFmPmFreq.Enabled = False
            rbFmCoupAc.Enabled = True
            rbFmCoupDc.Enabled = True

            lblFmValue.Text = LanguageHelper.getStringInCurrentLanguage("Sensitivity")
            apFmSensDev.UnitLabel = LanguageHelper.getStringInCurrentLanguage("Hz/V")
            apFmSensDev.MaxVal = 10 ^ 8
            apsin_puts("FM:SOUR EXT")


            ' The shared control still shows the deviation here, so it is saved into fmDev before
            ' the control is switched to sensitivity.
            fmDev = apFmSensDev.GetVal()
            apFmSensDev.MaxVal = fmSensMax

            ' Restores the sensitivity saved the last time the source was switched to internal.
            apFmSensDev.SetVal(fmSens, True)
            If reEnable Then
                apsin_puts("FM:STAT ON")
                setSLM(SLMEnum.FM_EXT)
                setBtnOn(Me.btnFmStat)
                ' Resends the restored amplitude, because the device has just received FM:STAT ON
                ' with the new source.
                apFmSens_ValueChanged()
            End If

        Else ' Internal Selected
            apFmPmFreq.Enabled = True

            rbFmCoupAc.Enabled = False
            rbFmCoupDc.Enabled = False

            lblFmValue.Text = LanguageHelper.getStringInCurrentLanguage("Deviation")
            apFmSensDev.UnitLabel = LanguageHelper.getStringInCurrentLanguage("Hz")

            apsin_puts("FM:SOUR INT")
            ' Mirror of the external branch: the sensitivity on display is saved before the
            ' control switches to deviation and shows the stored fmDev.
            fmSens = apFmSensDev.GetVal()
            apFmSensDev.MaxVal = fmDevMax

            apFmSensDev.SetVal(fmDev, True)
            If reEnable Then
                apsin_puts("FM:STAT ON")
                setSLM(SLMEnum.FM_INT)
                setBtnOn(Me.btnFmStat)
                apFmSens_ValueChanged()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Attached to rbPmInt but branches on rbPmExt. It follows the same off, switch, restore, on
    ''' sequence as the FM source handler, using pmDev, pmSens and the PM flags.
    ''' </summary>
    Private Sub rbPmInt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbPmInt.CheckedChanged
        Dim reEnable As Boolean = False
        If isSLM(SLMEnum.PM_EXT) = True Then
            apsin_puts("PM:STAT OFF")
            clearSLM(SLMEnum.PM_EXT)
            setBtnOff(Me.btnPmStat)
            reEnable = True
        End If
        If isSLM(SLMEnum.PM_INT) Then
            apsin_puts("PM:STAT OFF")
            clearSLM(SLMEnum.PM_INT)
            setBtnOff(Me.btnPmStat)
            reEnable = True
        End If


        If rbPmExt.Checked Then ' EXT selected
            pmFreq.Enabled = False

            lblPmValue.Text = LanguageHelper.getStringInCurrentLanguage("Sensitivity")
            apPmSensDev.UnitLabel = LanguageHelper.getStringInCurrentLanguage("rad/V")

            apsin_puts("PM:SOUR EXT")

            ' Saves the deviation on display before the shared control switches to sensitivity.
            pmDev = apPmSensDev.GetVal()


            apPmSensDev.MaxVal = pmSensMax
            apPmSensDev.SetVal(pmSens, True)
            If reEnable Then
                apsin_puts("PM:STAT ON")
                setSLM(SLMEnum.PM_EXT)
                setBtnOn(Me.btnPmStat)
                apPmSens_ValueChanged()
            End If
        Else ' rbPmInt selected
            pmFreq.Enabled = True

            lblPmValue.Text = LanguageHelper.getStringInCurrentLanguage("Deviation")
            apPmSensDev.UnitLabel = LanguageHelper.getStringInCurrentLanguage("rad")

            apsin_puts("PM:SOUR INT")
            ' Saves the sensitivity on display before the control switches back to deviation and
            ' shows pmDev.
            pmSens = apPmSensDev.GetVal()

            apPmSensDev.MaxVal = pmDevMax
            apPmSensDev.SetVal(pmDev, True)
            If reEnable Then
                apsin_puts("PM:STAT ON")
                setSLM(SLMEnum.PM_INT)
                setBtnOn(Me.btnPmStat)
                apPmSens_ValueChanged()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Toggles FM using the SLM flag of the currently selected source. Turning FM on also resends
    ''' the amplitude so the device gets the value on display.
    ''' </summary>
    Private Sub btnFmStat_Click(sender As System.Object, e As System.EventArgs) Handles btnFmStat.Click

        If apc.connected() Then
            ' Queues a 12000 ms timeout job ahead of the FM commands.
            apc.AJob(New APSETTMO(Int(12 * 1000), Nothing))

            If rbFmpmSourExt.Checked = True Then ' EXT selected
                If isSLM(SLMEnum.FM_EXT) = True Then
                    apsin_puts("FM:STAT OFF")
                    clearSLM(SLMEnum.FM_EXT)
                    setBtnOff(Me.btnFmStat)


                Else

                    apsin_puts("FM:STAT ON")
                    setSLM(SLMEnum.FM_EXT)
                    setBtnOn(Me.btnFmStat)
                    apFmSens_ValueChanged()
                End If

            Else ' INT selected
                If isSLM(SLMEnum.FM_INT) Then
                    apsin_puts("FM:STAT OFF")
                    clearSLM(SLMEnum.FM_INT)
                    setBtnOff(Me.btnFmStat)

                Else
                    apsin_puts("FM:STAT ON")
                    setSLM(SLMEnum.FM_INT)
                    setBtnOn(Me.btnFmStat)
                    apFmSens_ValueChanged()

                End If
            End If
        Else
            connectionerror()
        End If
    End Sub


    ''' <summary>
    ''' With AC coupling, or with the internal source, the value is sent as entered. With DC
    ''' coupling the request is snapped to factor-two steps from the last known fmSens, and the
    ''' device value is then read back.
    ''' </summary>
    Private Sub apFmSens_ValueChanged() Handles apFmSensDev.ValueChanged


        If apc.connected() Then

            If rbFmpmSourExt.Checked = True Then ' EXT selected
                If rbFmCoupAc.Checked Then
                    apsin_puts("FM:SENS " + APConv.ToStr(apFmSensDev.GetVal()))
                    fmSens = apFmSensDev.GetVal()
                Else
                    Dim sens As Double = apFmSensDev.GetVal
                    ' Example with fmSens 1000: an entry of 1200 becomes 2000, and 800 becomes
                    ' 500. An entry of 3000 or 200 is sent unchanged. If doubling would exceed
                    ' MaxVal, the old value 1000 is sent instead.
                    If sens > fmSens And sens < 2 * fmSens Then
                        sens = 2 * fmSens
                        If sens > apFmSensDev.MaxVal Then sens = fmSens
                    ElseIf sens < fmSens And sens > 0.5 * fmSens Then
                        sens = 0.5 * fmSens
                    End If
                    ' The control is reset to the previous sensitivity; the value the device
                    ' accepts arrives through updateFmSens and its callback.
                    apFmSensDev.SetVal(fmSens, True)
                    apsin_puts("FM:SENS " + APConv.ToStr(sens))
                    updateFmSens()
                End If

            Else ' INT selected

                ' Internal mode sends the deviation only; fmDev is not updated here but when the
                ' source is switched.
                apsin_puts("FM:DEV " + APConv.ToStr(apFmSensDev.GetVal()))


            End If
        Else
            connectionerror()
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as the FM button but for PM. No timeout job is queued here.
    ''' </summary>
    Private Sub btnPmStat_Click(sender As System.Object, e As System.EventArgs) Handles btnPmStat.Click

        If apc.connected() Then


            If rbPmExt.Checked = True Then ' EXT selected
                If isSLM(SLMEnum.PM_EXT) = True Then
                    apsin_puts("PM:STAT OFF")
                    clearSLM(SLMEnum.PM_EXT)
                    setBtnOff(Me.btnPmStat)


                Else

                    apsin_puts("PM:STAT ON")
                    setSLM(SLMEnum.PM_EXT)
                    setBtnOn(Me.btnPmStat)
                    apPmSens_ValueChanged()
                End If

            Else ' INT selected
                If isSLM(SLMEnum.PM_INT) Then
                    apsin_puts("PM:STAT OFF")
                    clearSLM(SLMEnum.PM_INT)
                    setBtnOff(Me.btnPmStat)

                Else
                    apsin_puts("PM:STAT ON")
                    setSLM(SLMEnum.PM_INT)
                    setBtnOn(Me.btnPmStat)
                    apPmSens_ValueChanged()

                End If
            End If
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Shared by the five PM shape handlers. It sends the command for whichever shape button is
    ''' checked, and nothing if none is.
    ''' </summary>
    Private Sub pmShapeChange()
        If rbPmRdShape.Checked Then apsin_puts("PM:INT:SHAP RD")
        If rbPmRuShape.Checked Then apsin_puts("PM:INT:SHAP RU")
        If rbPmSineShape.Checked Then apsin_puts("PM:INT:SHAP SINE")
        If rbPmTriShape.Checked Then apsin_puts("PM:INT:SHAP TRI")
        If rbPmSquShape.Checked Then apsin_puts("PM:INT:SHAP SQU")
    End Sub

    Private Sub rbPmRdShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbPmRdShape.CheckedChanged
        pmShapeChange()
    End Sub

    Private Sub rbPmRuShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbPmRuShape.CheckedChanged
        pmShapeChange()
    End Sub

    Private Sub rbPmSquShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbPmSquShape.CheckedChanged
        pmShapeChange()
    End Sub

    Private Sub rbPmTriShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbPmTriShape.CheckedChanged
        pmShapeChange()
    End Sub

    Private Sub rbPmSineShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbPmSineShape.CheckedChanged
        pmShapeChange()
    End Sub

    ''' <summary>
    ''' Sends the shared control's value as sensitivity or deviation, depending on the PM source.
    ''' The pmSens/pmDev fields are not touched here.
    ''' </summary>
    Private Sub apPmSens_ValueChanged() Handles apPmSensDev.ValueChanged
        If apc.connected() Then

            If rbPmExt.Checked Then ' EXT selected
                apsin_puts("PM:SENS " + APConv.ToStr(apPmSensDev.GetVal()))
            Else ' INT selected

                apsin_puts("PM:DEV " + APConv.ToStr(apPmSensDev.GetVal()))


            End If
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' When not connected this does nothing and shows no connection error. Switching to DC also
    ''' reads back the sensitivity, since DC uses the stepped values.
    ''' </summary>
    Private Sub rbFmCoupAc_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFmCoupAc.CheckedChanged
        If apc.connected() Then

            If rbFmCoupAc.Checked = True Then
                apsin_puts("FM:COUP AC")

            Else
                apsin_puts("FM:COUP DC")
                updateFmSens()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Refreshes the sensitivity each time the FM group becomes visible, so the control matches the
    ''' device.
    ''' </summary>
    Private Sub gbFm_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles gbFm.VisibleChanged
        If gbFm.Visible Then
            updateFmSens()
        End If
    End Sub

    Private Sub updateFmSens()
        apc.AJob(New APQUERY("FM:SENS?", AddressOf updateFmSensCb))

    End Sub

    ''' <summary>
    ''' Acts only with the external source, DC coupling and a successful reply. A value above MaxVal
    ''' is halved, sent and queried again until one fits. For example, with a maximum of 1e8, a
    ''' reply of 3e8 leads to 1.5e8 and then 7.5e7, which is displayed.
    ''' </summary>
    Private Sub updateFmSensCb(result As ViStatus, rcvStr As String)
        If rbFmpmSourExt.Checked And rbFmCoupDc.Checked And result = ViStatus.VI_SUCCESS Then

            fmSens = APConv.StrToD(rcvStr)
            If fmSens > apFmSensDev.MaxVal Then
                fmSens = fmSens / 2
                apsin_puts("FM:SENS " + APConv.ToStr(fmSens))
                updateFmSens()

            Else
                apFmSensDev.SetVal(fmSens, True)
            End If
        End If
    End Sub

    Private Sub apFmpmFreq_ValueChanged() Handles apFmPmFreq.ValueChanged

        apsin_puts("FM:INT:FREQ " + APConv.ToStr(apFmPmFreq.GetVal()))

    End Sub

    Private Sub apPmFreq_ValueChanged() Handles pmFreq.ValueChanged

        apsin_puts("PM:INT:FREQ " + APConv.ToStr(pmFreq.GetVal()))

    End Sub

    Private Sub gbPm_EnabledChanged(sender As System.Object, e As System.EventArgs) Handles pmSourceBox.EnabledChanged
    End Sub




    ''' <summary>
    ''' These four setters always store the value in its field, but show it in the shared control
    ''' only when the matching source is selected. A hidden value thus waits until the next source
    ''' switch.
    ''' </summary>
    Private Sub setFmDevValue_GUI(val As Double)
        fmDev = val
        If rbFmpmSourInt.Checked Then
            apFmSensDev.SetVal(val, True)
        End If
    End Sub

    Private Sub setFmSensValue_GUI(val As Double)
        fmSens = val
        If rbFmpmSourExt.Checked Then
            apFmSensDev.SetVal(val, True)
        End If
    End Sub

    Private Sub setPmDevValue_GUI(val As Double)
        pmDev = val
        If rbPmInt.Checked Then
            apPmSensDev.SetVal(val, True)
        End If
    End Sub

    Private Sub setPmSensValue_GUI(val As Double)
        pmSens = val
        If rbPmExt.Checked Then
            apPmSensDev.SetVal(val, True)
        End If
    End Sub



    ''' <summary>
    ''' Turns pulse modulation on when neither pulse flag is set; otherwise it turns it off and
    ''' clears both flags. The flag is set before the commands are sent.
    ''' </summary>
    Private Sub btnmod_Click(sender As System.Object, e As System.EventArgs) Handles btnmod.Click

        If apc.connected() Then

            If isnotSLM(SLMEnum.PULSE_INT) And isnotSLM(SLMEnum.PULSE_EXT) Then

                If rbPulmExt.Checked = True Then
                    setSLM(SLMEnum.PULSE_EXT)
                    btnmod.Enabled = True
                Else
                    setSLM(SLMEnum.PULSE_INT)
                End If

                ' The ALC hold choice is sent before PULM:STAT ON, and its group is disabled while
                ' pulse modulation is on.
                If rbPulmAlcHoldOn.Checked = True Then
                    apsin_puts("POW:ALC:HOLD ON")
                Else
                    apsin_puts("POW:ALC:HOLD OFF")
                End If

                APSINcomm.COMobj.set_timeout_ms(apc.sock_id, 10000) 'global timeout is 12sek, dropping to 10 before actication of pulse modulation (exception ignored)
                apsin_puts("PULM:STAT ON")

                gbPulmAlcHold.Enabled = False

                setBtnOn(Me.btnmod) 'this indirectly also changes state of led

            Else
                clearSLM(SLMEnum.PULSE_EXT)

                ' Turning off returns ALC hold to automatic and re-enables the hold group for the
                ' next start.
                apsin_puts("POW:ALC:HOLD:AUTO ON")
                apsin_puts("PULM:STAT OFF")
                clearSLM(SLMEnum.PULSE_INT) 'had to be deleted here (and not in the generall turnoff) for fixing the hopping behaviour problem with the led if after a preset
                setBtnOff(Me.btnmod)
                gbPulmAlcHold.Enabled = True

                ' Restores the default socket timeout after the 10000 ms used while pulse
                ' modulation is on.
                APSINcomm.COMobj.set_timeout_ms(apc.sock_id, APSINConst.DEFAULT_TMO)


            End If

        Else
            connectionerror()

        End If


    End Sub

    ''' <summary>
    ''' Opens the editor with the stored bit pattern and start bit; the result comes back through
    ''' pulmEditorCb.
    ''' </summary>
    Private Sub btnPulmEditor_Click(sender As System.Object, e As System.EventArgs) Handles btnPulmEditor.Click
        Dim pulmEditorGui As PulmBitEditor = New PulmBitEditor()
        pulmEditorGui.Show(Me, AddressOf pulmEditorCb, pulm_bits, pulm_sBit)

    End Sub

    ''' <summary>
    ''' Patterns longer than 1000 characters are rejected with a message and not stored. Accepted
    ''' patterns are stored even when disconnected, and are sent only when connected.
    ''' </summary>
    Private Sub pulmEditorCb(str As String, start As Integer)
        If str.Length <= 1000 Then
            pulm_bits = str
            pulm_sBit = start
            If apc.connected() Then

                Dim reEnable As Boolean = False

                ' Only internal pulse modulation is switched off around the bit upload and then
                ' restored; the external flag is not checked here.
                If isSLM(SLMEnum.PULSE_INT) = True Then
                    reEnable = True
                    apsin_puts("PULM:STAT OFF")
                    clearSLM(SLMEnum.PULSE_INT)
                    setBtnOff(Me.btnmod)
                End If
                apsin_puts("PULM:BITS " + str)
                apsin_puts("PULM:BITS:STAR " + start.ToString())

                If reEnable Then
                    apsin_puts("PULM:STAT ON")
                    setSLM(SLMEnum.PULSE_INT)
                    setBtnOn(Me.btnmod)
                End If
            Else
                connectionerror()
            End If

        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Pulse sequence maximal length is 1000!"))
        End If
    End Sub

    Private Sub pulmWidSwitch_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub changeUnitsPulm()

    End Sub

    Private Sub pulmPerSwitch_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sends nothing unless EnableAutoSend is set. Checked means inverted polarity.
    ''' </summary>
    Private Sub cbPulmPolExt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbPulmPolExt.CheckedChanged
        If EnableAutoSend Then
            If apc.connected() Then

                If cbPulmPolExt.Checked Then
                    apsin_puts("PULM:POL INV")
                Else
                    apsin_puts("PULM:POL NORM")
                End If
            Else
                connectionerror()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires for both the checked and the unchecked change, and each time switches pulse modulation
    ''' off and clears only the internal flag. Normal mode selects the internal source; otherwise
    ''' the stored bit pattern and start bit are resent with MSB-first order.
    ''' </summary>
    Private Sub rbPSelectNorm_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbPSelectNorm.CheckedChanged

        apsin_puts("PULM:STAT OFF")
        clearSLM(SLMEnum.PULSE_INT)
        setBtnOff(Me.btnmod)
        If rbPSelectNorm.Checked Then
            PulmPerPanel.Enabled = True
            PulmTrainPanel.Enabled = False
            apsin_puts("PULM:SOUR INT")

            ' Both branches read the timing back through the same callback: the pulse width in
            ' normal mode and the bit time in sequence mode.
            apc.AJob(New APQUERY("PULM:INT:WIDT?", AddressOf pulmintwidthcb))
        Else
            apsin_puts("PULM:BITS:DIR MSBF")
            apsin_puts("PULM:SOUR BITS")
            apsin_puts("PULM:BITS " + pulm_bits)
            apsin_puts("PULM:BITS:STAR " + pulm_sBit.ToString())
            PulmPerPanel.Enabled = False
            PulmTrainPanel.Enabled = True

            apc.AJob(New APQUERY("PULM:BITS:TIME?", AddressOf pulmintwidthcb))
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. Like the source handlers, it turns pulse modulation off, sets the
    ''' source, and turns it on again with the flag matching the new source.
    ''' </summary>
    Private Sub chbExtPulse_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If EnableAutoSend Then
            Dim reEnable As Boolean = False
            If apc.connected() Then
                If isSLM(SLMEnum.PULSE_INT) = True Then
                    apsin_puts("PULM:STAT OFF")
                    clearSLM(SLMEnum.PULSE_INT)
                    setBtnOff(Me.btnmod)
                    reEnable = True
                End If
                If isSLM(SLMEnum.PULSE_EXT) Then
                    apsin_puts("PULM:STAT OFF")
                    clearSLM(SLMEnum.PULSE_EXT)
                    setBtnOff(Me.btnmod)
                    reEnable = True
                End If

                If rbPulmExt.Checked Then ' EXT selected
                    ' An external source disables all internal pulse panels; an internal source
                    ' re-enables them according to the normal or sequence selection.
                    enableInternModifiers(False)
                    apsin_puts("PULM:SOUR EXT")
                Else ' INT selected
                    enableInternModifiers(True)

                    If rbPSelectNorm.Checked Then ' Normal selected
                        apsin_puts("PULM:SOUR INT")
                    Else
                        apsin_puts("PULM:SOUR BITS")
                        apsin_puts("PULM:BITS:DIR MSBF")
                        apsin_puts("PULM:BITS " + pulm_bits)
                        apsin_puts("PULM:BITS:STAR " + pulm_sBit.ToString())
                    End If
                End If

                If reEnable Then
                    gbPulmAlcHold.Enabled = False
                    apsin_puts("PULM:STAT ON")
                    If rbPulmExt.Checked Then
                        setSLM(SLMEnum.PULSE_EXT)
                    Else
                        setSLM(SLMEnum.PULSE_INT)
                    End If

                    setBtnOn(Me.btnmod)

                End If
            Else
                connectionerror()
            End If
        End If

    End Sub


    ''' <summary>
    ''' With True, only one of the period and train panels is enabled, according to rbPSelectNorm;
    ''' with False, all internal timing panels and the selector are disabled.
    ''' </summary>
    Sub enableInternModifiers(s As Boolean)
        If s = True Then
            If rbPSelectNorm.Checked Then
                PulmPerPanel.Enabled = True
                PulmTrainPanel.Enabled = False
            Else
                PulmPerPanel.Enabled = False
                PulmTrainPanel.Enabled = True
            End If
            PulmWidPanel.Enabled = True
            PulseSelectorBox.Enabled = True
        Else

            PulmPerPanel.Enabled = False
            PulmTrainPanel.Enabled = False
            PulmWidPanel.Enabled = False

            PulseSelectorBox.Enabled = False


        End If
    End Sub


    ''' <summary>
    ''' The single width control drives both the normal pulse width and the sequence bit time, each
    ''' sent in milliseconds.
    ''' </summary>
    Sub appulsewidth1_ValueChanged() Handles Appulsewidth1.ValueChanged
        apsin_puts("PULM:INT:WIDT " + APConv.ToStr(Appulsewidth1.GetVal()) + "MS")

        apsin_puts("PULM:BITS:TIME " + APConv.ToStr(Appulsewidth1.GetVal()) + "MS")
    End Sub

    ''' <summary>
    ''' The poller value is multiplied by 1000 to match the control's millisecond unit: 0.002
    ''' becomes 2. SetVal is skipped when the scaled value already equals the control value.
    ''' </summary>
    Private Sub appulsewidth_update(val As Double) Handles apsinpoll.pulm_pulse_width_changed
        If val * 1000 = Appulsewidth1.GetVal Then
            Exit Sub
        End If
        Appulsewidth1.SetVal(val * 1000, True)
    End Sub

    Private Sub pulmWidRange(time As String)

    End Sub

    Private Sub pulmPerRange(time As String)

    End Sub

    ''' <summary>
    ''' The update*ModState handlers only mirror poller-reported on/off states onto their buttons;
    ''' they send no commands.
    ''' </summary>
    Private Sub updateDmeModState(state As Boolean) Handles apsinpoll.dme_mod_enabled_changed
        If state Then
            setBtnOn(Me.btn_dme_state)
        Else
            setBtnOff(Me.btn_dme_state)
        End If
    End Sub

    Private Sub updatePulseModState(state As Boolean) Handles apsinpoll.pulse_mod_enabled_changed
        If state Then
            setBtnOn(Me.btnmod)
        Else
            setBtnOff(Me.btnmod)
        End If
    End Sub

    Private Sub updateAmModState(state As Boolean) Handles apsinpoll.am_mod_enabled_changed
        If state Then
            setBtnOn(Me.btnAMStat)
        Else
            setBtnOff(Me.btnAMStat)
        End If
    End Sub

    Private Sub updateFmModState(state As Boolean) Handles apsinpoll.fm_mod_enabled_changed
        If state Then
            setBtnOn(Me.btnFmStat)
        Else
            setBtnOff(Me.btnFmStat)
        End If
    End Sub

    Private Sub updatePmModState(state As Boolean) Handles apsinpoll.pm_mod_enabled_changed
        If state Then
            setBtnOn(Me.btnPmStat)
        Else
            setBtnOff(Me.btnPmStat)
        End If
    End Sub

    Private Sub updateChirpModState(state As Boolean) Handles apsinpoll.chirp_mod_enabled_changed
        If state Then
            setBtnOn(Me.btnChirpStart)
        Else
            setBtnOff(Me.btnChirpStart)
        End If
    End Sub

    Private Sub updateVorModState(state As Boolean) Handles apsinpoll.vor_mod_enabled_changed
        If state Then
            setBtnOn(Me.btnVORstart)
        Else
            setBtnOff(Me.btnVORstart)
        End If
    End Sub

    ''' <summary>
    ''' Turning ILS off also calls conflictVOR(False). In both states, the localizer and glide-slope
    ''' states are queried again.
    ''' </summary>
    Private Sub updateIlsModState(state As Boolean) Handles apsinpoll.ils_mod_enabled_changed
        If state Then
            setBtnOn(Me.ILSstart)
        Else
            setBtnOff(Me.ILSstart)
            conflictVOR(False)
        End If

        apc.AJob(New APQUERY("ILS:LOC?", AddressOf ils_loc_state_check))
        apc.AJob(New APQUERY("ILS:GS?", AddressOf ils_gs_state_check))
    End Sub

    ''' <summary>
    ''' Only a successful reply of exactly "1" checks the localizer button; any other reply leaves
    ''' the radio selection unchanged.
    ''' </summary>
    Private Sub ils_loc_state_check(result As ViStatus, rcvstr As String)
        If result = ViStatus.VI_SUCCESS AndAlso rcvstr = "1" Then
            rbIlsLoc.Checked = True
        End If
    End Sub
End Class
