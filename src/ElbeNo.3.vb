' Handles the instrument side of the main window: reply callbacks for reference oscillator
' queries, menu and interactive command handlers, and the sweep and trigger settings of the
' frequency and power tabs. Each user edit is sent as a command string through apsin_puts or as a
' job handed to apc.AJob, whose callback later receives a status and the reply. Values read back
' by the apsinpoll poller arrive as events that update the same controls, so the two directions
' meet in the same widgets. Sweeps are toggled by the SWE_FREQ and SWE_POW flags that isSLM tests.
' The polling state is read from the btnPolldis caption text.
Imports System.Double
Imports System.IO.Ports
Imports apcontrol.APCControl
Imports MessagingToolkit.Barcode

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Channel 2 reference frequency reply, applied only when isDual is set. The reply in hertz is
    ''' divided by 1,000,000, so "10000000" becomes 10 in apfref2. In dual mode a failed status or
    ''' an unparsable reply leaves the control unchanged.
    ''' </summary>
    Private Sub QueryRefFreqCallbackb(ByVal status As ViStatus, ByVal rcvBuf As String)
        If isDual Then
            If status = ViStatus.VI_SUCCESS Then
                Try
                    apfref2.SetVal(APConv.StrToD(rcvBuf) / 1000000, True)
                Catch ex As Exception
                    'pertubation
                End Try
            End If
        Else
            apfref2.SetVal(APConv.StrToD(rcvBuf) / 1000000, True)
        End If
    End Sub

    ''' <summary>
    ''' Channel 2 reference source reply goes to refSelector2 as raw text, without checking status,
    ''' and only in dual mode.
    ''' </summary>
    Private Sub QueryRefSourCallbackb(ByVal status As ViStatus, ByVal rcvBuf As String)
        If isDual Then
            refSelector2(rcvBuf)
        End If
    End Sub

    ''' <summary>
    ''' Follow-up to the channel 2 output frequency query. Exactly 10,000,000 selects the 10 MHz
    ''' button, and any other value, such as 100000000, selects rbRefOutp1002.
    ''' </summary>
    Private Sub QueryRefOutpCallback2b(ByVal status As ViStatus, ByVal rcvBuf As String)
        If isDual Then
            Dim freq As Double = APConv.StrToD(rcvBuf)
            If freq = 10000000.0 Then
                rbRefOutp102.Checked = True
            Else
                rbRefOutp1002.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The channel 2 output state reply is read as a boolean. On, the frequency is asked for
    ''' separately when isRoscOutpDiff is set; otherwise the 10 MHz button is assumed. Off selects
    ''' the disabled button. A conversion exception leaves the radio buttons as they were.
    ''' </summary>
    Private Sub QueryRefOutpCallbackb(ByVal status As ViStatus, ByVal rcvBuf As String)
        If isDual Then
            Try
                If APConv.StrToB(rcvBuf) Then
                    If isRoscOutpDiff Then
                        ' The second query uses the SOUR2 prefix, so its reply reaches the channel
                        ' 2 handler QueryRefOutpCallback2b.
                        apc.AJob(New APQUERY("SOUR2:ROSC:OUTP:FREQ?", AddressOf QueryRefOutpCallback2b))
                    Else
                        rbRefOutp102.Checked = True
                    End If
                Else
                    rbRefOutpDis2.Checked = True
                End If
            Catch ex As Exception
                'pertubation
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Channel 1 counterpart of QueryRefFreqCallbackb. It has no isDual test, and it writes the MHz
    ''' value only on VI_SUCCESS.
    ''' </summary>
    Private Sub QueryRefFreqCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        If status = ViStatus.VI_SUCCESS Then
            Try
                apfref1.SetVal(APConv.StrToD(rcvBuf) / 1000000, True)
            Catch ex As Exception
                'pertubation
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The raw reply goes to refSelector whatever the status.
    ''' </summary>
    Private Sub QueryRefSourCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        refSelector(rcvBuf)
    End Sub

    ''' <summary>
    ''' Maps the channel 1 output frequency reply to a radio button by exact equality: 10,000,000
    ''' selects 10 MHz, 100,000,000 selects 100 MHz, and any other parsed value falls to the 1 GHz
    ''' button.
    ''' </summary>
    Private Sub QueryRefOutpCallback2(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim freq As Double = 10000000.0
        freq = APConv.StrToD(rcvBuf)
        If freq = 10000000.0 Then
            rbRefOutp10.Checked = True
        ElseIf freq = 100000000.0 Then
            rbRefOutp100.Checked = True
        Else
            rbRefOutp1GHz.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Channel 1 output state reply. When the output is on and isRoscOutpDiff is set, a second
    ''' query chains to QueryRefOutpCallback2. When it is on and the flag is not set, 10 MHz is
    ''' selected directly. Off selects rbRefOutpDis.
    ''' </summary>
    Private Sub QueryRefOutpCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Try
            If APConv.StrToB(rcvBuf) Then
                If isRoscOutpDiff Then
                    apc.AJob(New APQUERY("ROSC:OUTP:FREQ?", AddressOf QueryRefOutpCallback2))
                Else
                    rbRefOutp10.Checked = True
                End If
            Else
                rbRefOutpDis.Checked = True
            End If
        Catch ex As Exception
            'pertubation
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem2.Click

        Application.Exit()

    End Sub

    Private Sub NetworkSettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NetworkSettingsToolStripMenuItem.Click

        netconfig()

    End Sub

    Private Sub ConnectToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConnectToolStripMenuItem.Click

        ToggleConnection()

    End Sub

    Private Sub ResetSystemToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetSystemToolStripMenuItem.Click

        reset()

    End Sub

    Private Sub RFOnToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        rfonoff()

    End Sub

    Private Sub ADReadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADReadToolStripMenuItem.Click

        StopAutoSearch()
        adread()

    End Sub

    Private Sub DDSWriteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DDSWriteToolStripMenuItem.Click

        StopAutoSearch()
        ddswrite()

    End Sub

    ''' <summary>
    ''' The about box is built once with GuiSupplier and reused on later clicks. Show is called only
    ''' while it is hidden, so a second click on an open box does nothing.
    ''' </summary>
    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        If IsNothing(aboutBox) Then
            aboutBox = New AboutBox(GuiSupplier)
        End If
        If aboutBox.Visible = False Then
            aboutBox.Show()
        End If
    End Sub

    ''' <summary>
    ''' The options reply is passed to the dialog label as is, without checking result.
    ''' </summary>
    Private Sub deviceOptionsCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        deviceInfoDialog.setDeviceOptionsLabel(rcvStr)
    End Sub

    ''' <summary>
    ''' Identification reply handler. The reply is split on commas, and only a four-field answer
    ''' fills in details. For "A,B,C,D", "C" goes to tbFWSerialNo and str_toserialtext, and B, C and
    ''' D go to the dialog. A failure or any other field count shows the dialog without them.
    ''' </summary>
    Private Sub AboutIDNCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = ViStatus.VI_SUCCESS Then
            Dim aryIDN() As String = rcvStr.Split(",")
            If aryIDN.Length = 4 Then
                Me.tbFWSerialNo.Text = aryIDN(2)
                str_toserialtext(aryIDN(2), 0)
                deviceInfoDialog.Show(aryIDN(1), aryIDN(2), aryIDN(3), True)
            Else
                deviceInfoDialog.Show(True)
            End If
        Else
            deviceInfoDialog.Show(True)
        End If
    End Sub

    Private Sub restoreFactoryDefaults()
        Dim msg As String = LanguageHelper.getStringInCurrentLanguage("Restore Factory Settings?")
        Dim title As String = LanguageHelper.getStringInCurrentLanguage("Factory Settings")
        ' The restore job is queued only after Yes in the localized confirmation.
        ' resoreFactoryDefaultsCb shows its message without looking at result.
        If (MsgBox(msg, MsgBoxStyle.YesNo, title) = MsgBoxResult.Yes) Then
            apc.AJob(New APRESTOREDEFAULTS(AddressOf resoreFactoryDefaultsCb))
        End If
    End Sub

    Private Sub resoreFactoryDefaultsCb(ByVal result As ViStatus)
        Dim msg As String = LanguageHelper.getStringInCurrentLanguage("Factory Defaults Restored.")
        MsgBox(msg)
    End Sub

    Private Sub RestoreFactorySettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreFactorySettingsToolStripMenuItem.Click
        restoreFactoryDefaults()
    End Sub

    Private Sub toolfind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StopAutoSearch()
        search_devices()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToggleConnection()
    End Sub

    Private Sub ToolStripButton7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        netconfig()
    End Sub

    ''' <summary>
    ''' Sends the typed text as a write with no reply expected, and only when it is non-empty. The
    ''' answer must be fetched afterwards with Read.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If (Not (tbCommand.Text = "")) Then
            apc.AJob(New APWRITE(Me.tbCommand.Text, AddressOf InteractiveIOSendCb, ReplaceID.NONE))
        End If
    End Sub

    ''' <summary>
    ''' Only a failure is reported; a successful write leaves tbAnswer untouched.
    ''' </summary>
    Private Sub InteractiveIOSendCb(ByVal result As ViStatus)
        Dim failed As String = LanguageHelper.getStringInCurrentLanguage("Write Failed")
        If (result <> ViStatus.VI_SUCCESS) Then
            tbAnswer.Text = failed
        End If
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        apc.AJob(New APREAD(AddressOf InteractiveIOReadCb))
    End Sub

    ''' <summary>
    ''' On a failed read the message depends on polling. If the btnPolldis caption still offers to
    ''' disable polling, polling is running and the text suggests turning it off; otherwise the
    ''' plain failure text is shown.
    ''' </summary>
    Private Sub InteractiveIOReadCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If (result <> ViStatus.VI_SUCCESS) Then
            If (btnPolldis.Text = LanguageHelper.getStringInCurrentLanguage("disable Polling")) Then
                tbAnswer.Text = LanguageHelper.getStringInCurrentLanguage("Read Failed - Disable Polling")
            Else
                tbAnswer.Text = LanguageHelper.getStringInCurrentLanguage("Read Failed")
            End If
        Else
            tbAnswer.Text = rcvStr
        End If
    End Sub

    ''' <summary>
    ''' Unlike Send, Query issues the command even when the text box is empty.
    ''' </summary>
    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        apc.AJob(New APQUERY(Me.tbCommand.Text, AddressOf InteractiveIOCb))
    End Sub

    ''' <summary>
    ''' A failure writes the failure text first, but any non-empty reply overwrites it, so a failed
    ''' query that still returned text shows that text.
    ''' </summary>
    Private Sub InteractiveIOCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If (result <> ViStatus.VI_SUCCESS) Then
            tbAnswer.Text = LanguageHelper.getStringInCurrentLanguage("Failure!")
        End If
        If rcvStr <> "" Then tbAnswer.Text = rcvStr
    End Sub

    ''' <summary>
    ''' The polling state lives only in the button caption. Both buttons always get the same
    ''' caption, and the poller is suspended or resumed to match. A caption that reads "enable
    ''' Polling" therefore means polling is off.
    ''' </summary>
    Private Sub switchPolling()
        If btnPolldis.Text = LanguageHelper.getStringInCurrentLanguage("disable Polling") Then
            btnPolldis.Text = LanguageHelper.getStringInCurrentLanguage("enable Polling")
            brnResumePolling.Text = LanguageHelper.getStringInCurrentLanguage("enable Polling")
            apsinpoll.susp()
        Else
            btnPolldis.Text = LanguageHelper.getStringInCurrentLanguage("disable Polling")
            brnResumePolling.Text = LanguageHelper.getStringInCurrentLanguage("disable Polling")
            apsinpoll.resu()
        End If
    End Sub

    Private Sub btnPolldis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPolldis.Click
        switchPolling()
    End Sub

    Private Sub brnResumePolling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brnResumePolling.Click
        switchPolling()
    End Sub

    ''' <summary>
    ''' Runs on Leave, not on every keystroke, and sends the control's Text as typed. The repeat
    ''' count is shared with the power tab's PwSwRep, which sends the same command.
    ''' </summary>
    Private Sub FrSwRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrSwRep.Leave
        apsin_puts("SWE:COUN " & FrSwRep.Text)
    End Sub

    Private Sub PwSwRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PwSwRep.Leave
        apsin_puts("SWE:COUN " & PwSwRep.Text)
    End Sub

    ''' <summary>
    ''' A polled repeat count updates both the frequency and the power tab controls. Each one is set
    ''' only when it differs, so an unchanged poll does not touch either control.
    ''' </summary>
    Private Sub FrSwRep_Update(ByVal val As Integer) Handles apsinpoll.num_sweep_reps_changed
        If FrSwRep.Value <> val Then FrSwRep.Value = val
        If PwSwRep.Value <> val Then PwSwRep.Value = val
    End Sub

    Private Sub tbLSweepRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLSweepRep.Leave
        apsin_puts("LIST:COUN " & tbLSweepRep.Text)
    End Sub

    Private Sub tbLSweepRep_Update(ByVal val As Integer) Handles apsinpoll.num_list_reps_changed
        If tbLSweepRep.Value <> val Then tbLSweepRep.Value = val
    End Sub

    Private Sub FrSwPo_Request(ByVal sender As Object, ByVal e As System.EventArgs) Handles FrSwPo.Leave
        apsin_puts("SWE:POIN " & FrSwPo.Text)
    End Sub

    Private Sub PwSwPo_Request(ByVal sender As Object, ByVal e As System.EventArgs) Handles PwSwPo.Leave
        apsin_puts("SWE:POIN " & PwSwPo.Text)
    End Sub

    Private Sub FrSwPo_Update(ByVal val As Integer) Handles apsinpoll.num_sweep_points_changed
        If FrSwPo.Value <> val Then FrSwPo.Value = val
        If PwSwPo.Value <> val Then PwSwPo.Value = val
    End Sub

    ''' <summary>
    ''' On leaving the dwell field, the number of decimal places shown is fitted to the value before
    ''' the value is sent in milliseconds.
    ''' </summary>
    Private Sub FrSwDwTi_Request(ByVal sender As Object, ByVal e As System.EventArgs) Handles FrSwDwTi.Leave
        Dim strdwell As String = FrSwDwTi.Value.ToString()
        ' Trailing zeros are trimmed only in this local copy, which is used just to count
        ' decimals. For example, "1.2500" becomes "1.25" and gives 2 places, and "10.00" becomes
        ' "10." and gives 0 places. "10" becomes "1" with no separator, so DecimalPlaces is left
        ' alone.
        strdwell = strdwell.TrimEnd(New Char() {"0"})
        If strdwell.Split(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator).Length > 1 Then
            Dim decplace As Integer = strdwell.Split(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)(1).Length
            FrSwDwTi.DecimalPlaces = decplace
        End If
        ' Replacing a decimal comma with a point keeps the command the same across cultures. In a
        ' comma culture, 2,5 is sent as "SWE:DWEL 2.5MS".
        apsin_puts("SWE:DWEL " & FrSwDwTi.Value.ToString().Replace(",", ".") & "MS")
    End Sub

    Private Sub PwSwDwTi_Request(ByVal sender As Object, ByVal e As System.EventArgs) Handles PwSwDwTi.Leave
        apsin_puts("SWE:DWEL " & PwSwDwTi.Value.ToString().Replace(",", ".") & "MS")
    End Sub

    ''' <summary>
    ''' Same decimal-place fitting as the dwell field, applied to the sweep delay before it is sent
    ''' with the MS suffix.
    ''' </summary>
    Private Sub FrSwOffT_Request(ByVal sender As Object, ByVal e As System.EventArgs) Handles FrSwOffT.Leave
        Dim delay As String = FrSwOffT.Value.ToString()
        delay = delay.TrimEnd(New Char() {"0"})
        If delay.Split(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator).Length > 1 Then
            Dim decplace As Integer = delay.Split(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)(1).Length
            FrSwOffT.DecimalPlaces = decplace
        End If
        apsin_puts("SWE:DEL " & FrSwOffT.Value.ToString().Replace(",", ".") & "MS")
    End Sub

    Private Sub PwSwOffT_Request(ByVal sender As Object, ByVal e As System.EventArgs) Handles PwSwOfTi.Leave
        apsin_puts("SWE:DEL " & PwSwOfTi.Value.ToString().Replace(",", ".") & "MS")
    End Sub

    ''' <summary>
    ''' The polled dwell time is converted to Decimal and written to both tabs when it differs. Only
    ''' the frequency tab's control gets its decimal places refitted.
    ''' </summary>
    Private Sub FrSwDwTi_Update(ByVal val_ms As Double) Handles apsinpoll.sweep_dwell_time_changed
        If FrSwDwTi.Value <> Convert.ToDecimal(val_ms) Then FrSwDwTi.Value = Convert.ToDecimal(val_ms)
        Dim strdwell As String = FrSwDwTi.Value.ToString()
        strdwell = strdwell.TrimEnd(New Char() {"0"})
        If strdwell.Split(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator).Length > 1 Then
            Dim decplace As Integer = strdwell.Split(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)(1).Length
            FrSwDwTi.DecimalPlaces = decplace

        End If
        ' The power tab control keeps its own DecimalPlaces.
        If PwSwDwTi.Value <> Convert.ToDecimal(val_ms) Then PwSwDwTi.Value = Convert.ToDecimal(val_ms)
    End Sub

    Private Sub FrSwOffT_Update(ByVal val_ms As Double) Handles apsinpoll.sweep_delay_time_changed
        If FrSwOffT.Value <> Convert.ToDecimal(val_ms) Then FrSwOffT.Value = Convert.ToDecimal(val_ms)
        Dim delay As String = FrSwOffT.Value.ToString()
        delay = delay.TrimEnd(New Char() {"0"})
        If delay.Split(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator).Length > 1 Then
            Dim decplace As Integer = delay.Split(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)(1).Length
            FrSwOffT.DecimalPlaces = decplace

        End If
        If PwSwOfTi.Value <> Convert.ToDecimal(val_ms) Then PwSwOfTi.Value = Convert.ToDecimal(val_ms)
    End Sub

    ''' <summary>
    ''' Bound to Click rather than CheckedChanged, so FrSwInf_Update ticking the box from a poll
    ''' does not resend the command. Unticking sends the count currently in FrSwRep.
    ''' </summary>
    Private Sub FrSwInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrSwInf.Click
        If FrSwInf.Checked = True Then
            apsin_puts("SWE:COUN INF")
        Else
            apsin_puts("SWE:COUN " & FrSwRep.Text)
        End If
    End Sub

    Private Sub PwSwInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PwSwInf.Click
        If PwSwInf.Checked = True Then
            apsin_puts("SWE:COUN INF")
        Else
            apsin_puts("SWE:COUN " & PwSwRep.Text)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the polled infinite flag onto both tabs. The CheckedChanged handlers below then
    ''' enable or disable the count boxes.
    ''' </summary>
    Private Sub FrSwInf_Update(ByVal inf As Boolean) Handles apsinpoll.sweep_points_infinite_changed
        If FrSwInf.Checked <> inf Then FrSwInf.Checked = inf
        If PwSwInf.Checked <> inf Then PwSwInf.Checked = inf
    End Sub

    ''' <summary>
    ''' List repeat counterpart of FrSwInf_Click: INF when ticked, otherwise the typed count.
    ''' </summary>
    Private Sub cbLSweepRepInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLSweepRepInf.Click
        If cbLSweepRepInf.Checked = True Then
            apsin_puts("LIST:COUN INF")
        Else
            apsin_puts("LIST:COUN " & tbLSweepRep.Text)
        End If
    End Sub

    ''' <summary>
    ''' The count box is enabled here only when the polled flag differs from the box. A click by the
    ''' user changes Checked without running this code.
    ''' </summary>
    Private Sub ListSweepInf_Update(ByVal inf As Boolean) Handles apsinpoll.list_points_infinite_changed
        If cbLSweepRepInf.Checked <> inf Then
            cbLSweepRepInf.Checked = inf
            tbLSweepRep.Enabled = Not inf
        End If
    End Sub

    ''' <summary>
    ''' Bound to CheckedChanged, so a change made by FrSwRand_Update also sends the matching
    ''' direction back.
    ''' </summary>
    Private Sub FrSwRand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrSwRand.CheckedChanged
        If FrSwRand.Checked = True Then
            apsin_puts("SWE:DIR RAND")
        Else
            apsin_puts("SWE:DIR UP")
        End If
    End Sub

    ''' <summary>
    ''' Only "UP" and "RAND" change the box, and only when it disagrees with them. Any other
    ''' direction string leaves it as it is.
    ''' </summary>
    Private Sub FrSwRand_Update(ByVal dir As String) Handles apsinpoll.sweep_direction_changed
        If FrSwRand.Checked And dir = "UP" Then FrSwRand.Checked = False
        If FrSwRand.Checked = False And dir = "RAND" Then FrSwRand.Checked = True
    End Sub

    ''' <summary>
    ''' Both tabs send the same auto-delay command. cbSweDelAuto_Update sets both boxes, so a polled
    ''' change can send it from each.
    ''' </summary>
    Private Sub cbSweDelAuto_tbFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSweDelAuto_tbFreq.CheckedChanged
        If cbSweDelAuto_tbFreq.Checked = True Then
            apsin_puts("SWE:DEL:AUTO 1")
        Else
            apsin_puts("SWE:DEL:AUTO 0")
        End If
    End Sub

    Private Sub cbSweDelAuto_tbPow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSweDelAuto_tbPow.CheckedChanged
        If cbSweDelAuto_tbPow.Checked = True Then
            apsin_puts("SWE:DEL:AUTO 1")
        Else
            apsin_puts("SWE:DEL:AUTO 0")
        End If
    End Sub

    ''' <summary>
    ''' Each box is set only if it differs, which limits the resends from the CheckedChanged
    ''' handlers above.
    ''' </summary>
    Private Sub cbSweDelAuto_Update(ByVal auto As Boolean) Handles apsinpoll.sweep_delay_auto_changed
        If cbSweDelAuto_tbFreq.Checked <> auto Then cbSweDelAuto_tbFreq.Checked = auto
        If cbSweDelAuto_tbPow.Checked <> auto Then cbSweDelAuto_tbPow.Checked = auto
    End Sub

    Private Sub rbLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rblog.CheckedChanged
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the button being cleared and the one being set. The Checked
    ''' test sends hold plus ALC on only for the newly selected mode.
    ''' </summary>
    Private Sub rbAlcHold_SweFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlcHold_SweFreq.CheckedChanged
        If rbAlcHold_SweFreq.Checked Then
            apsin_puts("POW:ALC:HOLD ON")
            apsin_puts("POW:ALC ON")
        End If
    End Sub

    Private Sub rbAlcOn_SweFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlcOn_SweFreq.CheckedChanged
        If rbAlcOn_SweFreq.Checked Then
            apsin_puts("POW:ALC:HOLD:AUTO ON")
            apsin_puts("POW:ALC ON")

        End If
    End Sub

    ''' <summary>
    ''' Clicking the sweep button while a frequency sweep is flagged toggles the sweep off. Nothing
    ''' happens when disconnected or idle.
    ''' </summary>
    Private Sub stopFreqSweep()
        If apc.connected() And isSLM(SLMEnum.SWE_FREQ) Then
            btnSweFreq_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Every value change of the start frequency control is sent at once.
    ''' </summary>
    Private Sub apfstartfreq_Request() Handles apfstartfreq.ValueChanged
        apsin_puts("FREQ:START " & APConv.ToStr(apfstartfreq.GetVal()))
    End Sub

    Private Sub apfstopfreq_Request() Handles apfstopfreq.ValueChanged
        apsin_puts("FREQ:STOP " & APConv.ToStr(apfstopfreq.GetVal()))
    End Sub

    ''' <summary>
    ''' A polled start frequency is written only when it differs from the control.
    ''' </summary>
    Private Sub startFreq_Update(ByVal val_hz As Double) Handles apsinpoll.start_freq_changed
        If apfstartfreq.GetVal() <> val_hz Then apfstartfreq.SetVal(val_hz, True)
    End Sub

    Private Sub stopFreq_Update(ByVal val_hz As Double) Handles apsinpoll.stop_freq_changed
        If apfstopfreq.GetVal() <> val_hz Then apfstopfreq.SetVal(val_hz, True)
    End Sub

    ''' <summary>
    ''' Toggle for the frequency sweep. When the SWE_FREQ flag is set, the stop path runs directly.
    ''' Otherwise the sweep is started and the flag and button state are set. A disconnected device
    ''' shows a connection error, and any exception shows "Enter correct settings.".
    ''' </summary>
    Private Sub btnSweFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsweep.Click

        Try
            If (apc.connected) Then
                If isSLM(SLMEnum.SWE_FREQ) Then
                    apsinpoll.SweFreqState = True
                    SweFreqStopCb(OPER_reg.OPER_SWE)
                Else
                    apsinpoll.SweFreqState = False
                    ' A single, finite sweep on an immediate continuous trigger is run as one
                    ' INIT, and its end is detected from the status register. Other trigger setups
                    ' just switch to sweep mode and run until the button is clicked again.
                    If (rbTrigContOn.Checked And rbTrigSourImm.Checked And Not FrSwInf.Checked) Then
                        ' Positive transition filter 0 and negative filter 8 mean that only a
                        ' change from 1 to 0 of the bit with value 8 is latched in the operation
                        ' event register.
                        apsin_puts("STAT:OPER:PTR 0")
                        apsin_puts("STAT:OPER:NTR 8")
                        ' Reading the event register clears it, so an event left from earlier
                        ' cannot end the new sweep at once. The reply is discarded.
                        apc.AJob(New APQUERY("STAT:OPER:EVEN?", AddressOf APQUERY.DiscResp))
                        apsin_puts("INIT:CONT OFF")
                        apsin_puts("ABOR")
                        apsin_puts("FREQ:MODE SWE")
                        ' ABOR and INIT:CONT OFF before INIT make this a single fresh sweep.
                        apsin_puts("INIT")
                        ' The poller watches the event register and calls SweFreqStopCb when the
                        ' latched edge appears, so a finite sweep returns to fixed frequency
                        ' without a click.
                        apsinpoll.StartPollStatOperEven(AddressOf SweFreqStopCb)
                    Else
                        ' Without end detection, continuous mode follows the trigger radio button.
                        If (rbTrigContOn.Checked) Then apsin_puts("INIT:CONT ON") Else apsin_puts("INIT:CONT OFF")
                        apsin_puts("FREQ:MODE SWE")
                    End If
                    ' These steps run for both start paths. List editing stays disabled until
                    ' SweFreqStopCb re-enables it.
                    setBtnOn(btnsweep)
                    ListEdit.Enabled = False
                    setSLM(SLMEnum.SWE_FREQ)
                    ListValid = False
                End If
            Else
                connectionerror()
            End If

        Catch ex As System.Exception
            Dim errormsg As String = LanguageHelper.getStringInCurrentLanguage("Enter correct settings.")
            Dim errormsgtitle As String = LanguageHelper.getStringInCurrentLanguage("Error")
            MsgBox(errormsg, MsgBoxStyle.Critical, errormsgtitle)
        End Try
    End Sub

    ''' <summary>
    ''' The register value passed in is not used. Event polling stops first so the callback cannot
    ''' fire again. Then the device returns to fixed frequency with the trigger mode taken from the
    ''' radio button, and CW ALC settings are reapplied. It also ends a finite chirp.
    ''' </summary>
    Private Sub SweFreqStopCb(ByVal StatOperEven As OPER_reg)
        apsinpoll.StopPollStatOperEven()
        apsin_puts("FREQ:MODE FIX")
        If (rbTrigContOn.Checked) Then apsin_puts("INIT:CONT ON") Else apsin_puts("INIT:CONT OFF")
        CwAlcSettings()
        clearSLM(SLMEnum.SWE_FREQ)
        setBtnOff(btnsweep)
        clearSLM(SLMEnum.CHIRP)
        setBtnOff(btnChirpStart)
        ' Re-enables the list editing that btnSweFreq_Click disabled when the sweep started.
        ListEdit.Enabled = True

    End Sub

    ''' <summary>
    ''' Also fires when FrSwInf_Update ticks the box, so the count box follows polled values too.
    ''' </summary>
    Private Sub FrSwInf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrSwInf.CheckedChanged

        FrSwRep.Enabled = Not FrSwInf.Checked

    End Sub

    Private Sub PwSwInf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PwSwInf.CheckedChanged

        PwSwRep.Enabled = Not PwSwInf.Checked

    End Sub

    ''' <summary>
    ''' Only the frequency tab's delay field becomes read-only under auto delay. The power tab's
    ''' PwSwOfTi is not changed here.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSweDelAuto_tbFreq.CheckedChanged
        If cbSweDelAuto_tbFreq.Checked Then
            FrSwOffT.ReadOnly = True
        Else
            FrSwOffT.ReadOnly = False
        End If

    End Sub


    ''' <summary>
    ''' Only the newly checked radio sends its spacing. sweepSpacing_Update setting rblog also comes
    ''' through here and sends LOG back.
    ''' </summary>
    Private Sub rblog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rblog.CheckedChanged
        If rblog.Checked Then
            apsin_puts("SWE:SPAC LOG")
        End If

    End Sub

    Private Sub rblinear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rblinear.CheckedChanged
        If rblinear.Checked Then
            apsin_puts("SWE:SPAC LIN")
        End If

    End Sub

    ''' <summary>
    ''' Switches the radio only when the polled spacing contradicts it. Values other than "LOG" and
    ''' "LIN" change nothing.
    ''' </summary>
    Private Sub sweepSpacing_Update(ByVal val As String) Handles apsinpoll.sweep_spacing_changed
        If rblinear.Checked = True And val = "LOG" Then
            rblog.Checked = True
        ElseIf rblog.Checked = True And val = "LIN" Then
            rblinear.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' The step unit label reads "per decade" for log spacing and "over span" otherwise.
    ''' </summary>
    Private Sub SweFreqLinLogChanged()
        If rblog.Checked Then
            lblsstep_unit.Text = LanguageHelper.getStringInCurrentLanguage("per decade")
        Else
            lblsstep_unit.Text = LanguageHelper.getStringInCurrentLanguage("over span")
        End If
    End Sub

    ''' <summary>
    ''' Changing the ALC mode for the power sweep stops a running power sweep, but only while
    ''' InputsEnabled is set.
    ''' </summary>
    Private Sub PwAlcHold_SwePw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlcHold_SwePow.CheckedChanged
        If InputsEnabled Then stopPowSweep()
    End Sub

    Private Sub PwAlcOn_SwePw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlcOn_SwePow.CheckedChanged
        If InputsEnabled Then stopPowSweep()
    End Sub

    ''' <summary>
    ''' Power sweep counterpart of stopFreqSweep: it re-invokes the toggle only when connected and
    ''' SWE_POW is flagged.
    ''' </summary>
    Private Sub stopPowSweep()
        If apc.connected() And isSLM(SLMEnum.SWE_POW) Then
            btnSwePow_Click(Nothing, Nothing)


        End If
    End Sub

    Private Sub apfstartpowq_Request() Handles apPowStar.ValueChanged
        apsin_puts("POW:START " & APConv.ToStr(apPowStar.GetVal()))
    End Sub

    Private Sub apfstoppow_Request() Handles apPowStop.ValueChanged
        apsin_puts("POW:STOP " & APConv.ToStr(apPowStop.GetVal()))
    End Sub

    Private Sub startPow_Update(ByVal val_dBm As Double) Handles apsinpoll.start_pow_changed
        If apPowStar.GetVal() <> val_dBm Then apPowStar.SetVal(val_dBm, True)
    End Sub

    Private Sub stopPow_Update(ByVal val_dBm As Double) Handles apsinpoll.stop_pow_changed
        If apPowStop.GetVal() <> val_dBm Then apPowStop.SetVal(val_dBm, True)
    End Sub

    ''' <summary>
    ''' Toggle for the power sweep. Stopping goes through SwePowStopCb. Starting goes through
    ''' Pow_ExtAttCrossing with SwePowcb as the continuation, and this handler itself sends no sweep
    ''' commands.
    ''' </summary>
    Private Sub btnSwePow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpsweep.Click

        Try
            If (apc.connected) Then
                If isSLM(SLMEnum.SWE_POW) Then
                    apsinpoll.SwePowState = True
                    SwePowStopCb(OPER_reg.OPER_SWE)
                Else
                    apsinpoll.SwePowState = False
                    Pow_ExtAttCrossing(AddressOf SwePowcb)
                End If
            Else
                connectionerror()
            End If

        Catch ex As System.Exception
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Enter correct settings."), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
        End Try
    End Sub


End Class
