' Drives an instrument's power sweep and list sweep from the form, handles the connection, search
' and help menu controls, and routes reference oscillator selections for both channels. Each start
' routine checks the form inputs, builds SCPI strings, sends them in a fixed order through
' apsin_puts, marks the mode with setSLM and locks the list editor. A finite sweep with immediate
' trigger and continuous mode is run once and watched by apsinpoll, which calls a stop routine
' that restores fixed mode, CW level control and the buttons. Queued jobs on apc carry queries
' whose answers come back later in callbacks.
Imports MessagingToolkit.Barcode
Imports System.Drawing.Imaging
Imports System.IO.Ports

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form


#Region "Sweep POWER"
    ''' <summary>
    ''' Validates the power sweep settings and starts the sweep. Every bad input shows a message and
    ''' returns before anything is sent, so the instrument is untouched until all checks pass. When
    ''' result is True, a too-short ON + OFF sum is refused even in a DEBUG build, where the check
    ''' further up only warns.
    ''' </summary>
    Private Sub SwePowcb(ByVal result As Boolean)
        Try

            If (PwSwDwTi.Text = "") Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Enter correct dwell time."), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, LanguageHelper.getStringInCurrentLanguage("Error"))
                Return
            End If

            ' The controls hold milliseconds; timDwell and timDel are in seconds and are
            ' multiplied by 1000 again when the commands are built.
            Dim timDwell As Double = CDbl(PwSwDwTi.Value) / 1000
            Dim timDel As Double
            If cbSweDelAuto_tbPow.Checked Then
                timDel = APSINsettings.range_settings.TIME_DEL_POW_DEF
            Else
                timDel = CDbl(PwSwOfTi.Value) / 1000
            End If

            If (timDwell < APSINsettings.range_settings.TIME_DWEL_MIN) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("ON time must be at least ") + APConv.ToStr(APSINsettings.range_settings.TIME_DWEL_MIN * 1000) + LanguageHelper.getStringInCurrentLanguage(" ms"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
                Return
            End If

            'check for DWEL and DEL 
            If cbSweDelAuto_tbPow.Checked Then
                timDel = APSINsettings.range_settings.TIME_DEL_POW_DEF
                If (timDel + timDwell < APSINsettings.range_settings.DWEL_DEL_MIN) Then
                    'change Auto range value
                    timDel = APSINsettings.range_settings.DWEL_DEL_MIN - timDwell

                End If
                PwSwOfTi.Text = APConv.ToStr(timDel * 1000)


            Else
                If (timDel + timDwell < APSINsettings.range_settings.DWEL_DEL_MIN) Then
                    MsgBox(LanguageHelper.getStringInCurrentLanguage("ON + OFF time must be at least ") + APConv.ToStr(APSINsettings.range_settings.DWEL_DEL_MIN * 1000) + " ms", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))

                    ' In a DEBUG build the too-short warning is only shown and the code goes on.
                    If GuiVersion <> GUIVERSIONS.DEBUG Then
                        Exit Sub
                    End If

                End If
            End If

            If result AndAlso (timDel + timDwell < APSINsettings.range_settings.DWEL_DEL_MIN) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("ON + OFF time must be at least ") + APConv.ToStr(APSINsettings.range_settings.DWEL_DEL_MIN * 1000) + LanguageHelper.getStringInCurrentLanguage(" ms") + Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("when using PE (power extension) for sweeping"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
                Return

            End If
            'string dwell i DEL
            Dim cmdswedwel As String = "SWE:DWEL " + APConv.ToStr(timDwell * 1000) + " MS"
            Dim cmdsweDEL As String = "SWE:DEL " + APConv.ToStr(timDel * 1000) + " MS"

            Dim cmdsweRep As String

            If (PwSwRep.Text = "" And PwSwInf.Checked = False) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Enter correct number of repetitions."), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, LanguageHelper.getStringInCurrentLanguage("Error"))
                Return
            End If
            ' With infinite repetition checked, both repetition checks are skipped and the text
            ' box is ignored.
            If (APConv.StrToD(PwSwRep.Text) < 1 And PwSwInf.Checked = False) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Number of repetitions must be at least one."), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, LanguageHelper.getStringInCurrentLanguage("Error"))
                Return
            End If
            If (PwSwInf.Checked) Then
                cmdsweRep = "SWE:COUN INF"
            Else
                cmdsweRep = "SWE:COUN " + PwSwRep.Text
            End If


            Dim cmdswepo As String
            Dim tackepo As Integer
            ' The count is parsed before the empty check. An empty box is still reported by the
            ' check below unless the parse throws first, in which case the outer Catch shows the
            ' generic settings message.
            tackepo = APConv.StrToI32(PwSwPo.Text)

            If (PwSwPo.Text = "") Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Enter correct number of points."), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, LanguageHelper.getStringInCurrentLanguage("Error"))
                Return
            End If
            If (tackepo <= 1) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Number of points must be two or more."), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, LanguageHelper.getStringInCurrentLanguage("Error"))
                Return
            End If


            cmdswepo = "SWE:POIN " + PwSwPo.Text

            Dim cmdswespacing As String
            If (rbplinear.Checked = True) Then
                cmdswespacing = "SWE:SPAC LIN"
            Else
                cmdswespacing = "SWE:SPAC LOG"
            End If


            ' Level control for the sweep is set before any sweep command is sent.
            SweAlcSettings(rbAlcOn_SwePow.Checked, rbAlcHold_SwePow.Checked)

            Dim cmdpowstar As String = "POW:STAR " + APConv.ToStr(apPowStar.GetVal)

            Dim cmdpowstop As String = "POW:STOP " + APConv.ToStr(apPowStop.GetVal)


            ' Auto delay on the instrument is always switched off, because the delay this method
            ' worked out is sent as an explicit value.
            apsin_puts("SWE:DEL:AUTO OFF")
            apsin_puts(cmdswedwel)
            apsin_puts(cmdsweDEL)
            apsin_puts(cmdswespacing)
            apsin_puts(cmdswepo)
            apsin_puts(cmdsweRep)
            apsin_puts(cmdpowstar)
            apsin_puts(cmdpowstop)


            ' One finite sweep under immediate trigger and continuous mode is run as a single
            ' shot. PTR 0 and NTR 8 make the operation event register latch only the falling edge
            ' of bit 3, which is sweeping in standard SCPI status. The STAT:OPER? read clears old
            ' events before INIT, so the poller reacts only to the end of this sweep.
            If (rbTrigContOn.Checked And rbTrigSourImm.Checked And Not PwSwInf.Checked) Then

                apsin_puts("STAT:OPER:PTR 0")
                apsin_puts("STAT:OPER:NTR 8")
                apc.AJob(New APQUERY("STAT:OPER?", AddressOf APQUERY.DiscResp))
                apsin_puts("INIT:CONT OFF")
                apsin_puts("ABOR")
                apsin_puts("POW:MODE SWE")
                apsin_puts("INIT")
                ' The poller calls SwePowStopCb once the sweep-done event is seen.
                apsinpoll.StartPollStatOperEven(AddressOf SwePowStopCb)
            Else
                If (rbTrigContOn.Checked) Then
                    apsin_puts("INIT:CONT ON")
                Else
                    apsin_puts("INIT:CONT OFF")
                End If
                apsin_puts("POW:MODE SWE")
            End If
            setBtnOn(btnpsweep)
            ListEdit.Enabled = False
            setSLM(ElbeNo.SLMEnum.SWE_POW)
            ' The busy window limit grows with the point count, for example 100 points gives 100 *
            ' 5 + 1000 = 1500.
            busyWin.Show(LanguageHelper.getStringInCurrentLanguage("Calculating"), apc, tackepo * 5 + 1000)
        Catch ex As Exception
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Enter correct settings."), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
        End Try

    End Sub
    ''' <summary>
    ''' Runs when the polled single sweep ends. It stops polling first so it is not called again,
    ''' then puts power back to fixed mode with continuous init and CW level control, and releases
    ''' the button and the list editor.
    ''' </summary>
    Private Sub SwePowStopCb(ByVal StatOperEven As OPER_reg)


        apsinpoll.StopPollStatOperEven()
        apsin_puts("POW:MODE FIX") 'end SWEEP
        apsin_puts("INIT:CONT ON")
        CwAlcSettings()
        clearSLM(ElbeNo.SLMEnum.SWE_POW)
        setBtnOff(btnpsweep)
        ListEdit.Enabled = True


    End Sub

    ''' <summary>
    ''' With auto delay checked, the OFF time is computed in SwePowcb, so the user cannot edit it.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSweDelAuto_tbPow.CheckedChanged
        If cbSweDelAuto_tbPow.Checked Then
            PwSwOfTi.ReadOnly = True
        Else
            PwSwOfTi.ReadOnly = False
        End If

    End Sub

#End Region

#Region "Sweep LIST Freq Pow"

    ''' <summary>
    ''' Any change to a list sweep option stops a running list sweep, so the new setting takes
    ''' effect only on the next start.
    ''' </summary>
    Private Sub LSwRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLSweepRep.ValueChanged
        stopLSweep()
    End Sub
    Private Sub rbLSweepUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLsweepUp.CheckedChanged
        stopLSweep()
    End Sub

    Private Sub rbLSweepDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLsweepDown.CheckedChanged
        stopLSweep()
    End Sub

    ''' <summary>
    ''' This handler is on the infinite-repetition box of the power sweep, so it stops the power
    ''' sweep and not the list sweep.
    ''' </summary>
    Private Sub LSwInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PwSwInf.CheckedChanged
        stopPowSweep()
    End Sub

    Private Sub LSweDelAuto_tbFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSweDelAuto_tbPow.CheckedChanged
        stopLSweep()
    End Sub

    Private Sub PwAlcHold_SweFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlcHold_SweList.CheckedChanged
        stopLSweep()
    End Sub

    Private Sub LAlcOn_SweFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlcOn_SweList.CheckedChanged
        stopLSweep()
    End Sub


    ''' <summary>
    ''' The list mode flag for this parameter is cleared before the stop check runs.
    ''' </summary>
    Private Sub cbFreqModeList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFreqModeList.CheckedChanged
        clearSLM(ElbeNo.SLMEnum.LIST_FREQ)
        stopLSweep()
    End Sub
    Private Sub cbFreqModePow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPowModeList.CheckedChanged
        clearSLM(ElbeNo.SLMEnum.LIST_POW)
        stopLSweep()
    End Sub

    ''' <summary>
    ''' Only sends a stop when connected and a list mode is active. It reuses the toggle button's
    ''' handler, which stops because the mode is set.
    ''' </summary>
    Private Sub stopLSweep()
        If (apc.connected() And (isSLM(ElbeNo.SLMEnum.LIST_FREQ) Or isSLM(ElbeNo.SLMEnum.LIST_POW))) Then btnLsweep_Click(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Infinite repetitions makes the count box read-only, and the running sweep is stopped.
    ''' </summary>
    Private Sub cbLsweepRepInf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLSweepRepInf.CheckedChanged

        If (cbLSweepRepInf.Checked = True) Then
            tbLSweepRep.ReadOnly = True
        Else
            tbLSweepRep.ReadOnly = False
        End If
        stopLSweep()
    End Sub

    ''' <summary>
    ''' Toggles the list sweep. A running sweep is stopped at once through ListStopCb. Otherwise the
    ''' point count of the current list is asked for first, and ListStart runs from that answer's
    ''' callback.
    ''' </summary>
    Private Sub btnLsweep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLsweep.Click
        Try
            If apc.connected Then

                If isSLM(SLMEnum.LIST_FREQ + SLMEnum.LIST_POW) Then
                    ListStopCb(OPER_reg.OPER_SWE)
                Else
                    apc.AJob(New APQUERY("LIST:CURR:POIN?", AddressOf ListStartPoinQueryCb))
                End If

            Else
                connectionerror()
            End If
        Catch ex As Exception
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Enter correct settings."), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
        End Try
    End Sub
    ''' <summary>
    ''' Stores the point count. A count of zero, or anything that parses to zero or less, marks the
    ''' list as not valid, so ListStart will ask for confirmation.
    ''' </summary>
    Private Sub ListStartPoinQueryCb(ByVal result As ViStatus, ByVal rcvString As String)

        ListPoin = APConv.StrToI32(rcvString)

        If ListPoin > 0 Then
            ListValid = True
        Else
            ListValid = False
        End If

        ListStart()

    End Sub
    ''' <summary>
    ''' Starts the list sweep. Direction and repetition count are sent first, then the output is
    ''' stopped with INIT:CONT OFF and ABOR before the list modes are switched on.
    ''' </summary>
    Private Sub ListStart()

        ' After the user agrees, the flag stays True, so later starts in this state do not ask
        ' again.
        If Not ListValid Then
            If MsgBox(LanguageHelper.getStringInCurrentLanguage("No valid List was uploaded or Sweep was overwriting List Memory") + Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("Start List anyway?"), MsgBoxStyle.YesNo, GuiSupplierTitle) = MsgBoxResult.No Then Exit Sub
            ListValid = True
        End If


        Dim ListDir As String
        SweAlcSettings(rbAlcOn_SweList.Checked, rbAlcHold_SweList.Checked)
        ' When neither Up nor Down is checked, the direction is random.
        If rbLsweepUp.Checked Then
            ListDir = "LIST:DIR UP"
        ElseIf rbLsweepDown.Checked Then
            ListDir = "LIST:DIR DOWN"
        Else
            ListDir = "LIST:DIR RAND"
        End If
        apsin_puts(ListDir)

        If (cbLSweepRepInf.Checked = True) Then
            ListDir = "LIST:COUN INF"
        Else

            ' A count that cannot be parsed as an unsigned 16-bit value becomes 65535, and 0
            ' becomes 1. The corrected value is written back to the box, so the display matches
            ' what is sent.
            Dim Listcoun As UShort
            Try
                Listcoun = APConv.StrToUI16(tbLSweepRep.Text)
            Catch ex As Exception
                Listcoun = 65535
            End Try

            If Listcoun <= 0 Then Listcoun = 1
            tbLSweepRep.Text = Listcoun.ToString
            ListDir = "LIST:COUN " + Listcoun.ToString
        End If
        apsin_puts(ListDir)

        apsin_puts("INIT:CONT OFF")
        apsin_puts("ABOR")

        If cbFreqModeList.Checked And cbPowModeList.Checked Then
            ' The ";:" in this command returns to the SCPI root, so POW:MODE is not read as a
            ' child of FREQ.
            apsin_puts("FREQ:MODE LIST;:POW:MODE LIST")
        ElseIf cbFreqModeList.Checked Then
            apsin_puts("FREQ:MODE LIST")
        ElseIf cbPowModeList.Checked Then
            apsin_puts("POW:MODE LIST")
        Else
            ' This exit comes after INIT:CONT OFF and ABOR were sent, so the output stays stopped
            ' with no list mode set.
            MsgBox(LanguageHelper.getStringInCurrentLanguage("No Swept Parameter selected"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
            Exit Sub
        End If

        ' Raises the instrument I/O timeout by 5 per list point, for example 200 points adds 1000
        ' to DEFAULT_TMO. ListStopCb sets it back.
        apc.AJob(New APSETTMO(ListPoin * 5 + APSINConst.DEFAULT_TMO))

        ' Same single-shot pattern as the power sweep, but polling starts before INIT, and
        ' ListStopCb is called when sweeping ends. A non-continuous trigger arms one run with
        ' INIT.
        If (Not cbLSweepRepInf.Checked) And (rbTrigSourImm.Checked) And rbTrigContOn.Checked Then
            apsin_puts("STAT:OPER:PTR 0")
            apsin_puts("STAT:OPER:NTR 8")
            apc.AJob(New APQUERY("STAT:OPER?", AddressOf APQUERY.DiscResp))
            apsinpoll.StartPollStatOperEven(AddressOf ListStopCb)
            apsin_puts("INIT")
        ElseIf rbTrigContOn.Checked Then
            apsin_puts("INIT:CONT ON")
        Else
            apsin_puts("INIT:CONT OFF")
            apsin_puts("INIT")
        End If

        ' Sets the mode flags to match the parameters that were switched to list mode.
        If cbFreqModeList.Checked And cbPowModeList.Checked Then
            setSLM(SLMEnum.LIST_FREQ + SLMEnum.LIST_POW)
        ElseIf cbFreqModeList.Checked Then
            setSLM(SLMEnum.LIST_FREQ)
        ElseIf cbPowModeList.Checked Then
            setSLM(SLMEnum.LIST_POW)
        End If
        btnLsweep.Text = LanguageHelper.getStringInCurrentLanguage("ON")
        btnLsweep.BackColor = Color.LawnGreen
        ListEdit.Enabled = False

        busyWin.Show(LanguageHelper.getStringInCurrentLanguage("Calculating"), apc, ListPoin * 5 + 1000)

    End Sub


    ''' <summary>
    ''' Stops a list sweep, either at the end of a polled run or from the toggle button. It restores
    ''' the default timeout, fixed frequency and power, CW level control and continuous init. The
    ''' flags it clears follow the current check boxes, not the ones used at start.
    ''' </summary>
    Private Sub ListStopCb(ByVal StatOperEven As OPER_reg)

        'End SWEEP 
        apsinpoll.StopPollStatOperEven()

        apc.AJob(New APSETTMO(APSINConst.DEFAULT_TMO))
        apsin_puts("FREQ:MODE FIX;:POW:MODE FIX")
        CwAlcSettings()
        apsin_puts("INIT:CONT ON")

        If cbFreqModeList.Checked And cbPowModeList.Checked Then
            clearSLM(SLMEnum.LIST_FREQ + SLMEnum.LIST_POW)
        ElseIf cbFreqModeList.Checked Then
            clearSLM(SLMEnum.LIST_FREQ)
        ElseIf cbPowModeList.Checked Then
            clearSLM(SLMEnum.LIST_POW)
        End If


        btnLsweep.Text = "OFF"
        btnLsweep.BackColor = Color.OrangeRed
        ListEdit.Enabled = True
    End Sub

    ''' <summary>
    ''' The list editor opens only while connected.
    ''' </summary>
    Private Sub btnListEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListEditor.Click
        If apc.connected Then
            ListEdit.Show()
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the list sweep tab closes an open list editor.
    ''' </summary>
    Private Sub tblsweep_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblsweep.Leave
        If Not (ListEdit Is Nothing) Then
            If ListEdit.Visible = True Then ListEdit.Close()
        End If
    End Sub

    ''' <summary>
    ''' Uploading a list file is refused while the editor is open.
    ''' </summary>
    Private Sub btnLsweepSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLsweepSend.Click
        If Not (ListEdit Is Nothing) And (ListEdit.Visible = True) Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Please close List Editor first!"))
            Exit Sub
        End If

        ListSend()

    End Sub
    ''' <summary>
    ''' The file picked in the dialog is handed to the editor's upload routine. A cancelled dialog
    ''' or empty name does nothing.
    ''' </summary>
    Public Sub ListSend()
        If opftable.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim filename As String = opftable.FileName
            If Not (filename = "") Then
                ListEdit.ListSendFileToRam(filename)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Downloads a list file from the instrument's "lstg/" folder. A new Progress object is shared
    ''' by the progress window and the queued job, and ListRecvCb gets the outcome.
    ''' </summary>
    Public Sub ListRecv(ByVal filename As String)

        ProgressObj = New Progress
        If apc.connected Then
            sweepwin.Show(ProgressObj, FILEDIR.RECEIVE)
            apc.AJob(New READFILETOFILE("lstg/", filename, ProgressObj, AddressOf ListRecvCb))
        Else
            connectionerror()
        End If
    End Sub
    ''' <summary>
    ''' On success the progress window is finished. A timeout only hides it. Any other status also
    ''' runs nothingConnected and shows the status code.
    ''' </summary>
    Private Sub ListRecvCb(ByVal result As ViStatus)
        Select Case result
            Case ViStatus.VI_SUCCESS
                sweepwin.Done()
            Case ViStatus.VI_ERROR_TMO
                sweepwin.Hide()
            Case Else
                sweepwin.Hide()
                nothingConnected()
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error receiving List - ") + APConv.ToStr(result), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, LanguageHelper.getStringInCurrentLanguage("SIGNAL GENERATOR error"))
        End Select

    End Sub

    ''' <summary>
    ''' ALC On during a sweep uses automatic hold. Any other selection falls through to hold on. ALC
    ''' is switched on in both cases.
    ''' </summary>
    Private Sub SweAlcSettings(ByVal sweAlcOn As Boolean, ByVal sweAlcHold As Boolean)
        If sweAlcOn Then
            apsin_puts("POW:ALC:HOLD:AUTO ON")
            apsin_puts("POW:ALC ON")
            Exit Sub
        End If

        apsin_puts("POW:ALC:HOLD ON")
        apsin_puts("POW:ALC ON")
    End Sub
    ''' <summary>
    ''' Restores level control after a sweep from the PowAlc field. Hold is released in both
    ''' branches, so neither hold setting from the sweep stays in place.
    ''' </summary>
    Private Sub CwAlcSettings()
        If PowAlc Then
            apsin_puts("POW:ALC:HOLD OFF")
            apsin_puts("POW:ALC:HOLD:AUTO ON")
            apsin_puts("POW:ALC ON")
            Exit Sub
        End If

        apsin_puts("POW:ALC:HOLD OFF")
        apsin_puts("POW:ALC OFF")

    End Sub
#End Region



    ''' <summary>
    ''' Sets default_network_interface from the stored "tool" setting, and uses -1 when the value is
    ''' missing or is not an integer.
    ''' </summary>
    Public Sub readDefaultNetworkInterfaceSetting()
        Dim str As String = SerializationHelper.readFromFile(SerializationHelper.getSerialData(my_application_path), "tool", "default_network_interface_index", "")
        If Not (str = "") Then
            If Not Int32.TryParse(str, default_network_interface) Then
                default_network_interface = -1
            End If
        Else
            default_network_interface = -1
        End If
    End Sub
    ''' <summary>
    ''' The same button starts or stops the automatic search. The interface setting is read again
    ''' before each new search.
    ''' </summary>
    Private Sub btnfind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind.Click
        If getSearchIsRunning(0) Then
            StopAutoSearch()
        Else
            readDefaultNetworkInterfaceSetting()
            autoSearch()
        End If
    End Sub

    ''' <summary>
    ''' After toggling, a resource text that contains USB or GPIB is cut down to that word alone.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        ToggleConnection()

        If tbIPAddr.Text.Contains("USB") Then tbIPAddr.Text = "USB"
        If tbIPAddr.Text.Contains("GPIB") Then tbIPAddr.Text = "GPIB"
    End Sub

    ''' <summary>
    ''' Only IPv4 text is accepted. An empty port box means the default port, and a non-empty one
    ''' must pass the TCP port check, otherwise nothing connects.
    ''' </summary>
    Private Sub btnConnectTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectTo.Click
        If Not (StringValidation.isIPv4Address(tbIPAddr.Text)) Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("IP Address is not valid"))
            Return
        End If

        If (tbPort.Text <> "") Then
            If StringValidation.isValidTcpPort(tbPort.Text) Then
                OpenConnectionTo(False, tbIPAddr.Text, tbPort.Text)
            Else
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Specified Port invalid"))
            End If
            Return
        End If
        OpenConnectionTo(False, tbIPAddr.Text, port_settings.get_default_port)
    End Sub

    ''' <summary>
    ''' Clicking the list uses the same port rules as btnConnectTo but passes no address and skips
    ''' the IPv4 check.
    ''' </summary>
    Private Sub lv1_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.Click
        If (tbPort.Text <> "") Then
            If StringValidation.isValidTcpPort(tbPort.Text) Then
                OpenConnectionTo(False, Nothing, tbPort.Text)
            Else
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Specified Port invalid"))
            End If
            Return
        End If
        OpenConnectionTo(False, Nothing, port_settings.get_default_port)
    End Sub

    Private Sub lv1_ItemActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.ItemActivate
    End Sub

    Private Sub btnnetconf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnetconf.Click
        netconfig()
    End Sub

    ''' <summary>
    ''' Stops any running search before the GPIB address query is queued. The dialog opens at once,
    ''' and GPIBDialog.GPIB_Cb fills it in when the answer arrives.
    ''' </summary>
    Private Sub GPIBConf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPIBConf.Click
        If Not apc.connected() Then
            connectionerror()
            Return
        End If
        StopAutoSearch()
        apc.AJob(New APQUERY("SYST:COMM:GPIB:ADDR?", AddressOf GPIBDialog.GPIB_Cb))
        GPIBDialog.Show(Me)
    End Sub

    Private Sub btnreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreset.Click
        reset()
    End Sub

    Private Sub btnadread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadread.Click
        adread()
    End Sub

    Private Sub btnddswrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnddswrite.Click
        ddswrite()
    End Sub

    Private Sub btnrfonoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrfonoff.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff1.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff2.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff3.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff4.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff5.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff6.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff7.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff8.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff9.Click
        rfonoff()
    End Sub

    Private Sub btnRFOnOff10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFOnOff10.Click
        rfonoff()
    End Sub

    ''' <summary>
    ''' Active is set from the negated old Checked value, and then Checked is flipped, so the two
    ''' always match afterward: checked means tooltips are shown.
    ''' </summary>
    Private Sub ToolTipHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolTipHelpToolStripMenuItem.Click
        ToolTip1.Active = Not ToolTipHelpToolStripMenuItem.Checked
        ToolTipHelpToolStripMenuItem.Checked = Not ToolTipHelpToolStripMenuItem.Checked
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim txt As String = ""
        ' For any other supplier value txt stays empty, and the Yes/No box is still shown.
        If (GuiSupplier = "Zurich") Then txt = LanguageHelper.getStringInCurrentLanguage("Visit AlroLor Website to download User Manuals?")
        If (GuiSupplier = "Berkeley") Then txt = "Visit RenvaRo Website for more information?"
        If (GuiSupplier = "Torrance") Then txt = "Visit BELDEVEX Website for more information?"

        If MsgBox(txt, MsgBoxStyle.YesNo, LanguageHelper.getStringInCurrentLanguage("Online Help")) = MsgBoxResult.Yes Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
        End If
    End Sub

    Private Sub AutoconnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoconnectToolStripMenuItem.Click
        AutoconnectToolStripMenuItem.Checked = Not AutoconnectToolStripMenuItem.Checked

    End Sub

    Private Sub ExportConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportConfigToolStripMenuItem.Click
        exportconf()
    End Sub

    Private Sub ImportConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportConfigToolStripMenuItem.Click
        importconf(0)

    End Sub


    ''' <summary>
    ''' Second-channel reference commands are sent only when isDual is set. Slave and external
    ''' sources also set InitQuesCond2 on the poller, and only the external source enables
    ''' panelRef2.
    ''' </summary>
    Private Sub rbRefSlave2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefSlave2.CheckedChanged
        If rbRefSlave2.Checked And isDual Then
            apsin_puts("SOUR2:ROSC:SOUR SLAV")
            panelRef2.Enabled = False
            apsinpoll.InitQuesCond2 = True

        End If
    End Sub

    Private Sub rbRefExt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefExt2.CheckedChanged
        If rbRefExt2.Checked And isDual Then
            apsin_puts("SOUR2:ROSC:SOUR EXT")
            panelRef2.Enabled = True
            apsinpoll.InitQuesCond2 = True

        End If
    End Sub

    Private Sub rbRefInt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefInt2.CheckedChanged
        If rbRefInt2.Checked And isDual Then
            apsin_puts("SOUR2:ROSC:SOUR INT")
            panelRef2.Enabled = False


        End If
    End Sub
    Private Sub rbRefOutpDis2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefOutpDis2.CheckedChanged
        If rbRefOutpDis2.Checked And isDual Then
            apsin_puts("SOUR2:ROSC:OUTP OFF")
        End If
    End Sub

    ''' <summary>
    ''' The 10 MHz output frequency is sent only when isRoscOutpDiff is set. Otherwise only the
    ''' output is switched on.
    ''' </summary>
    Private Sub rbRefOutp102_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefOutp102.CheckedChanged
        If rbRefOutp102.Checked And isDual Then
            If (isRoscOutpDiff) Then
                apsin_puts("SOUR2:ROSC:OUTP:FREQ 10MHZ")
            End If
            apsin_puts("SOUR2:ROSC:OUTP ON")

        End If
    End Sub

    Private Sub rbRefOutp1002_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefOutp1002.CheckedChanged
        If rbRefOutp1002.Checked And isDual Then
            apsin_puts("SOUR2:ROSC:OUTP:FREQ 100MHZ")
            apsin_puts("SOUR2:ROSC:OUTP ON")

        End If
    End Sub

    ''' <summary>
    ''' When the channel settings mark variable reference support with "1", an external variable
    ''' reference is chosen and its frequency is sent as apfref2 times 1000000, so a value of 10 is
    ''' sent as 10000000. Otherwise slave mode is used, and panelRef is disabled only in that
    ''' branch. Either way, the source is read back and the answer goes to QueryRefSourCallback.
    ''' </summary>
    Private Sub rbRefSlave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefSlave.CheckedChanged
        If rbRefSlave.Checked Then
            If (uFunc.attrVal(SettingsCategory.channel_settings, "vref_supported") = "1") Then
                apsin_puts("ROSC:SOUR EXTV")
                apsin_puts("ROSC:EXT:VAR:FREQ " + APConv.ToStr(apfref2.GetVal * 1000000.0))
            Else
                apsin_puts("ROSC:SOUR SLAV")
                panelRef.Enabled = False
            End If
            apc.AJob(New APQUERY("ROSC:SOUR?", AddressOf QueryRefSourCallback))
        End If
    End Sub

    Private Sub rbRefExt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefExt.CheckedChanged
        If rbRefExt.Checked Then
            apsin_puts("ROSC:SOUR EXT")
        End If
    End Sub

    Private Sub rbRefInt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefInt.CheckedChanged
        If rbRefInt.Checked Then
            apsin_puts("ROSC:SOUR INT")
        End If
    End Sub

End Class
