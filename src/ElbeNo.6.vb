' Connects the generator's control form to the instrument. Control events build text commands such
' as "AM:DEPT 50PCT" and send them through apsin_puts, while handlers on apsinpoll events write
' polled instrument state back into the controls. The AM and LFO toggle buttons share flags
' through setSLM, clearSLM, isSLM and isnotSLM, which decide whether a click switches a modulation
' on or off. Error-query callbacks for the pulse settings either re-read the accepted values with
' queued apc.AJob queries or resend the rejected value. ToggleConnection saves the current address
' in adressToReconnect before closing, so that openSpecific can later pick the same device_list
' entry again, or add a new entry through openSpecificAddress.
Imports System.IO
Imports System.Xml
Imports System.IO.Ports
Imports APSIN_DLL
Imports VB = Microsoft.VisualBasic
Imports System.Reflection
Imports ZipHelper
Imports apcontrol

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form


#Disable Warning BC42334 ' XML-Kommentar weist nicht erwartete Syntax auf. Der Kommentar wird als einfacher Kommentar behandelt.
    ''' <include file='help.xml' path='ElbeNo/MainForm/APSINsettings/*' />
#Enable Warning BC42334 ' XML-Kommentar weist nicht erwartete Syntax auf. Der Kommentar wird als einfacher Kommentar behandelt.



#Disable Warning BC42334 ' XML-Kommentar weist nicht erwartete Syntax auf. Der Kommentar wird als einfacher Kommentar behandelt.
    ''' <include file='help.xml' path='ElbeNo/MainForm/rbIlsGs/*' />
#Enable Warning BC42334 ' XML-Kommentar weist nicht erwartete Syntax auf. Der Kommentar wird als einfacher Kommentar behandelt.
#Disable Warning BC42334 ' XML-Kommentar weist nicht erwartete Syntax auf. Der Kommentar wird als einfacher Kommentar behandelt.
#Enable Warning BC42334 ' XML-Kommentar weist nicht erwartete Syntax auf. Der Kommentar wird als einfacher Kommentar behandelt.


