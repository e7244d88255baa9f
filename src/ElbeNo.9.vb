' Reads the connected instrument's capabilities and settings and lays out the form to match.
' getDeviceSettings queues query jobs through apc.AJob, and each job names a callback that updates
' controls from the reply. If the configuration read by requestDeviceConfiguration is valid and
' its variant is "generator", setSupportedOptionsForDevice adds or removes tabs and options from
' configuration attributes, and the set*Settings calls fill the values. Otherwise the code falls
' back to a channel-count query and getDeviceSettingsTraditional. An APWAITFORDONE job queued
' after the others runs getDeviceSettingsDoneCb, which closes the busy window and restores the
' communication timeout. concealUnitOptions strips the form back to a minimal layout.
Imports System.IO
Imports System.Xml
Imports apcontrol.apc
Imports MessagingToolkit.Barcode

Partial Public Class ElbeNo
    Inherits Form

#Region "Callbacks"
    ''' <summary>
    ''' In DEBUG builds with the ignore-config box checked, no query is queued and only the busy
    ''' window is closed. Otherwise all work depends on a connected device, meaning getConDev is not
    ''' -1.
    ''' </summary>
    Private Sub getDeviceSettings()
        If (GuiVersion = GUIVERSIONS.DEBUG) And (cbIgnoreDeviceConfig.Checked) Then
            If busyWin.isShowing() Then
                busyWin.setProgressManual()
                busyWin.Hide()
            End If
            Exit Sub
        End If
        If (device_list.getConDev() <> -1) Then
            'query the connected instrument configuration and set the GUI
            silentSet = True
            setBtnStatus(False, btnLsweep)
            ' silentSet is set again before setBtnOff, so that call also runs with it True,
            ' whatever setBtnStatus left it at.
            silentSet = True
            setBtnOff(btnLsweep)

            doLimitations(device_list.Device(device_list.getConDev).SerialNumber)
            ' This branch only closes the busy window and returns, so none of the queries below
            ' are queued and the timeout is not changed.
            If isAPPH Then
                If busyWin.isShowing() Then
                    busyWin.setProgressManual()
                    busyWin.Hide()
                End If
                Return
            Else
                'request the serial numbers from the device in order to determine if there are sub-modules
                apc.AJob(New APQUERY("DIAG:SN?", AddressOf serialNumberCallback_Device))
                ' The sub-module indices are zero-based on the device and one-based in the
                ' callback names: SNCH0 goes to serialNumberCallback_Ch1, and SNCH3 goes to
                ' serialNumberCallback_Ch4.
                apc.AJob(New APQUERY("DIAG:SN? SNCH0", AddressOf serialNumberCallback_Ch1))
                apc.AJob(New APQUERY("DIAG:SN? SNCH1", AddressOf serialNumberCallback_Ch2))
                apc.AJob(New APQUERY("DIAG:SN? SNCH2", AddressOf serialNumberCallback_Ch3))
                apc.AJob(New APQUERY("DIAG:SN? SNCH3", AddressOf serialNumberCallback_Ch4))

                ' set fcp mode of operation
                apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":FCP:CONT:FREQ?", AddressOf fcp_freq_mode_query_callback))
                apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":FCP:CONT:LIST?", AddressOf fcp_list_mode_query_callback))

                ' Runs as soon as the queries are queued, not from their callbacks.
                set_fcp_armed_ui_status()

                'hide clock options by default
                cb_clock_in.Checked = False
                rb_clock_out_enable.Checked = False
                rb_clock_out_disable.Checked = False
                cb_clock_in.Visible = False
                gb_clk_output.Visible = False

                ' The 2000 ms timeout applies to every job queued below. getDeviceSettingsDoneCb
                ' sets it back to APSINConst.DEFAULT_TMO.
                APSINcomm.COMobj.set_timeout_ms(apc.sock_id, 2000)
                ' VB's And does not short-circuit, so attrVal is evaluated even when
                ' isConfigurationValid is False.
                If (uFunc.isConfigurationValid And (uFunc.attrVal(SettingsCategory.general, "variant") = "generator")) Then
                    Try
                        ' The order matters. The default tabs are added first, then
                        ' setSupportedOptionsForDevice adds or removes optional tabs, and then
                        ' each set*Settings call fills its controls.
                        enableDefaultTabs()

                        setSupportedOptionsForDevice()
                        setChannelSettings()
                        setFrequencySettings()
                        setPowerSettings()
                        setSweepSettings()
                        setListSettings()
                        setPulseModulationSettings()
                        setTriggerSettings()
                        setChirpSettings()
                        setFrequencyModulationSettings()
                        setPhaseModulationSettings()
                        setFrequencyReferenceSettings()
                        setAmplitudeModulationSettings()
                        setLowFrequencyOutputSettings()

                    Catch ex As ArgumentOutOfRangeException
                        If GuiVersion = GUIVERSIONS.DEBUG Then
                            MsgBox("DIAG:CONF? Settings conflict - missing settings in config file" & vbNewLine & ex.Message & ex.StackTrace)
                        End If
                    Catch ex As Exception
                        If GuiVersion = GUIVERSIONS.DEBUG Then
                            MsgBox("Unknown problem loading device settings" & vbNewLine & ex.Message & ex.StackTrace)
                        End If
                    End Try
                Else
                    ' Without a usable configuration, the channel count comes from SOUR:SEL? MAX,
                    ' and setNumberOfChannelsCallback applies it.
                    apc.AJob(New APQUERY("SOUR:SEL? MAX", AddressOf setNumberOfChannelsCallback))
                    getDeviceSettingsTraditional()
                End If

                ' silentSet is cleared once the jobs are queued, not once their callbacks have
                ' run.
                silentSet = False
                ' This job is queued after every job above, so getDeviceSettingsDoneCb is the
                ' final step of the settings load.
                apc.AJob(New APWAITFORDONE(AddressOf getDeviceSettingsDoneCb))
                APSINsettings.range_settings.TIME_MAX = 60

                ' And evaluates both operands. The busy window is shown only if showBusyWin is set
                ' and the window is not already showing.
                If (showBusyWin And (busyWin.isShowing = False)) Then
                    busyWin.Show()
                    busyWin.setProgressManual()
                Else
                    busyWin.setProgressManual()
                    busyWin.setProgressManual()
                End If

                ' These LFO groups are re-enabled on every successful settings load.
                gbLfoSour.Enabled = True 'may be turned off if no generator
                gbLfoLfg.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after the queued settings jobs. It closes the busy window, restores the default
    ''' timeout, invokes the optional GetApsinModelCompletedCb hook, and then refreshes the
    ''' modulation buttons and APSINsettings.
    ''' </summary>
    Private Sub getDeviceSettingsDoneCb()
        If busyWin.isShowing() Then
            busyWin.setProgressManual()
            busyWin.Hide()
        End If
        APSINcomm.COMobj.set_timeout_ms(apc.sock_id, APSINConst.DEFAULT_TMO)
        If GetApsinModelCompletedCb IsNot Nothing Then
            GetApsinModelCompletedCb.Invoke()
        End If
        btnModAllCB()
        APSINsettings.update()
    End Sub

    ''' <summary>
    ''' A nonzero status keeps the previous nChannels, but the channel UI is still rebuilt from it.
    ''' A non-integer reply makes Convert.ToInt32 throw a FormatException.
    ''' </summary>
    Private Sub setNumberOfChannelsCallback(ByVal result As ViStatus, ByVal rcvString As String)
        If (result = 0) Then
            nChannels = Convert.ToInt32(rcvString)
        End If
        setNumberOfChannels(nChannels)
    End Sub

    ''' <summary>
    ''' Nothing is queued when not connected. Echo is turned on before the configuration is read
    ''' into the temp XML file that uFunc.xmlBinaryDataCallback handles.
    ''' </summary>
    Public Sub requestDeviceConfiguration()

        If (apc.connected) Then
            apc.AJob(New APWRITE("SYST:COMM:QUER:ECHO ON", AddressOf dummycb, ReplaceID.NONE))
            ' The binary reply is written to a fixed file name in the user's temp folder.
            ' GetTempPath ends with a separator, so plain concatenation forms a valid path.
            apc.AJob(New APREADBD("DIAG:CONF?", AddressOf uFunc.xmlBinaryDataCallback, System.IO.Path.GetTempPath & "HW_options_configuration.xml"))
        End If
    End Sub

    ''' <summary>
    ''' The attribute strings are compared as text. Flags tested with ="1" hide a feature unless the
    ''' value is exactly "1". Flags tested with &lt;&gt;"0" show it for any other value, including
    ''' an empty one.
    ''' </summary>
    Private Sub setSupportedOptionsForDevice()

        'Set parameters that determine GUI layout
        setNumberOfChannels(uFunc.attrVal(SettingsCategory.channel_settings, "num_channels_supported"))
        displayAmpModTab(uFunc.attrVal(SettingsCategory.amplitude_modulation_settings, "supported") = "1")
        displayFreqModTab(uFunc.attrVal(SettingsCategory.frequency_modulation_settings, "supported") = "1")
        displayPhaseModTab(uFunc.attrVal(SettingsCategory.phase_modulation_settings, "supported") = "1")
        displayPulseModTab(uFunc.attrVal(SettingsCategory.pulse_modulation_settings, "supported") = "1")
        displayAVIOTab(uFunc.attrVal(SettingsCategory.AVIO, "supported") = "1")
        displayLFOTab(uFunc.attrVal(SettingsCategory.low_frequency_output_settings, "supported") = "1")
        displayChannelBlankingOptions(uFunc.attrVal(SettingsCategory.channel_settings, "blanking_supported") = "1")
        ' For example, a power_settings "supported" value of "" gives "" <> "0" = True, so the
        ' power options are enabled.
        displayPowerOptions(uFunc.attrVal(SettingsCategory.power_settings, "supported") <> "0")
        displayChirpOptions(uFunc.attrVal(SettingsCategory.chirp_settings, "supported") = "1")

        Dim chInst As String = uFunc.attrVal(SettingsCategory.channel_settings, "num_channels_supported")
        Dim syncSwp As String = uFunc.attrVal(SettingsCategory.sweep_settings, "sync_sweeps_supported")
        ' The sync sweep tab needs more than a single channel. For example, "2" with "" or "1"
        ' shows it, "2" with "0" hides it, and "1" hides it whatever the sync flag is.
        displaySyncSweepTab(chInst <> "1" And (syncSwp = "1" Or syncSwp = ""))
        displaySweepTab(uFunc.attrVal(SettingsCategory.sweep_settings, "sweep_supported") <> "0")
        displayChirpPeriodOptions(uFunc.attrVal(SettingsCategory.chirp_settings, "chirp_period_supported") = "1")
        ' The LFG controls are shown whenever lfg_frequency has any non-empty value, whatever that
        ' value is.
        displayLowFreqGeneratorOptions(uFunc.attrVal(SettingsCategory.low_frequency_output_settings, "lfg_frequency") <> "")
        displayExternalTriggerOption(uFunc.attrVal(SettingsCategory.trigger_settings, "external_trigger_supported") <> "0")

        displayTriggerOutputMode(uFunc.attrVal(SettingsCategory.trigger_settings, "output_mode_supported") = "1")

        displayAlcLowNoiseOption(uFunc.attrVal(SettingsCategory.power_settings, "alc_low_noise_supported") = "1")
        ' Both of these calls also queue device queries when supported, so their position here
        ' fixes where those queries fall in the job queue.
        displayFCPOptions(uFunc.attrVal(SettingsCategory.fcp_settings, "supported") = "1")
        ' The DME tab follows the AVIO "supported" flag; it has no flag of its own.
        displayDMEOptions(uFunc.attrVal(SettingsCategory.AVIO, "supported") = "1")

    End Sub

    ''' <summary>
    ''' The DME tab lives in tabs_front. When it is shown, the pulse parameters, state, filter mode
    ''' and delay list are read back for the selected channel.
    ''' </summary>
    Private Sub displayDMEOptions(ByVal supported As Boolean)
        setTabPageStatus(tabs_front, tab_dme, supported)

        If (supported = True) Then

            ' set the dme parameters based on the step configured
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":DME:PWIDth?", AddressOf dme_pulse_width_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":DME:PRISe?", AddressOf dme_pulse_rise_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":DME:PFALl?", AddressOf dme_pulse_fall_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":DME:PSPAcing?", AddressOf dme_pulse_spacing_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":DME:STAT?", AddressOf test_dme_state_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":DME:FILT?", AddressOf dme_filter_mode_callback))

            ' The list is emptied before the delay query is queued, so the delay reply starts from
            ' an empty list.
            lbx_dme_pulse_pair_delays.Items.Clear()
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":DME:DEL?", AddressOf dme_delay_list_callback))

        End If

    End Sub

    ''' <summary>
    ''' The FCP tab lives in the rear tabs control. Its mode queries and the armed-state UI update
    ''' run only when FCP is supported.
    ''' </summary>
    Private Sub displayFCPOptions(ByVal supported As Boolean)
        setTabPageStatus(tabs, tbFCP, supported)
        If (supported = True) Then

            ' set fcp mode of operation
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":FCP:CONT:FREQ?", AddressOf fcp_freq_mode_query_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":FCP:CONT:AMPL?", AddressOf fcp_ampl_mode_query_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":FCP:CONT:LIST?", AddressOf fcp_list_mode_query_callback))

            set_fcp_armed_ui_status()

        End If
    End Sub

    Private Sub displayTriggerOutputMode(ByVal supported As Boolean)
        groupbox_trigger_output.Visible = supported
        groupbox_trigger_output_polarity.Visible = supported
    End Sub

    Private Sub displayAlcLowNoiseOption(ByVal supported As Boolean)
        cbLoNoise.Visible = supported
    End Sub

    Private Sub displayExternalTriggerOption(ByVal supported As Boolean)
        ' Both controls are made visible whatever the value of supported is.
        rbTrigSourExt1.Visible = True 'must always stay
        groupbox_trigger_edge.Visible = True 'must always stay
    End Sub

    Private Sub displayLowFreqGeneratorOptions(ByVal supported As Boolean)
        gbLfoLfg.Visible = supported
        rbLfoSourLfg.Visible = supported
    End Sub

    Private Sub displayChannelBlankingOptions(ByVal supported As Boolean)
        gbPulmOutpBlanking.Visible = supported
        PowSweepBlanCb.Visible = supported
        ListSweepBlanCb.Visible = supported
        FreqSweepBlanCb.Visible = supported
        ' Sweep-blanking polling is turned on or off together with the blanking controls.
        APSINpoll.PollSweBlan = supported
    End Sub

    ''' <summary>
    ''' The power-sweep tab sits in sweepTabGroup. The ALC mode radio buttons on the frequency,
    ''' power and list sweep pages follow the same flag.
    ''' </summary>
    Private Sub displayPowerOptions(ByVal supported As Boolean)
        setTabPageStatus(sweepTabGroup, tbpsweep, supported)
        rbAlcOn_SweFreq.Enabled = supported
        rbAlcHold_SweFreq.Enabled = supported
        rbAlcOn_SwePow.Enabled = supported
        rbAlcHold_SwePow.Enabled = supported
        rbAlcOn_SweList.Enabled = supported
        rbAlcHold_SweList.Enabled = supported
        gbpower.Enabled = supported
        ' When power options are unsupported, this leaves list mode unchecked as well as disabled.
        cbPowModeList.Checked = supported 'ALC mode defaults to list mode
        cbPowModeList.Enabled = supported 'should the user check or uncheck this checkbox? in any case be ready for both cases
    End Sub

    Private Sub displayChirpOptions(ByVal supported As Boolean)
        chirpDirBOx.Enabled = supported
        chirpPanelSpan.Enabled = supported
        chirpPanelTime.Enabled = supported
        chirPanelFreq.Enabled = supported
        chirPanelCount.Enabled = supported
        btnChirpStart.Enabled = supported
        setTabPageStatus(tabs_front, tbCHIRP, supported)
        ' Re-evaluates whether the Mod tab still has any modulation feature to show.
        setModulationTab()
    End Sub

    Private Sub displayChirpPeriodOptions(ByVal supported As Boolean)
        ChirpRepetitionPeriodPanel.Visible = supported
    End Sub

    ''' <summary>
    ''' Returns the form to a minimal state before or without a device configuration. The pages are
    ''' removed directly first, and then the display* helpers apply their off states.
    ''' </summary>
    Public Sub concealUnitOptions()
        'delete all supported properties from list
        uFunc.clearAttributeList()

        tabs.TabPages.Remove(tbCW)
        tabs.TabPages.Remove(tbCW2)
        tabs.TabPages.Remove(tbMod)
        tabs.TabPages.Remove(tbfsweep)
        tabs.TabPages.Remove(tbTrigger)
        tabs.TabPages.Remove(tbXDebug)

        tabs_front.TabPages.Remove(tbPulm)
        tabs_front.TabPages.Remove(tbFM)
        tabs_front.TabPages.Remove(tbAM)
        tabs_front.TabPages.Remove(tbPM)
        tabs_front.TabPages.Remove(tbCHIRP)

        tabs_front.TabPages.Remove(tbVOR)
        tabs_front.TabPages.Remove(tbILS)

        tabs_front.TabPages.Remove(tab_dme)
        tabs.TabPages.Remove(tbReference)
        tabs.TabPages.Remove(tbLFO)
        tabs.TabPages.Remove(tbsweep)

        displayAmpModTab(False)
        ' Power options are the exception: they are switched on, which also puts tbpsweep back
        ' into sweepTabGroup.
        displayPowerOptions(True)
        displayChirpOptions(False)
        displayChannelBlankingOptions(False)
        displayFreqModTab(False)
        displayAVIOTab(False)
        displayDMEOptions(False)
        displayLFOTab(False)
        ' Zero channels hides the channel toolbar and leaves the channel selector empty.
        setNumberOfChannels(0)
        displayPhaseModTab(False)
        displayPulseModTab(False)
        displayChirpPeriodOptions(False)
        ' With False, the DME and FCP helpers only remove their tabs and queue no device queries.
        displayFCPOptions(False)

    End Sub

    ''' <summary>
    ''' For example, 4 gives the items "1" to "4" with the toolbar shown. For 0 or a negative count,
    ''' the loop does not run, and the toolbar and label are hidden.
    ''' </summary>
    Private Sub setNumberOfChannels(ByVal channelsSupported As Integer)
        nChannels = channelsSupported
        If (channelsSupported >= 1) Then
            Standard.Visible = True
            ToolStrip1.Visible = True
            ToolStripChanSelectionLbl.Visible = True
        Else
            Standard.Visible = False
            ToolStrip1.Visible = False
            ToolStripChanSelectionLbl.Visible = False
        End If

        ' The list is rebuilt from scratch on every call, so repeated calls never duplicate
        ' entries.
        combobox_SelectedChannel.Items.Clear()

        Dim i As Integer
        For i = 1 To channelsSupported
            combobox_SelectedChannel.Items.Add(i.ToString)
        Next

    End Sub

    ''' <summary>
    ''' tbMod stays in the rear tabs only while at least one of the six modulation-related
    ''' categories is reported as supported by checkAnyAttrSupported.
    ''' </summary>
    Private Sub setModulationTab()
        Dim check As New List(Of DeviceAttribute)
        check.Add(New DeviceAttribute(SettingsCategory.amplitude_modulation_settings, "supported", ""))
        check.Add(New DeviceAttribute(SettingsCategory.frequency_modulation_settings, "supported", ""))
        check.Add(New DeviceAttribute(SettingsCategory.AVIO, "supported", ""))
        check.Add(New DeviceAttribute(SettingsCategory.phase_modulation_settings, "supported", ""))
        check.Add(New DeviceAttribute(SettingsCategory.pulse_modulation_settings, "supported", ""))
        check.Add(New DeviceAttribute(SettingsCategory.chirp_settings, "supported", ""))

        setTabPageStatus(tabs, tbMod, uFunc.checkAnyAttrSupported(check))
    End Sub

    Private Sub displaySweepTab(ByVal supported As Boolean)
        setTabPageStatus(tabs, tbsweep, supported)
    End Sub

    Private Sub displaySyncSweepTab(ByVal supported As Boolean)
        setTabPageStatus(sweepTabGroup, tbSyncSweep, supported)
        btnSyncSweepSettings.Enabled = supported
        btnStartSyncSweep.Enabled = supported
    End Sub

    Private Sub displayLFOTab(ByVal supported As Boolean)
        setTabPageStatus(tabs, tbLFO, supported)
    End Sub

    Private Sub displayAmpModTab(ByVal supported As Boolean)
        setTabPageStatus(tabs_front, tbAM, supported)
        setModulationTab()
    End Sub

    Private Sub displayFreqModTab(ByVal supported As Boolean)
        setTabPageStatus(tabs_front, tbFM, supported)
        setModulationTab()
    End Sub

    Private Sub displayPhaseModTab(ByVal supported As Boolean)
        setTabPageStatus(tabs_front, tbPM, supported)
        setModulationTab()
    End Sub

    Private Sub displayPulseModTab(ByVal supported As Boolean)
        setTabPageStatus(tabs_front, tbPulm, supported)
        setModulationTab()
    End Sub

    ''' <summary>
    ''' A failed query leaves the current radio button untouched. Any reply not matched below
    ''' selects manual mode.
    ''' </summary>
    Private Sub ilsLocTestModeCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        If (result = 0) Then
            Select Case rcvStr
                Case "DDM0"
                    rbLocCenterline.Checked = True
                Case "LEFT"
                    rbLocLeft.Checked = True
                Case "RIGHT"
                    rbLocRight.Checked = True
                Case "FLAG"
                    rbLocFlag.Checked = True
                Case Else
                    rbLocMan.Checked = True
            End Select
        End If
    End Sub

    Private Sub ilsGsTestModeCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        If (result = 0) Then
            Select Case rcvStr
                Case "DDM0"
                    rbGsAngle.Checked = True
                Case "UP"
                    rbGsUp.Checked = True
                Case "DOWN"
                    rbGsDown.Checked = True
                Case "FLAG"
                    rbGsFlag.Checked = True
                Case Else
                    rbGsMan.Checked = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only "1" acts. It marks the localizer as active, lights ILSstart, and queues the two AM
    ''' depth queries. "0" does nothing, so ILSstart stays off as displayAVIOTab left it.
    ''' </summary>
    Private Sub ilsLocStateCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        If (result = 0) Then
            Select Case rcvStr
                Case "1"
                    rbIlsLoc.Checked = True
                    setBtnOn(ILSstart)
                    setSLM(SLMEnum.ILS)
                    apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:LOC:AM0?", AddressOf ils90Cb))
                    apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:LOC:AM1?", AddressOf ils150Cb))
                Case "0"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Handles the glide slope the same way as the localizer handler, and uses the same ils90Cb and
    ''' ils150Cb callbacks.
    ''' </summary>
    Private Sub ilsGsStateCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        If (result = 0) Then
            Select Case rcvStr
                Case "1"
                    rbIlsGs.Checked = True
                    setBtnOn(ILSstart)
                    setSLM(SLMEnum.ILS)
                    apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:GS:AM0?", AddressOf ils90Cb))
                    apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:GS:AM1?", AddressOf ils150Cb))
                Case "0"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Besides the four bearing presets, the replies "1" and "2" select the two test modes.
    ''' Anything else selects manual.
    ''' </summary>
    Private Sub vorTestModeCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        If (result = 0) Then
            Select Case rcvStr
                Case "NORTH"
                    rbVorNorth.Checked = True
                Case "SOUTH"
                    rbVorSouth.Checked = True
                Case "EAST"
                    rbVorEast.Checked = True
                Case "WEST"
                    rbVorWest.Checked = True
                Case "1"
                    rbVorTest1.Checked = True
                Case "2"
                    rbVorTest2.Checked = True
                Case Else
                    rbVorMan.Checked = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Unlike the ILS state handlers, a "0" reply actively turns the VOR button off and clears the
    ''' VOR status.
    ''' </summary>
    Private Sub VorStateCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        If (result = 0) Then
            Select Case rcvStr
                Case "1"
                    setBtnOn(btnVORstart)
                    setSLM(SLMEnum.VOR)
                Case "0"
                    setBtnOff(btnVORstart)
                    clearSLM(SLMEnum.VOR)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' ILS and VOR share one support flag, so both tabs appear or disappear together. IlsVor
    ''' polling follows the same flag.
    ''' </summary>
    Private Sub displayAVIOTab(ByVal supported As Boolean)
        setTabPageStatus(tabs_front, tbILS, supported)
        setTabPageStatus(tabs_front, tbVOR, supported)
        setModulationTab()
        If (supported = True) Then
            'renew pollin settings
            APSINpoll.pollIlsVor = True

            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR:IDEN:STAT?", AddressOf vor_id_enabled_query_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR:IDEN:MODE?", AddressOf vor_mode_query_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR:IDEN?", AddressOf vor_id_string_query_callback))

            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:GS:IDEN:STAT?", AddressOf ils_id_enabled_query_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:GS:IDEN:MODE?", AddressOf ils_mode_query_callback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:GS:IDEN?", AddressOf ils_id_string_query_callback))

            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:LOC:TEST?", AddressOf ilsLocTestModeCallback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:GS:TEST?", AddressOf ilsGsTestModeCallback))

            ' The button is turned off before the state queries are queued, so it stays off unless
            ' a state callback reports "1".
            setBtnOff(ILSstart)
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:LOC?", AddressOf ilsLocStateCallback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":ILS:GS?", AddressOf ilsGsStateCallback))
            'if one of them is on, its state callback queues the AM0/AM1 queries

            'VOR - MOD Modulation Inquiry Commands
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR:BEAR?", AddressOf vorBearCb))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR:AM0?", AddressOf vorAm0Cb))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR:AM1?", AddressOf vorAm1Cb))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR:FM:IND?", AddressOf vorFMCb))
            'VOR - TEST
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR:TEST?", AddressOf vorTestModeCallback))
            apc.AJob(New APQUERY("SOUR" + selectedChannel.ToString + ":VOR?", AddressOf VorStateCallback))

        Else
            'poll VOR/ILS only if supported
            APSINpoll.pollIlsVor = False
        End If
    End Sub

    ''' <summary>
    ''' A page is added only if it is not already a child of the control, which avoids duplicates.
    ''' Added pages go at the end, so the visible tab order follows the order of these calls.
    ''' </summary>
    Private Sub setTabPageStatus(ByRef tc As TabControl, ByVal tp As TabPage, ByVal visible As Boolean)
        If visible Then
            If tc.Contains(tp) <> True Then
                tc.TabPages.Add(tp)
            End If
        Else
            tc.TabPages.Remove(tp)
        End If
    End Sub

    ''' <summary>
    ''' enables the miniumum of tabs that will always be there. All additions should be done through the xml configuration file, not here.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub enableDefaultTabs()
        ' These tabs are added unconditionally, before setSupportedOptionsForDevice can add or
        ' remove others.
        setTabPageStatus(tabs, tbCW, True)
        setTabPageStatus(tabs, tbsweep, True)
        setTabPageStatus(sweepTabGroup, tbfsweep, True)
        'conditional removal
        If isAPGEN3000 = False Then
            ' When isAPGEN3000 is True, tbReference is neither added nor removed here.
            setTabPageStatus(tabs, tbReference, True)
        End If
        setTabPageStatus(tabs, tbTrigger, True)
    End Sub

    ''' <summary>
    '''  used for debugging purposes only. This function enables tabs that may have been removed in the designer.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub enableAllTabs()
        ' tbfsweep, tbSyncSweep and tbpsweep in sweepTabGroup, and tab_dme in tabs_front, are not
        ' touched by this method.
        setTabPageStatus(tabs, tbCW, True)
        setTabPageStatus(tabs, tbCW2, True)
        setTabPageStatus(tabs, tbsweep, True)
        setTabPageStatus(tabs, tbMod, True)
        setTabPageStatus(tabs, tbReference, True)
        setTabPageStatus(tabs, tbTrigger, True)
        setTabPageStatus(tabs, tbLFO, True)
        setTabPageStatus(tabs_front, tbPulm, True)
        setTabPageStatus(tabs_front, tbFM, True)
        setTabPageStatus(tabs_front, tbAM, True)
        setTabPageStatus(tabs_front, tbPM, True)
        setTabPageStatus(tabs_front, tbCHIRP, True)
        setTabPageStatus(tabs_front, tbVOR, True)
        setTabPageStatus(tabs_front, tbILS, True)
    End Sub
#End Region

End Class
