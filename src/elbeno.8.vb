Imports System.Threading
Imports System.Collections.Generic
Imports System.Drawing.Color
Imports ElbeNo.MainForm

Partial Public Class ElbeNo
    Inherits Form

    Private Sub doCheckForUpdate(fw_text)
        ' This arrives as Object from Thread.Start, so it is cast back to the firmware string.
        Dim fwce = CType(fw_text, String)
        checkForUpdateFirmware(getStrFromPage, fwce, device_list.Device(device_list.getConDev).DeviceNameFromIDN, crtlParent, AddressOf doAutoFWUpdate)
    End Sub

    Public Sub unSelectListEntry()
        Dim EntryIndex As Integer
        ' Only the first selected item is cleared.
        If (lv1.SelectedItems.Count <> 0) Then
            EntryIndex = lv1.SelectedItems(0).Index
            lv1.Items(EntryIndex).Selected = False
        End If
    End Sub

    Public Sub nothingConnected()
        unSelectListEntry()
    End Sub

    ' mark the DUT entry, or unmark all entries in list
    Public Sub markAP(ByVal apId As String, ByVal mark As Boolean)
        Dim i As Integer = 0
        Dim k As Integer

        ' search for correct apId
        For i = 0 To lv1.Items.Count - 1
            If lv1.Items(i).SubItems(3).Text.ToString = apId Then
                Exit For
            End If
        Next

        'do nothing if not found
        If i > lv1.Items.Count - 1 Then
            Return
        End If

        k = 0
        If mark = True Then
            For k = 0 To 3
                lv1.Items(i).SubItems(k).BackColor = colorSelectedBackground
                lv1.Items(i).SubItems(k).ForeColor = colorSelectedForeground
            Next
        Else
            ' Unmarking ignores the found row and resets every row, so at most one unit is ever
            ' shown as marked. Each row must have at least four subitems.
            For i = 0 To lv1.Items.Count - 1
                For k = 0 To 3
                    lv1.Items(i).SubItems(k).BackColor = Transparent
                    lv1.Items(i).SubItems(k).ForeColor = Black
                Next
            Next
        End If

    End Sub

    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.SelectedIndexChanged
        ' With HideSelection set, the list's selection highlight disappears when it loses focus.
        lv1.HideSelection = True
    End Sub

    Public Sub CloseConnection(Optional ByVal star_search As Boolean = True)
        InteractiveIODialog.Hide()
        InteractiveIO_ToolStripItem.Checked = False
        btnfind.Enabled = True

        ' Passing False unmarks all rows, provided the connected IP is still in the list.
        markAP(apc.ConnectedIP, False)
        uFunc.clearAttributeList()
        If apc.connected Then
            ' Polling is halted before the link is closed, so the poller stops querying first.
            apsinpoll.Halt()
            concealUnitOptions()
            enableAllTabs()
            ' Defaults are restored after close only when it returns 0. Only a FormatException
            ' from that is caught and logged.
            If apc.close(If(scanGPIBbox.Checked, True, False)) = 0 Then
                Try
                    SetGUIDefaults()
                Catch ex As FormatException
                    Console.WriteLine(ex.Message)
                End Try

            End If
            nothingConnected()
            ' When star_search is True, which is the default, a new device search starts right
            ' after disconnecting.
            If star_search Then autoSearch()
        Else
            Try
                ' On this path the link is already down, so any exception while resetting the
                ' screen is swallowed.
                SetGUIDefaults()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary> Find or add device in listview, if it doesn't exist. </summary>
    ''' <param name="IPAddrStr"> IP address string. </param>
    ''' <returns> Position of ip address in list, or -1 if it cannot be added. </returns>
    ''' <remarks>   2011-12-21. </remarks>
    Private Function FindOrAddToLv(ByVal IPAddrStr As String) As Integer
        ' The list is sorted before searching, so the returned index refers to the sorted order.
        sort_deviceList(device_list)
        'see if the device is already in the list...
        Dim ipAddr As New System.Net.IPAddress(0)
        ' Input that does not parse as an IP address returns -1 before anything is added.
        If Not System.Net.IPAddress.TryParse(IPAddrStr, ipAddr) Then
            Return -1
        End If

        For i As Integer = 0 To device_list.getMembers() - 1
            Dim deviceAddrParm As New System.Net.IPAddress(0)
            ' Addresses are compared as parsed IPAddress values, not as text. Entries whose stored
            ' IP does not parse are skipped.
            If System.Net.IPAddress.TryParse(device_list.Device(i).IP, deviceAddrParm) Then
                If deviceAddrParm.Equals(ipAddr) Then
                    update_listview(device_list)
                    Return i
                End If
            End If
        Next

        'not there, add and update the listview....
        Dim a As New Device
        Dim buffersize As Integer = device_list.getMembers() - 1
        ' The new ID equals the member count before adding. With 3 members, buffersize is 2 and
        ' the new ID is 3.
        a.ID = buffersize + 1
        a.DeviceName = LanguageHelper.getStringInCurrentLanguage("(not auto-detected)")
        a.IP = IPAddrStr
        device_list.addDevice(a)
        update_listview(device_list)
        Return buffersize + 1

    End Function

    ' Sets the GUI to its default state
    Private Sub SetGUIDefaults()
        ' Auto-send is off while the controls are reset, so these changes are not sent to the
        ' instrument. It is switched back on only at the end.
        EnableAutoSend = False
        'Unit info
        lblQuesPow.Text = ""
        lblQuesModAm.Text = ""
        toolstrip_button_rf_off_mode.Visible = False

        'Set the app state
        txtRecv1.Image = My.Resources.RecordHS
        txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("DISCONNECTED")
        status_text.Text = LanguageHelper.getStringInCurrentLanguage("Ready")
        btnConnect.Text = LanguageHelper.getStringInCurrentLanguage("Connect")
        btnConnectTo.Enabled = True
        ConnectToolStripMenuItem.Text = LanguageHelper.getStringInCurrentLanguage("&Connect")

        'Return all modes to OFF
        If (isSLM(SLMEnum.SWE_FREQ)) Then
            setBtnOff(btnsweep)
        End If
        If (isSLM(SLMEnum.SWE_POW)) Then
            setBtnOff(btnpsweep)
        End If
        If (isSLM(SLMEnum.SWE_LIST_FREQ_POW)) Then
            setBtnOff(btnLsweep)
        End If
        If (isSLM(SLMEnum.PULSE_INT)) Then
            setBtnOff(btnmod)
        End If

        If (isSLM(SLMEnum.AM_INT)) Then
            setBtnOff(btnAMStat)
        End If

        If (isSLM(SLMEnum.FM_EXT)) Then
            setBtnOff(btnFmStat)
        End If

        If (isSLM(SLMEnum.PM_EXT)) Then
            setBtnOff(btnPmStat)
        End If

        setSLM(SLMEnum.NONE)

        cbPulmPolExt.Checked = False 'PULM:POL NORM
        handleRFOnOff(False)

        'make sure "begin frequency sweep" isn't pressed
        setBtnOff(btnStartSyncSweep)
        fcp_list_editor.Hide()

        Dim i As Integer
        ' Serial text slots 0 to 4 all show "--" until a unit identifies itself.
        For i = 0 To 4
            str_toserialtext("--", i)
        Next

        ' Ensure that updating the controls from the device info is enabled
        EnableAutoSend = True
    End Sub

    ' Gets device system information and sets GUI/Poll objects
    Private Sub SetAndGetAPSINSettings()
        If apc.connected Then
            ' Stale bytes are dropped and a 12000 ms timeout is set before the first commands of a
            ' new session.
            APSINcomm.COMobj.clear_buffer(apc.sock_id)
            APSINcomm.COMobj.set_timeout_ms(apc.sock_id, APSINConst.DEFAULT_TMO)
        Else
            ' With no connection the busy window is hidden and nothing is queued.
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Connection Error"))
            busyWinDoHide()
            Return
        End If

        busyWinInProgress(1)

        ' Clearing the active mode first stops mode-based polling from acting on settings that
        ' have not been read yet.
        setSLM(SLMEnum.NONE) 'reset polling

        'set echo to off...helps speed up debug
        'echo off
        apsin_puts("SYST:COMM:SOCK:ECHO OFF")

        'get the model to know if we query A3 commands
        GetAPSINModel(AddressOf SetAndGetAPSINSettingsCallback)

    End Sub

    ''' <summary>
    ''' This runs once the model is known, because the poll flags depend on isDual, isAPGEN and
    ''' isAPPH.
    ''' </summary>
    Private Sub SetAndGetAPSINSettingsCallback()
        If GuiVersion = GUIVERSIONS.DEBUG Then
            ' ForceQuiet stays on only while this setup runs in the debug GUI and is cleared at
            ' the end.
            ForceQuiet = True
        End If

        'equipment states
        'get back to the real states later
        ListValid = False

        'poll booleans
        apsinpoll.PollRFOnOff = True
        apsinpoll.PollQuesCond = True
        apsinpoll.PollSweFreq = True
        apsinpoll.PollSwePow = True
        If (isDual) Then
            apsinpoll.InitQuesCond2 = True
            apsinpoll.PollQuesCond2 = True
            apsinpoll.PollRefFreq2 = True
            apsinpoll.PollDualFreq = True
        Else
            apsinpoll.PollQuesCond2 = False
            apsinpoll.PollRefFreq2 = False
            apsinpoll.PollDualFreq = False
        End If
        ' PollRefFreq is only ever set here, never cleared. For APGEN units it keeps its previous
        ' value.
        If Not isAPGEN Then
            apsinpoll.PollRefFreq = True
        End If
        apsinpoll.PollFreq = True
        apsinpoll.PollPow = True
        apsinpoll.PollPhase = True

        'get the temperature, Txvalue, Alcdacvalue, and Adcbatt
        If DebugVersion Then
            apsinpoll.PollAdcBatt = True ' Debug APSIN only
            apsinpoll.PollContTemp = True ' Debug APSIN only
            apsinpoll.PollTaxValue = True ' Debug APSIN only
            apsinpoll.PollAlcdacValue = True 'Debug APSIN only
            ' comm errors only happen because of the pollsysterr() process, and if this check box
            ' is not selected, then the comm errors aren't calling the condition (that vibrates)
            apsinpoll.PollSystErr = cbPollSystErr.Checked
        Else
            apsinpoll.PollContTemp = False
            apsinpoll.PollTaxValue = False
            apsinpoll.PollAlcdacValue = False
            apsinpoll.PollAdcBatt = False
            apsinpoll.PollSystErr = False
        End If
        'start the polling thread
        If Not (DebugVersion And DebugInhibitPoll) And Not isAPPH Then
            apsinpoll.Start()
        End If

        ForceQuiet = False    'debug
    End Sub

    Private Sub GetAPSINModel(Optional ByVal CompletedCallback As DelGetApsinModelCompletedCb = Nothing)
        ' -1 means no connected device, so there is nothing to identify.
        If device_list.getConDev() = -1 Then
            busyWinDoHide()
            Return
        End If
        GetApsinModelCompletedCb = CompletedCallback

        ' In auto mode the model is not taken from the check boxes. The error queue query is sent,
        ' and its callback updates the check boxes from the stored model.
        If cbModelAuto.Checked Then
            apc.AJob(New APQUERY("SYST:ERR:ALL?", AddressOf ClearErrorQueueCallback))
            busyWinInProgress(1)
            Return
        End If

        ' In manual mode the model comes from the check boxes, with 6G taking precedence over 20G.
        ' The PE value is read from the text box while the PE box is ticked, else it is NO.
        If cbModel6G.Checked Then
            device_list.serial.DeviceModel = serial_def.DeviceModel_def.APSIN6010
        ElseIf cb20g.Checked Then
            device_list.serial.DeviceModel = serial_def.DeviceModel_def.APSIN20G
        Else
            device_list.serial.DeviceModel = serial_def.DeviceModel_def.NO
        End If

        device_list.serial.PE = ManualModelPE()
        busyWinDoHide()
        Return
    End Sub

    ''' <summary>
    ''' The PE that the manual model boxes give: the version box while the PE box is ticked, else NO.
    ''' The text box value is converted straight to the PE enumeration without checking its range.
    ''' </summary>
    Private Function ManualModelPE() As serial_def.PE_def
        Return If(cbModelPE.Checked, CType(APConv.StrToI32(tbPEVersion.Text), serial_def.PE_def), serial_def.PE_def.NO)
    End Function

    Private Sub GetAPSINModelCallback(ByVal vi As ViStatus, ByVal RcvStr As String)
        ' Comm error
        Dim EntryIndex As Integer
        Dim char_del() As Char = CType(",", Char())

        ' A nonzero status is a comm error, so the reply text is not parsed.
        If CInt(vi) Then
            nothingConnected()
            busyWinDoHide()
            Return
        End If
        'is there an SN?

        Dim MultiStr() As String = RcvStr.Split(char_del)

        ' The *IDN? reply must split on commas into exactly four fields: index 1 is the model
        ' name, index 2 the serial number and index 3 the firmware version. Any other count stops
        ' here without closing the connection.
        If Not (MultiStr.Length = 4) Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Invalid *IDN? response string, firmware update recommended"))
            ' must have a firmware update.  The *IDN? has been modified.
            busyWinDoHide()
            Return
        End If

        ' The serial number must be exactly 18 characters. Release builds close the connection and
        ' restart the search. Debug builds only show the value and carry on.
        If Not (MultiStr(2).Length = 18) Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Invalid SN in *IDN? response string"))
            If GuiVersion <> GUIVERSIONS.DEBUG Then
                CloseConnection(True)
                busyWinDoHide()
                Return
            End If
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Serial Number = ") + MultiStr(2))
        End If

        'Check for update
        'spawn thread and just ignore return
        If GuiSupplier <> "Torrance" Then
            ' The update check runs on a worker thread and nothing waits for it. The firmware
            ' field is passed as Object, which is why doCheckForUpdate takes an untyped parameter
            ' and casts it.
            Dim t As New Thread(AddressOf doCheckForUpdate)
            t.Start(MultiStr(3))
        End If

        'connected to the net but not set up yet; the list shows the devices in device_list order
        EntryIndex = device_list.getConDev()
        ' Name and serial are copied into the list only for a device whose stored serial is still
        ' "0". Rows already filled in keep their text.
        If device_list.Device(device_list.getConDev()).SerialNumber = "0" Then
            lv1.Items(EntryIndex).SubItems(2).Text = MultiStr(2)
            lv1.Items(EntryIndex).SubItems(1).Text = "NAC" + "-" + MultiStr(1)
            device_list.Device(device_list.getConDev()).DeviceName = MultiStr(1)
        End If

        'put the serial number in the text box
        device_list.newserial(MultiStr(2))
        str_toserialtext(device_list.serial.get_serial_string(), 0)
        device_list.Device(device_list.getConDev()).FirmwareVersion = MultiStr(3)

        apc.AJob(New APQUERY("SYST:ERR:ALL?", AddressOf ClearErrorQueueCallback))
    End Sub

    Private Sub ClearErrorQueueCallback(ByVal result As ViStatus, ByVal rcvString As String)
        ' A nonzero status leaves the model check boxes unchanged.
        If CType(result, Boolean) Then
            Return
        End If
        ' The check boxes are synced to the stored model, so a later manual connect uses the same
        ' values.
        cbModel6G.Checked = device_list.serial.DeviceModel = serial_def.DeviceModel_def.APSIN6010
        cb20g.Checked = device_list.serial.DeviceModel = serial_def.DeviceModel_def.APSIN20G

        cbModelPE.Checked = CType(device_list.serial.PE, Boolean)
        tbPEVersion.Text = APConv.ToStr(device_list.serial.PE)

        ' When noSetup is set, the full device configuration is requested next, and the busy
        ' window is left to that request.
        If noSetup Then
            requestDeviceConfiguration()
            Return
        End If

        busyWinDoHide()
    End Sub

    'main get settings function for APSIN synth only
    '*** THIS IS ONLY CALLED IF THE OPTIONS:NAME?FREQ? QUERY FAILED ***
    Private Sub getDeviceSettingsTraditional()


        'Load the parameters the traditional way

        'Set to get the answers we like.
        apc.AJob(New APWRITE("SYST:COMM:QUER:ECHO ON", AddressOf dummycb, ReplaceID.NONE))
        'get Outp Stat
        apc.AJob(New APQUERY("OUTP:STAT?", AddressOf outpstatcb))
        'Get options
        apc.AJob(New APQUERY("*OPT?", AddressOf optionscb))

        '2000 msec timeout
        APSINcomm.COMobj.set_timeout_ms(apc.sock_id, 2000)

        'Get the current frequency

        If (Not isAPPH) Then
            apc.AJob(New APQUERY("FREQ?", AddressOf getfreqcb))
            ' MIN and MAX queries give the limits used for the input ranges of each setting.
            apc.AJob(New APQUERY("FREQ? MAX", AddressOf GetMaxFreqCallback))
            apc.AJob(New APQUERY("FREQ? MIN", AddressOf GetMinFreqCallback))
            apc.AJob(New APQUERY("FREQ:STAR?", AddressOf fstartcb))
            apc.AJob(New APQUERY("FREQ:STOP?", AddressOf fstopcb))
            apc.AJob(New APQUERY("FREQ:TRIG?", AddressOf ftrigcb))
            ' Dual units also read each source's frequency separately.
            If (isDual) Then
                apc.AJob(New APQUERY("SOUR1:FREQ?", AddressOf getfreqcb1b))
                apc.AJob(New APQUERY("SOUR2:FREQ?", AddressOf getfreqcb2))
            End If


            'get power

            apc.AJob(New APQUERY("POW?", AddressOf getpowcb))
            apc.AJob(New APQUERY("POW? MIN", AddressOf GetMinPowCallback))
            apc.AJob(New APQUERY("POW? MAX", AddressOf GetMaxPowCallback))
            apc.AJob(New APQUERY("POW:STEP? MIN", AddressOf GetPowStepCallback))
            apc.AJob(New APQUERY("POW:STAR?", AddressOf pstartcb))
            apc.AJob(New APQUERY("POW:STOP?", AddressOf pstopcb))
            apc.AJob(New APQUERY("POW:ALC:LOWN?", AddressOf cbLoNoiseCb))
            apc.AJob(New APQUERY("POW:MODE?", AddressOf powModeCb))
            apc.AJob(New APQUERY("PHAS?", AddressOf getphasecb))

            'Get the present sweep parameters

            apc.AJob(New APQUERY("SWE:SPAC?", AddressOf swespaccb))
            apc.AJob(New APQUERY("SWE:COUN?", AddressOf swecouncb))
            apc.AJob(New APQUERY("SWE:DWEL?", AddressOf swedwelcb))
            apc.AJob(New APQUERY("SWE:DEL?", AddressOf swedelcb))
            apc.AJob(New APQUERY("SWE:POIN?", AddressOf swepoincb))
            apc.AJob(New APQUERY("SWE:DIR?", AddressOf swedircb))
            apc.AJob(New APQUERY("SWE:TPO? MIN", AddressOf sweepcyclemincb))
            apc.AJob(New APQUERY("SWE:TPO? MAX", AddressOf sweepcyclemaxcb))

            apc.AJob(New APQUERY("LIST:CURR:POIN? MAX", AddressOf listlencb)) 'query list length
            apc.AJob(New APQUERY("LIST:COUN?", AddressOf listcouncb)) 'get current list count
            apc.AJob(New APQUERY("LIST:DIR?", AddressOf listdircb)) 'get current list direction

            'get pulse modulator info
            apc.AJob(New APQUERY("PULM:POL?", AddressOf pulmpolcb))
            apc.AJob(New APQUERY("PULM:SOUR?", AddressOf pulmsourcb))

            'pulse int width stuff
            apc.AJob(New APQUERY("PULM:INT:WIDT?", AddressOf pulmintwidthcb))
            apc.AJob(New APQUERY("PULM:INT:WIDT? MIN", AddressOf pulmintwidthmincb))
            apc.AJob(New APQUERY("PULM:INT:WIDT? MAX", AddressOf pulmintwidthmaxcb))

            'pulse int period stuff
            apc.AJob(New APQUERY("PULM:INT:PER?", AddressOf pulmintpercb))
            apc.AJob(New APQUERY("PULM:INT:PER? MIN", AddressOf pulmintpermincb))
            apc.AJob(New APQUERY("PULM:INT:PER? MAX", AddressOf pulmintpermaxcb))

            apc.AJob(New APQUERY("PULM:STAT?", AddressOf pulmstatcb))

            apc.AJob(New APQUERY("INIT:CONT?", AddressOf signalMode))
            apc.AJob(New APQUERY("TRIG:SOUR?", AddressOf triggerSource))
            apc.AJob(New APQUERY("TRIG:SLOP?", AddressOf triggerEdge))
            apc.AJob(New APQUERY("TRIG:TYPE?", AddressOf triggerType))
            apc.AJob(New APQUERY("TRIG:ECO?", AddressOf triggerEco))
            apc.AJob(New APQUERY("TRIG:DEL?", AddressOf triggerDelay))
            apc.AJob(New APQUERY("TRIG:OUTP:MODE?", AddressOf triggerOutput))

            ' Chirp, FM, PM and reference settings are read only for non-APGEN units.
            If Not isAPGEN Then
                ' Chirp
                apc.AJob(New APQUERY("FREQ:SPAN?", AddressOf chirFreqSpanCb))
                apc.AJob(New APQUERY("FREQ:CENT?", AddressOf chirFreqCentCb))
                apc.AJob(New APQUERY("CHIR:TIME?", AddressOf chirFreqTimeCb))
                apc.AJob(New APQUERY("CHIR:PER?", AddressOf chirpRepetitionPeriodCb))
                apc.AJob(New APQUERY("CHIR:COUNT?", AddressOf chirCountCb))
                apc.AJob(New APQUERY("CHIR:COUNT? MIN", AddressOf chirCountMinCb))
                apc.AJob(New APQUERY("CHIR:COUNT? MAX", AddressOf chirCountMaxCb))
                apc.AJob(New APQUERY("CHIR:DIR?", AddressOf chirpDirCb))
                ' Frequency Modulation
                apc.AJob(New APQUERY("FREQ:MODE?", AddressOf chirpStatOn))
                apc.AJob(New APQUERY("FM:DEV? MAX", AddressOf fmDevMaxCb))
                apc.AJob(New APQUERY("FM:DEV? MIN", AddressOf fmDevMinCb))
                apc.AJob(New APQUERY("FM:SENS? MAX", AddressOf fmSensMaxCb))
                apc.AJob(New APQUERY("FM:DEV?", AddressOf fmdevcb))
                apc.AJob(New APQUERY("FM:SENS?", AddressOf fmsenscb))
                apc.AJob(New APQUERY("FM:SOUR?", AddressOf fmsourcb))
                apc.AJob(New APQUERY("FM:COUP?", AddressOf fmcoup))
                apc.AJob(New APQUERY("FM:INT:FREQ?", AddressOf fmIntFreqCb))
                apc.AJob(New APQUERY("FM:INT:SHAP?", AddressOf fmIntShapCb))
                apc.AJob(New APQUERY("FM:STAT?", AddressOf fmstatcb))
                apc.AJob(New APQUERY("FM:INT:FREQ? MAX", AddressOf fmfreqmaxcb))
                apc.AJob(New APQUERY("FM:INT:FREQ? MIN", AddressOf fmfreqmincb))
                ' Pulse Modulation
                apc.AJob(New APQUERY("PM:DEV? MAX", AddressOf pmDevMaxCb))
                apc.AJob(New APQUERY("PM:DEV? MIN", AddressOf pmDevMinCb))
                apc.AJob(New APQUERY("PM:SENS? MAX", AddressOf pmSensMaxCb))
                apc.AJob(New APQUERY("PM:DEV?", AddressOf pmdevcb))
                apc.AJob(New APQUERY("PM:SENS?", AddressOf pmsenscb))
                apc.AJob(New APQUERY("PM:STAT?", AddressOf pmstatcb))
                apc.AJob(New APQUERY("PM:SOUR?", AddressOf pmsourcb))
                apc.AJob(New APQUERY("PM:INT:SHAP?", AddressOf pmshapcb))
                apc.AJob(New APQUERY("PM:INT:FREQ? MAX", AddressOf pmfreqmaxcb))
                apc.AJob(New APQUERY("PM:INT:FREQ? MIN", AddressOf pmfreqmincb))
                apc.AJob(New APQUERY("PM:INT:FREQ?", AddressOf pmintfreqcb))
                ' Frequency reference
                apc.AJob(New APQUERY("ROSC:SOUR?", AddressOf roscsourcb))
                apc.AJob(New APQUERY("ROSC:EXT:FREQ?", AddressOf roscextfreqcb))
                apc.AJob(New APQUERY("ROSC:EXT:FREQ? MAX", AddressOf roscextfreqmaxcb))
                apc.AJob(New APQUERY("ROSC:EXT:FREQ? MIN", AddressOf roscextfreqmincb))
                apc.AJob(New APQUERY("ROSC:OUTP?", AddressOf QueryRefOutpCallback))
                'dual
                If (isDual) Then
                    apc.AJob(New APQUERY("SOUR2:ROSC:SOUR?", AddressOf roscsourcb2))
                    apc.AJob(New APQUERY("SOUR2:ROSC:EXT:FREQ?", AddressOf roscextfreqcb2))
                    apc.AJob(New APQUERY("SOUR2:ROSC:EXT:FREQ? MAX", AddressOf roscextfreqmaxcb2))
                    apc.AJob(New APQUERY("SOUR2:ROSC:EXT:FREQ? MIN", AddressOf roscextfreqmincb2))
                    apc.AJob(New APQUERY("SOUR2:ROSC:OUTP?", AddressOf QueryRefOutpCallbackb))
                Else
                    ' Single units read the variable external reference, but the reply goes to the
                    ' same second-reference callbacks used for SOUR2 on dual units.
                    apc.AJob(New APQUERY("ROSC:EXT:VAR:FREQ? MIN", AddressOf roscextfreqmincb2))
                    apc.AJob(New APQUERY("ROSC:EXT:VAR:FREQ? MAX", AddressOf roscextfreqmaxcb2))
                    apc.AJob(New APQUERY("ROSC:EXT:VAR:FREQ?", AddressOf roscextfreqcb2))
                End If
            End If

            'get AM if not solid
            If Not apsyn Then
                apc.AJob(New APQUERY("AM:DEPT?", AddressOf amdeptcb))
                apc.AJob(New APQUERY("AM:DEPT? MIN", AddressOf amdeptmincb))
                apc.AJob(New APQUERY("AM:DEPT? MAX", AddressOf amdeptmaxcb))
                apc.AJob(New APQUERY("AM:SENS?", AddressOf amSensCb))
                apc.AJob(New APQUERY("AM:SOUR?", AddressOf amsourcb))
                apc.AJob(New APQUERY("AM:INT:FREQ?", AddressOf amintfreqcb))
                apc.AJob(New APQUERY("AM:INT:FREQ? MIN", AddressOf amintfreqmincb))
                apc.AJob(New APQUERY("AM:INT:FREQ? MAX", AddressOf amintfreqmaxcb))
                apc.AJob(New APQUERY("AM:INT:SHAP?", AddressOf amintshapcb))
                apc.AJob(New APQUERY("AM:STAT?", AddressOf amstatcb))
            End If
            'get lfo if not solid or APG/PH
            If Not (isAPGEN Or apsyn) Then
                apc.AJob(New APQUERY("LFO:SOUR?", AddressOf lfosourcb))
                apc.AJob(New APQUERY("LFO:FREQ?", AddressOf lfofreqcb))
                apc.AJob(New APQUERY("LFO:FREQ? MAX", AddressOf lfofreqmaxcb))
                apc.AJob(New APQUERY("LFO:FREQ? MIN", AddressOf lfofreqmincb))
                apc.AJob(New APQUERY("LFO:AMPL?", AddressOf lfoamplcb))
                apc.AJob(New APQUERY("LFO:SHAP?", AddressOf lfoshapcb))
                apc.AJob(New APQUERY("LFO:STAT?", AddressOf lfostatcb))
            End If


        End If

    End Sub
    Private Sub dummycb(ByVal result As ViStatus)
    End Sub
End Class