#Region "Ils, Gs Lochfrequenzpunkt"

    ''' <summary>
    ''' Reply callback. The radio button is checked only when the call succeeded and the reply is
    ''' exactly "1". Any other reply, or a failed status, leaves rbIlsGs as it is, so this callback
    ''' never unchecks it.
    ''' </summary>
    Private Sub ils_gs_state_check(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = ViStatus.VI_SUCCESS Then

            If rcvstr = "1" Then
                rbIlsGs.Checked = True
            End If
        End If
    End Sub
#End Region

#Region "Pulme"
    Private Sub appwPulmIntPer_timechange() Handles appwPulmIntPer.ValueChanged
        ' The control value is already in milliseconds, because the unit suffix "MS" is appended.
        ' For example, 2.5 is sent as "PULM:INT:PER 2.5MS".
        apsin_puts("PULM:INT:PER " + APConv.ToStr(appwPulmIntPer.GetVal) + "MS")
    End Sub

    Private Sub appwPulmIntPer_update(val As Double) Handles apsinpoll.pulm_int_period_changed
        ' The polled value is scaled by 1000 to match the control's millisecond units. For
        ' example, a poll of 0.002 becomes 2, and SetVal runs only if the control does not already
        ' show 2.
        If (val * 1000 <> appwPulmIntPer.GetVal) Then
            appwPulmIntPer.SetVal(val * 1000, True)
        End If
    End Sub

    ''' <summary>
    ''' Error-query callback after a pulse width was sent. Only the exact reply 0,"No error" counts
    ''' as success; any other text, even with extra spaces, takes the resend branch. On success, the
    ''' accepted values are queued for re-reading. On failure, the width from Appulsewidth1 is sent
    ''' again under ReplaceID.PULM_INT_WIDT. In both branches rbPSelectNorm chooses between the INT
    ''' (period and width) commands and the BITS:TIME command.
    ''' </summary>
    Private Sub PulmIntWidt_jumperror(ByVal status As ViStatus, ByVal rcvStr As String)
        If (status = ViStatus.VI_SUCCESS) AndAlso (rcvStr = "0,""No error""") Then
            If rbPSelectNorm.Checked Then
                apc.AJob(New APQUERY("PULM:INT:PER?", AddressOf pulmintpercb))
                apc.AJob(New APQUERY("PULM:INT:WIDT?", AddressOf pulmintwidthcb))
            Else
                apc.AJob(New APQUERY("PULM:BITS:TIME?", AddressOf pulmintwidthcb))
            End If
        Else
            If rbPSelectNorm.Checked Then
                apsin_puts("PULM:INT:WIDT " + APConv.ToStr(Appulsewidth1.GetVal) + "MS", ReplaceID.PULM_INT_WIDT)
            Else
                apsin_puts("PULM:BITS:TIME " + APConv.ToStr(Appulsewidth1.GetVal) + "MS", ReplaceID.PULM_INT_WIDT)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as PulmIntWidt_jumperror, applied to the period. On success, both the period
    ''' and the width are re-queried, because changing the period can also change the width the
    ''' instrument accepts.
    ''' </summary>
    Private Sub PulmIntPer_jumperror(ByVal status As ViStatus, ByVal rcvStr As String)
        If (status = ViStatus.VI_SUCCESS) AndAlso (rcvStr = "0,""No error""") Then
            apc.AJob(New APQUERY("PULM:INT:PER?", AddressOf pulmintpercb))
            apc.AJob(New APQUERY("PULM:INT:WIDT?", AddressOf pulmintwidthcb))
        Else
            apsin_puts("PULM:INT:PER " + APConv.ToStr(appwPulmIntPer.GetVal) + "MS", ReplaceID.PULM_INT_PER)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The step count is checked only while connected. A count above LIST_LEN_MAX produces a
    ''' warning, but the text is kept. Text that fails to convert ends up in the Catch, and the
    ''' field is cleared.
    ''' </summary>
    Private Sub txtstepp_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' If step entered
        Try
            If (apc.connected) Then

                If APConv.StrToI32(PwSwPo.Text) > APSINsettings.range_settings.LIST_LEN_MAX Then
                    MsgBox(LanguageHelper.getStringInCurrentLanguage("Max number of steps is ") + APConv.ToStr(APSINsettings.range_settings.LIST_LEN_MAX), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
                End If
            End If
        Catch
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Enter correct settings."), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
            PwSwPo.Text = ""
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If (apc.connected) = True Then
            ' Auto search is stopped before the xmem window is opened with this form as its owner
            ' argument.
            StopAutoSearch()
            Dim optim_interface As New xmem(Me)
            optim_interface.Show()
        Else
            connectionerror()
        End If
    End Sub


    Private Sub Apphase1_phasechange() Handles Apphase1.ValueChanged
        Dim val As String = APConv.ToStr(Apphase1.GetVal)
        apsin_puts("PHAS:ADJ " & val & " DEG")
    End Sub

    Private Sub btnAMStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAMStat.Click
        If apc.connected() Then
            ' A click switches AM on only when neither AM flag is set. If either flag is set, the
            ' click takes the else branch, which switches AM off and clears both flags.
            If isnotSLM(SLMEnum.AM_INT) And isnotSLM(SLMEnum.AM_EXT) Then
                If rbAmSourInt.Checked() Then
                    apsin_puts("AM:SOUR INT")
                    setSLM(SLMEnum.AM_INT)
                Else
                    apsin_puts("AM:SOUR EXT")
                    setSLM(SLMEnum.AM_EXT)
                End If

                ' CInt rounds the frequency and depth, so a frequency of 1000.6 is sent as 1001.
                ' apAmIntFreq_ValueChanged sends the frequency unrounded.
                apsin_puts("AM:INT:FREQ " & APConv.ToStr(CInt(apAmIntFreq.GetVal)))
                apsin_puts("AM:DEPT " & APConv.ToStr(CInt(apAmDept.GetVal)) & "PCT", ReplaceID.AM_DEPT)
                ' The sensitivity control is divided by 100, so 50 is sent as "AM:SENS 0.5".
                apsin_puts("AM:SENS " & APConv.ToStr(apAmSens.GetVal / 100), ReplaceID.AM_SENS)

                ' The button is not changed in this branch. Its state is later set by
                ' am_state_update from the polled AM state.
                If (Not isBtnOn(btnAMStat)) Then
                    apsin_puts("AM:STAT ON")
                Else
                    apsin_puts("AM:STAT OFF")
                End If
            Else
                apsin_puts("AM:STAT OFF")
                setBtnOff(btnAMStat)
                clearSLM(SLMEnum.AM_INT)
                clearSLM(SLMEnum.AM_EXT)
            End If
        End If
    End Sub
    Private Sub am_state_update(state As Boolean) Handles apsinpoll.am_state_changed
        setBtnStatus(state, btnAMStat)
    End Sub
    Private Sub apAmIntFreq_ValueChanged() Handles apAmIntFreq.ValueChanged
        apsin_puts("AM:INT:FREQ " & APConv.ToStr(apAmIntFreq.GetVal))
    End Sub
    Private Sub apAmDept_ValueChanged() Handles apAmDept.ValueChanged
        apsin_puts("AM:DEPT " & APConv.ToStr(CInt(apAmDept.GetVal)) & "PCT", ReplaceID.AM_DEPT)
    End Sub
    Private Sub apAmSens_ValueChanged() Handles apAmSens.ValueChanged
        apsin_puts("AM:SENS " & APConv.ToStr(apAmSens.GetVal / 100), ReplaceID.AM_SENS)
    End Sub
    ''' <summary>
    ''' Both shape handlers decide only from rbAmIntShapSine. Moving between the two radios fires
    ''' both handlers and sends the same shape twice.
    ''' </summary>
    Private Sub rbAmIntShapSine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAmIntShapSine.CheckedChanged
        If rbAmIntShapSine.Checked Then
            apsin_puts("AM:INT:SHAP SINE")
        Else
            apsin_puts("AM:INT:SHAP SQU")
        End If
    End Sub
    Private Sub rbAmIntShapSqu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAmIntShapSqu.CheckedChanged
        If rbAmIntShapSine.Checked Then
            apsin_puts("AM:INT:SHAP SINE")
        Else
            apsin_puts("AM:INT:SHAP SQU")
        End If
    End Sub
    ''' <summary>
    ''' Fires both when this radio is checked and when it is unchecked. If AM was active under
    ''' either source, both flags are cleared first. The flag for the newly chosen source is then
    ''' set again, so AM stays on across the switch.
    ''' </summary>
    Private Sub rbAmSourInt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAmSourInt.CheckedChanged
        Dim reenable As Boolean = False

        If isSLM(SLMEnum.AM_EXT) Then
            reenable = True
            clearSLM(SLMEnum.AM_EXT)
        End If

        If isSLM(SLMEnum.AM_INT) Then
            clearSLM(SLMEnum.AM_INT)
            reenable = True

        End If

        ' The internal source shows depth and hides sensitivity; the external source does the
        ' opposite. The internal frequency control is usable only with the internal source.
        If rbAmSourInt.Checked Then
            lblAmDept.Visible = True
            apAmDept.Visible = True

            lblAmIntFreq.Enabled = True
            apAmIntFreq.Enabled = True

            lblAmSens.Visible = False
            apAmSens.Visible = False

            apsin_puts("AM:SOUR INT")
            If reenable Then
                setSLM(SLMEnum.AM_INT)
            End If
            ' A recorded conflict with the opposite AM source is released when the source changes.
            If (conflictsList.Contains("AM EXT")) Then
                conflictAMInt(False)
            End If

        Else
            lblAmSens.Visible = True
            apAmSens.Visible = True

            lblAmDept.Visible = False
            apAmDept.Visible = False

            lblAmIntFreq.Enabled = False
            apAmIntFreq.Enabled = False

            apsin_puts("AM:SOUR EXT")
            If (conflictsList.Contains("AM INT")) Then
                conflictAMExt(False)
            End If
            If reenable Then
                setBtnOn(btnAMStat)
                apsin_puts("AM:SOUR EXT")
                setSLM(SLMEnum.AM_EXT)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Each LFO source radio sends only when it becomes checked. A change between two radios
    ''' therefore sends one command, not two.
    ''' </summary>
    Private Sub rbLfoSourPulm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoSourPulm.CheckedChanged
        If rbLfoSourPulm.Checked Then
            apsin_puts("LFO:SOUR PULM")
        End If
    End Sub

    Private Sub rbLfoSourTrig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoSourTrig.CheckedChanged
        If rbLfoSourTrig.Checked Then
            apsin_puts("LFO:SOUR TRIG")
        End If
    End Sub

    Private Sub rbLfoSourLfg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoSourLfg.CheckedChanged
        If rbLfoSourLfg.Checked Then
            apsin_puts("LFO:SOUR LFG")
        End If
    End Sub
    Private Sub rbLfoSourLfg_update(state As Boolean) Handles apsinpoll.source_lfg_changed
        ' The LFG settings group is enabled only while the polled source is the LF generator.
        gbLfoLfg.Enabled = state
    End Sub

    Private Sub apLfoFreq_ValueChanged() Handles apLfoFreq.ValueChanged
        Dim lfoFreq As Double = apLfoFreq.GetVal
        apsin_puts("LFO:FREQ " & APConv.ToStr(lfoFreq))
    End Sub

    Private Sub apLfoAmpl_ValueChanged() Handles apLfoAmpl.ValueChanged
        Dim lfoAmpl As Double = apLfoAmpl.GetVal
        apsin_puts("LFO:AMPL " & APConv.ToStr(lfoAmpl))
    End Sub

    Private Sub rbLfoShapSine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoShapSine.CheckedChanged
        If rbLfoShapSine.Checked Then
            apsin_puts("LFO:SHAP SINE")
            apLfoAmpl.Enabled = True
        End If
    End Sub

    Private Sub rbLfoShapTri_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoShapTri.CheckedChanged
        If rbLfoShapTri.Checked Then
            apsin_puts("LFO:SHAP TRI")
            apLfoAmpl.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A square shape disables the amplitude control. Sine and triangle enable it again.
    ''' </summary>
    Private Sub rbLfoShapSqu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoShapSqu.CheckedChanged
        If rbLfoShapSqu.Checked Then
            apsin_puts("LFO:SHAP SQU")
            apLfoAmpl.Enabled = False
        End If
    End Sub

    Private Sub btnLfoStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLfoStat.Click
        ' Unlike the AM button, this does not test apc.connected. The three source handlers are
        ' called with Nothing; only the checked one sends, so the current source is reasserted
        ' before "LFO:STAT ON".
        If isnotSLM(SLMEnum.LFO) Then
            rbLfoSourPulm_CheckedChanged(Nothing, Nothing)
            rbLfoSourTrig_CheckedChanged(Nothing, Nothing)
            rbLfoSourLfg_CheckedChanged(Nothing, Nothing)
            apsin_puts("LFO:STAT ON")
            setSLM(SLMEnum.LFO)
        Else
            apsin_puts("LFO:STAT OFF")
            clearSLM(SLMEnum.LFO)
        End If
    End Sub

    Private Sub LfoStat_update(state As Boolean) Handles apsinpoll.lfo_state_changed
        setBtnStatus(state, btnLfoStat)
    End Sub

    Private Sub btnserialsend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnserialsend.Click
        ' Empty text sends nothing. Otherwise the text is appended unchanged after "mserial-no=".
        If (txtserialsend.Text <> "") Then
            Dim sendstring As String = "mserial-no=" + txtserialsend.Text
            apsin_puts(sendstring)
        End If
    End Sub

    Private Sub UpdateFirmwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateFirmwareToolStripMenuItem.Click
        fw_update()
    End Sub

    ''' <summary>
    ''' Copies the instrument's range limits into the frequency and power controls, then clamps the
    ''' current frequencies to the new maximum. The power limits are set outside the Try block, so a
    ''' failure in the frequency part does not undo them.
    ''' </summary>
    Private Sub setting_changed() Handles APSINsettings.UpdateSettings
        Dim newVal As Double
        Appwr1.MinStep = APSINsettings.range_settings.POW_STEP
        apPowStar.MinStep = APSINsettings.range_settings.POW_STEP
        apPowStop.MinStep = APSINsettings.range_settings.POW_STEP

        Apfreq1.minfreq = APSINsettings.range_settings.FREQ_MIN
        apfreq1b.MinVal = APSINsettings.range_settings.FREQ_MIN
        apfreq2.MinVal = APSINsettings.range_settings.FREQ_MIN
        apfstartfreq.MinVal = APSINsettings.range_settings.FREQ_MIN
        apfstopfreq.MinVal = APSINsettings.range_settings.FREQ_MIN

        Appwr1.MinVal = APSINsettings.range_settings.POW_MIN
        apPowStar.MinVal = APSINsettings.range_settings.POW_MIN
        apPowStop.MinVal = APSINsettings.range_settings.POW_MIN


        Appwr1.MaxVal = APSINsettings.range_settings.POW_MAX
        apPowStar.MaxVal = APSINsettings.range_settings.POW_MAX
        apPowStop.MaxVal = APSINsettings.range_settings.POW_MAX

        Try
            ' The integer digit count follows FREQ_MAX. For example, 20e9 Hz needs 11 integer
            ' digits and gets 11, while 6e9 Hz gets 10.
            If (APSINsettings.range_settings.FREQ_MAX >= 10000000000.0) Then
                Apfreq1.DigitsInt = 11
                apfreq1b.DigitsInt = 11
                apfreq2.DigitsInt = 11
                apfstartfreq.DigitsInt = 11
                apfstopfreq.DigitsInt = 11
            Else
                Apfreq1.DigitsInt = 10
                apfreq1b.DigitsInt = 10
                apfreq2.DigitsInt = 10
                apfstartfreq.DigitsInt = 10
                apfstopfreq.DigitsInt = 10
            End If
            Apfreq1.maxfreq = APSINsettings.range_settings.FREQ_MAX
            apfreq1b.MaxVal = APSINsettings.range_settings.FREQ_MAX
            apfreq2.MaxVal = APSINsettings.range_settings.FREQ_MAX
            apfstartfreq.MaxVal = APSINsettings.range_settings.FREQ_MAX
            apfstopfreq.MaxVal = APSINsettings.range_settings.FREQ_MAX

            ' Math.Min lowers a value only when it exceeds the new maximum. For example, 15e9 with
            ' a 6e9 limit becomes 6e9, while a value below the limit is written back unchanged.
            newVal = Math.Min(Apfreq1.GetVal(), APSINsettings.range_settings.FREQ_MAX)
            Apfreq1.SetVal(newVal, True)

            ' apfreq1b is clamped from Apfreq1's value, not its own, so it ends up mirroring
            ' Apfreq1.
            newVal = Math.Min(Apfreq1.GetVal(), APSINsettings.range_settings.FREQ_MAX)
            apfreq1b.SetVal(newVal, True)


            newVal = Math.Min(apfreq2.GetVal(), APSINsettings.range_settings.FREQ_MAX)
            apfreq2.SetVal(newVal, True)

        Catch
            MsgBox(LanguageHelper.getStringInCurrentLanguage("idn error"))
        End Try
    End Sub

    Private Sub tbPEVersion_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPEVersion.TextChanged
        ' Applies only in manual model mode and only when a serial object exists. The PE value is
        ' taken from the manual entry and the model is derived again.
        If (cbModelAuto.Checked = False And device_list.serial IsNot Nothing) Then
            device_list.serial.PE = ManualModelPE()
            GetAPSINModel(Nothing)
        End If
    End Sub

    Private Sub btnRcmFwUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRcmFwUpload.Click
        fw_update()
    End Sub
    Private Sub ToggleConnection()
        If apc.connected Then
            ' The address is saved before closing, so that openSpecific can find the same device
            ' again when no list row is selected.
            adressToReconnect = apc.ConnectedIP

            CloseConnection(True)
            InteractiveIODialog.Hide()
            InteractiveIO_ToolStripItem.Checked = False
        Else
            ' A device search runs only when the list is empty.
            If lv1.Items.Count = 0 Then
                StopAutoSearch()
                search_devices()
            End If

            ' An empty port field falls back to the default port. Non-empty text must pass
            ' isValidTcpPort before CInt is applied.
            If tbPort.Text <> "" Then
                If StringValidation.isValidTcpPort(tbPort.Text) Then

                    OpenConnectionTo(False, Nothing, CInt(tbPort.Text))
                Else
                    MsgBox(LanguageHelper.getStringInCurrentLanguage("Specified Port invalid"))
                End If
            Else
                OpenConnectionTo(False, Nothing, port_settings.get_default_port())
            End If
        End If
    End Sub



    ''' <summary>
    ''' Adds an entry for a typed address and makes it the current device. The return value is 1 on
    ''' success and -1 for an invalid IP. The checks are case-sensitive Contains tests: "GPIB" gives
    ''' connectionID 1, "USB" gives connectionID 3, and anything else must parse as an IP address
    ''' and gives 0 (LAN).
    ''' </summary>
    Private Function openSpecificAddress(IPAddr As String)
        If (IPAddr.Contains("GPIB")) Then
            unSelectListEntry()
            Dim newDevice As New Device()
            ' getMembers - 1 + 1 equals the count before adding. With 3 entries the new ID is 3,
            ' which is the index the entry takes after addDevice; setConDev(getMembers - 1) then
            ' selects it.
            newDevice.ID = device_list.getMembers - 1 + 1
            newDevice.DeviceName = LanguageHelper.getStringInCurrentLanguage("(not auto-detected)")
            newDevice.IP = IPAddr
            newDevice.FirmwareVersion = "0"
            newDevice.SerialNumber = "0"
            newDevice.connectionID = 1
            newDevice.connectionType = "GPIB"
            device_list.addDevice(newDevice)
            device_list.setConDev(device_list.getMembers - 1)
        ElseIf (IPAddr.Contains("USB")) Then
            busyWinInProgress(1)
            unSelectListEntry()
            Dim newDevice As New Device()
            newDevice.ID = device_list.getMembers - 1 + 1
            newDevice.DeviceName = LanguageHelper.getStringInCurrentLanguage("(not auto-detected)")
            newDevice.IP = IPAddr
            newDevice.FirmwareVersion = "0"
            newDevice.SerialNumber = "0"
            newDevice.connectionID = 3
            newDevice.connectionType = "USB"
            device_list.addDevice(newDevice)
            device_list.setConDev(device_list.getMembers - 1)
        Else
            unSelectListEntry()
            Dim addr As New Net.IPAddress(0)
            ' Only the parse result matters; the parsed address is discarded.
            If Not Net.IPAddress.TryParse(IPAddr, addr) Then
                busyWinDoHide()
                MsgBox(IPAddr + LanguageHelper.getStringInCurrentLanguage(" is not a valid IP address"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
                Return -1
            End If
            addr = Nothing
            Dim newDevice As New Device()
            newDevice.ID = device_list.getMembers - 1 + 1
            newDevice.DeviceName = LanguageHelper.getStringInCurrentLanguage("(not auto-detected)")
            newDevice.IP = IPAddr
            newDevice.FirmwareVersion = "0"
            newDevice.SerialNumber = "0"
            newDevice.connectionID = 0
            newDevice.connectionType = "LAN"
            device_list.addDevice(newDevice)
            device_list.setConDev(device_list.getMembers - 1)
        End If
        Return 1

    End Function

    ''' <summary>
    ''' An explicit address takes priority. Otherwise a single selected row is used, and failing
    ''' that, the saved reconnect address. The result is 1 on success and -1 when there is nothing
    ''' to connect to.
    ''' </summary>
    Private Function openSpecific(Optional IPAddr As String = Nothing) As Object
        If Not IPAddr Is Nothing Then
            Return openSpecificAddress(IPAddr)
        End If

        If lv1.SelectedItems.Count = 1 Then

            Dim lvindex As Object = lv1.SelectedItems.Item(0).Index
            Dim selectedDevice As Device = device_list.getDeviceAt(lvindex)

            ' Column 3 of the row holds the address shown for that device. If it differs from the
            ' stored IP, a new entry is created. openSpecificAddress's return value is ignored
            ' here, so this path returns 1 even when the address is invalid.
            Dim newIP As String = lv1.Items.Item(lvindex).subitems(3).text

            If selectedDevice.IP = newIP Then
                device_list.setConDev(lv1.SelectedItems.Item(0).Index)
            Else
                openSpecificAddress(newIP)
            End If

        Else
            'no selected item, try to conmnect to last ip
            If adressToReconnect = "" Then
                busyWinDoHide()
                txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("DISCONNECTED")

                Return -1
            End If

            Dim i As Integer
            ' When no entry matches, the loop ends without Exit For and VB leaves i at getMembers.
            ' That case clears the saved address and returns -1.
            For i = 0 To device_list.getMembers - 1
                If device_list.Device(i).IP = adressToReconnect Then
                    device_list.setConDev(i)
                    Exit For
                End If
            Next
            If i = device_list.getMembers Then
                adressToReconnect = ""
                busyWinDoHide()
                txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("DISCONNECTED")
                Return -1
            End If
        End If
        Return 1
    End Function

End Class
