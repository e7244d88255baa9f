' Restores the form's saved settings, lets the user export or import the settings file, and keeps
' trigger, RF, sweep and status controls in step with the device. Control changes hand SCPI-style
' command strings to apsin_puts. Device replies come back two ways: through apsinpoll events, or
' through callbacks taking (ViStatus, reply string) that are queued with apc.AJob. Setting a radio
' button's Checked from code raises its CheckedChanged handler, so restoring settings or applying
' a reply can send commands again. The CW frequency trigger checkbox is the exception, since it
' reacts only while focused.
Imports Telbefen.APSINControl
Imports System
Imports System.Net.Sockets
Imports System.Math
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Imports System.IO


Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

#Region "Standard Functions"
    ''' <summary>
    ''' Each key is read with an empty default, and an empty result leaves the control as it is, so
    ''' keys missing from the file keep their current values. An exception stops the whole load at
    ''' that point, for example Convert.ToBoolean on text that is neither True nor False. Settings
    ''' after the failing key are then not applied, and the user gets a message box.
    ''' </summary>
    Private Sub loadconfig()
        Try
            Dim setting As String
            ' All later reads take values from this one object, which is loaded from the
            ' application path.
            Dim inif As guiSettingsSerial = SerializationHelper.getSerialData(my_application_path)

            setting = SerializationHelper.readFromFile(inif, "tool", "language", "")
            If setting <> "" Then
                language = setting
            End If


            setting = SerializationHelper.readFromFile(inif, "tool", "disable_firmware_update_checking", "")
            If setting <> "" Then
                ' Only the exact text "True" checks the item, so any other non-empty value
                ' unchecks it without throwing.
                DisableUpdateCheckingToolStripMenuItem.Checked = (setting = "True")
            End If

            setting = SerializationHelper.readFromFile(inif, "connections", "show_custom_port", "")
            If setting <> "" Then
                gbPort.Visible = Convert.ToBoolean(setting)
                SpecifyConnectionPortToolStripMenuItem.Checked = Convert.ToBoolean(setting)
            End If

            setting = SerializationHelper.readFromFile(inif, "connections", "default_port", "")
            ' The port text is checked before conversion, so Convert.ToInt32 is only called on a
            ' value that passed isValidTcpPort.
            If setting <> "" AndAlso StringValidation.isValidTcpPort(setting) Then
                port_settings.set_default_port(Convert.ToInt32(setting))
            End If

            setting = SerializationHelper.readFromFile(inif, "tool", "tooltip", "")
            If setting <> "" Then
                ToolTipHelpToolStripMenuItem.Checked = Convert.ToBoolean(setting)
                ' Tooltips are switched on or off to match the restored menu check.
                ToolTip1.Active = ToolTipHelpToolStripMenuItem.Checked
            End If

            setting = SerializationHelper.readFromFile(inif, "tool", "autocon", "")
            If setting <> "" Then
                AutoconnectToolStripMenuItem.Checked = Convert.ToBoolean(setting)
            End If

            ' Unlike the keys above, the sweep fields always get a value: a missing key falls back
            ' to the default given here. For example, a missing "time" key puts "1" in the dwell
            ' box.
            FrSwPo.Text = SerializationHelper.readFromFile(inif, "fsweep", "stepvalue", APConv.ToStr(APSINsettings.range_settings.LIST_LEN_MAX))
            FrSwDwTi.Text = SerializationHelper.readFromFile(inif, "fsweep", "time", "1")
            FrSwOffT.Text = SerializationHelper.readFromFile(inif, "fsweep", "del", "0")
            ' CBool on a string accepts "True"/"False" and numeric text, so the default "1" gives
            ' True and "0" gives False.
            cbSweDelAuto_tbFreq.Checked = CBool(SerializationHelper.readFromFile(inif, "fsweep", "del_auto", "1"))
            rblinear.Checked = CBool(SerializationHelper.readFromFile(inif, "fsweep", "mode_linear", "1"))
            ' The log option is always the opposite of the restored linear option.
            rblog.Checked = Not (rblinear.Checked)

            '--------------------------------------------Power Sweep-----------------------------------------

            apPowStar.SetVal(APConv.StrToI32(SerializationHelper.readFromFile(inif, "psweep", "startp", APConv.ToStr(APSINsettings.range_settings.POW_MIN))), False)
            apPowStop.SetVal(APConv.StrToI32(SerializationHelper.readFromFile(inif, "psweep", "stopp", APConv.ToStr(APSINsettings.range_settings.POW_MAX))), False)
            PwSwPo.Text = SerializationHelper.readFromFile(inif, "psweep", "stepvalue", "10")
            PwSwDwTi.Text = SerializationHelper.readFromFile(inif, "psweep", "time", "1")
            PwSwOfTi.Text = SerializationHelper.readFromFile(inif, "psweep", "del", "0")
            cbSweDelAuto_tbPow.Checked = CBool(SerializationHelper.readFromFile(inif, "psweep", "del_auto", "1"))
            rbplinear.Checked = CBool(SerializationHelper.readFromFile(inif, "psweep", "mode_linear", "1"))

            apFmSensDev.SetVal(10000, True)
            apPmSensDev.SetVal(1, True)

            ' These settings are only applied while connected, because checking these radio
            ' buttons raises handlers that send trigger and reference commands.
            If apc.connected Then


                setting = SerializationHelper.readFromFile(inif, "modulation", "extpulse", "")
                If setting <> "" Then
                    rbPulmExt.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "tool", "ref", "")
                If setting <> "" Then
                    ' refmode stays False while the reference radio button is set and goes back to
                    ' True afterwards. Only "ext", "int" or "slav" select a button; any other text
                    ' leaves the selection alone but still passes through this False/True toggle.
                    refmode = False
                    If setting = "ext" Then
                        rbRefExt.Checked = True
                    End If
                    If setting = "int" Then
                        rbRefInt.Checked = True
                    End If
                    If setting = "slav" Then
                        rbRefSlave.Checked = True
                    End If
                    refmode = True
                End If

                ' Both trigger text boxes are overwritten even when the key is missing, which
                ' leaves them empty.
                tbTrigDel.Text = SerializationHelper.readFromFile(inif, "trigger", "trigger_parameter_delay", "")
                tbTrigECO.Text = SerializationHelper.readFromFile(inif, "trigger", "trigger_parameter_event", "")

                ' Each trigger key is applied on its own. A True value checks that button,
                ' unchecks the others in its group and raises its handler; for example, a True
                ' trigger_use_single leads to "INIT:CONT OFF".
                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_use_off", "")
                If setting <> "" Then
                    rbTrigSourImm.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_use_single", "")
                If setting <> "" Then
                    rbTrigContOff.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_use_repeat", "")
                If setting <> "" Then
                    rbTrigContOn.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_mode_button", "")
                If setting <> "" Then
                    rbTrigSourExt2.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_mode_LAN", "")
                If setting <> "" Then
                    rbTrigSourBus.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_mode_ext", "")
                If setting <> "" Then
                    rbTrigSourExt1.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_mode_ext_rising", "")
                If setting <> "" Then
                    rbTrigSlopPos.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_mode_ext_falling", "")
                If setting <> "" Then
                    rbTrigSlopNeg.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_parameter_list", "")
                If setting <> "" Then
                    rbTrigTypeNorm.Checked = Convert.ToBoolean(setting)
                End If

                setting = SerializationHelper.readFromFile(inif, "trigger", "trigger_parameter_entry", "")
                If setting <> "" Then
                    rbTrigTypePoin.Checked = Convert.ToBoolean(setting)
                End If

            End If
            ' Tab selections are restored whether or not a device is connected; the stored text
            ' must parse to a valid tab index.
            setting = SerializationHelper.readFromFile(inif, "tool", "tab", "")
            If setting <> "" Then
                tabs.SelectedIndex = APConv.StrToI32(setting)
            End If

            setting = SerializationHelper.readFromFile(inif, "tool", "tab2", "")
            If setting <> "" Then
                sweepTabGroup.SelectedIndex = APConv.StrToI32(setting)
            End If
        Catch ex As Exception
            ' ex.ToString() adds the exception type and stack trace to the translated message.
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Error while reading stored settings. Errorcode: ") & ex.ToString(), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))
        End Try

    End Sub
    ''' <summary>
    ''' saveform runs first, so the file copied out holds the current control values rather than
    ''' those from the last save. Cancelling the dialog still leaves that save done.
    ''' </summary>
    Private Sub exportconf()

        saveform()
        If sfdconfig.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim foname As String

        foname = sfdconfig.FileName
        If foname <> "" Then
            If my_application_path <> "" Then
                ' The copy overwrites an existing target. With no application path, the file name
                ' is resolved against the current working directory.
                File.Copy(my_application_path & "/gui_defaults.gds", foname, True)
            Else
                File.Copy("gui_defaults.gds", foname, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The chosen file replaces gui_defaults.gds, and loadconfig then reads it back so the imported
    ''' values take effect at once. Exceptions from File.Copy are not caught here.
    ''' </summary>
    Private Sub importconf(id As Integer)


        If opfconfig.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim foname As String = opfconfig.FileName
        If foname <> "" Then
            If my_application_path <> "" Then
                File.Copy(foname, my_application_path & "/gui_defaults.gds", True)
            Else
                File.Copy(foname, "gui_defaults.gds", True)
            End If

            ' Connection-dependent settings in the imported file are only applied if apc is
            ' connected at this moment.
            loadconfig()
        End If
    End Sub

#End Region


#Region "Status"

    ''' <summary>
    ''' The label is only rewritten for the two languages checked here; under any other language
    ''' value it keeps its previous text.
    ''' </summary>
    Private Sub gettempcb(rcvStr As String) Handles apsinpoll.evContTemp

        If language = "English" Then
            lblctmp.Text = "Controller Temperature" & System.Environment.NewLine() & rcvStr & " °C"
        ElseIf language = "русский" Then
            lblctmp.Text = "Температура контроллера" & System.Environment.NewLine() & rcvStr & " °C"
        End If
    End Sub
    ''' <summary>
    ''' The polled value is shown as received, with no parsing or units.
    ''' </summary>
    Private Sub gettaxvalcb(rcvstr As String) Handles apsinpoll.evTaxValue
        lblTaxVal.Text = "Tax = " & rcvstr
    End Sub

    Private Sub getalcdacvalcb(rcvstr As String) Handles apsinpoll.evAlcdacValue
        lblAlcdacVal.Text = "ALCDAC = " & rcvstr
    End Sub
#End Region
#Region "Trigger"
    ''' <summary>
    ''' The Focused check limits this to user clicks. A change made from code while the checkbox
    ''' lacks focus sends no command and leaves the apply button's visibility unchanged.
    ''' </summary>
    Private Sub triggerFreqCWCheckbox_CheckedChanged(sender As Object, e As EventArgs) Handles triggerFreqCWCheckbox.CheckedChanged
        If triggerFreqCWCheckbox.Focused Then
            If triggerFreqCWCheckbox.Checked = True Then
                apsin_puts("FREQ:TRIG ON")
                CWTriggerApplyFreqBtn.Visible = True
            Else
                apsin_puts("FREQ:TRIG OFF")
                CWTriggerApplyFreqBtn.Visible = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' In single (non-continuous) mode the manual INIT button is enabled; the continuous handler
    ''' below disables it again.
    ''' </summary>
    Private Sub rbTrigContOff_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigContOff.CheckedChanged
        If rbTrigContOff.Checked Then
            apsin_puts("INIT:CONT OFF")
            btnInitImm.Enabled = True
        End If
    End Sub

    Private Sub rbTrigContOn_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigContOn.CheckedChanged
        If rbTrigContOn.Checked Then
            apsin_puts("INIT:CONT ON")
            btnInitImm.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Of the four trigger-source handlers, only the BUS source enables the manual trigger button,
    ''' which sends a bare "TRIG".
    ''' </summary>
    Private Sub rbTrigSourImm_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigSourImm.CheckedChanged
        If rbTrigSourImm.Checked Then
            apsin_puts("TRIG:SOUR IMM")
            btnTrig.Enabled = False
        End If
    End Sub

    Private Sub rbTrigSourExt2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigSourExt2.CheckedChanged
        If rbTrigSourExt2.Checked Then
            apsin_puts("TRIG:SOUR KEY")
            btnTrig.Enabled = False
        End If
    End Sub

    Private Sub rbTrigSourBus_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigSourBus.CheckedChanged
        If rbTrigSourBus.Checked Then
            apsin_puts("TRIG:SOUR BUS")
            btnTrig.Enabled = True
        End If
    End Sub

    Private Sub rbTrigSourExt1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigSourExt1.CheckedChanged
        If rbTrigSourExt1.Checked Then
            apsin_puts("TRIG:SOUR EXT")
            btnTrig.Enabled = False
        End If
    End Sub

    Private Sub rbTrigSlopPos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigSlopPos.CheckedChanged
        If rbTrigSlopPos.Checked Then
            apsin_puts("TRIG:SLOP POS")
        End If
    End Sub

    ''' <summary>
    ''' The NP and PN slopes are neither stored nor restored by loadconfig; they are only sent here
    ''' and set from device replies in triggerEdge.
    ''' </summary>
    Private Sub rbTrigSlopNp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigSlopNp.CheckedChanged
        If rbTrigSlopNp.Checked Then
            apsin_puts("TRIG:SLOP NP")
        End If
    End Sub

    Private Sub rbTrigSlopPn_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigSlopPn.CheckedChanged
        If rbTrigSlopPn.Checked Then
            apsin_puts("TRIG:SLOP PN")
        End If
    End Sub

    Private Sub rbTrigSlopNeg_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigSlopNeg.CheckedChanged
        If rbTrigSlopNeg.Checked Then
            apsin_puts("TRIG:SLOP NEG")
        End If
    End Sub

    Private Sub btnTrig_Click(sender As Object, e As System.EventArgs) Handles btnTrig.Click
        apsin_puts("TRIG")
    End Sub

    ''' <summary>
    ''' The trigger type is sent first, from whichever of the three type buttons is checked. The
    ''' event count and delay are then checked, written back to their text boxes in corrected form,
    ''' and sent.
    ''' </summary>
    Private Sub btnTrigApply_Click(sender As System.Object, e As System.EventArgs) Handles btnTrigApply.Click
        If rbTrigTypeNorm.Checked Then
            apsin_puts("TRIG:TYPE NORM")
        ElseIf rbTrigTypePoin.Checked Then
            apsin_puts("TRIG:TYPE POIN")
        ElseIf rbTrigTypeGate.Checked Then
            apsin_puts("TRIG:TYPE GATE")
        End If
        Dim eco As Integer
        Dim del As Double

        Try
            ' Text that does not parse becomes 1, and values are clamped to 1..256; for example,
            ' "0" becomes 1, "300" becomes 256 and "abc" becomes 1.
            eco = Integer.Parse(tbTrigECO.Text)
        Catch ex As Exception
            eco = 1
        End Try
        If eco < 1 Then
            eco = 1
        ElseIf eco > 256 Then
            eco = 256
        End If
        tbTrigECO.Text = eco.ToString()

        Try
            ' The text box holds microseconds and is divided by 1e6 to get seconds. Text that does
            ' not parse becomes 1.0 s, which shows in the box as 1000000.
            del = Double.Parse(tbTrigDel.Text) / 1000000.0
        Catch ex As Exception
            del = 1.0
        End Try
        If del < 0.0 Then
            del = 0.0
        ElseIf del > APSINsettings.range_settings.TIME_MAX Then
            del = APSINsettings.range_settings.TIME_MAX
        End If
        ' The value is clamped to 0..TIME_MAX seconds, then converted back to microseconds for
        ' display and to nanoseconds for the command. For example, "2.5" µs gives 2.5e-6 s and is
        ' sent as 2500 NS.
        tbTrigDel.Text = APConv.ToStr(del * 1000000.0)

        apsin_puts("TRIG:ECO " & eco.ToString())
        apsin_puts("TRIG:DEL " & APConv.ToStr(del * 1000000000.0) & " NS")

    End Sub

    ''' <summary>
    ''' This is a query-reply callback: "0" selects single mode and any other reply selects
    ''' continuous. Checking the button raises its handler, which sends the matching INIT:CONT
    ''' command again and updates btnInitImm.
    ''' </summary>
    Private Sub signalMode(result As ViStatus, rcvstr As String)
        If rcvstr = "0" Then
            rbTrigContOff.Checked = True
        Else
            rbTrigContOn.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' A reply matching none of the four codes leaves the current selection unchanged. A reply that
    ''' differs from the current selection sends the same TRIG:SOUR command back to the device.
    ''' </summary>
    Private Sub triggerSource(result As ViStatus, rcvstr As String)
        If rcvstr = "IMM" Then rbTrigSourImm.Checked = True
        If rcvstr = "KEY" Then rbTrigSourExt2.Checked = True
        If rcvstr = "BUS" Then rbTrigSourBus.Checked = True
        If rcvstr = "EXT" Then rbTrigSourExt1.Checked = True
    End Sub

    Private Sub triggerEdge(result As ViStatus, rcvstr As String)
        If rcvstr = "POS" Then rbTrigSlopPos.Checked = True
        If rcvstr = "PN" Then rbTrigSlopPn.Checked = True
        If rcvstr = "NEG" Then rbTrigSlopNeg.Checked = True
        If rcvstr = "NP" Then rbTrigSlopNp.Checked = True
    End Sub

    Private Sub triggerType(result As ViStatus, rcvstr As String)
        If rcvstr = "NORM" Then rbTrigTypeNorm.Checked = True
        If rcvstr = "POIN" Then rbTrigTypePoin.Checked = True
        If rcvstr = "GATE" Then rbTrigTypeGate.Checked = True
    End Sub

    Private Sub triggerEco(result As ViStatus, rcvstr As String)
        tbTrigECO.Text = rcvstr
    End Sub

    ''' <summary>
    ''' The reply string is converted to Double implicitly. A reply that cannot be converted shows
    ''' 0, and the value is scaled by 1e6 to match the microsecond unit used in btnTrigApply.
    ''' </summary>
    Private Sub triggerDelay(result As ViStatus, rcvstr As String)
        Dim val As Double
        Try
            val = rcvstr
        Catch ex As Exception
            val = 0
        End Try
        tbTrigDel.Text = (val * 1000000.0).ToString()
    End Sub

#End Region
#Region "Trigger Output"
    ''' <summary>
    ''' Reply callback for the output-mode query in setTriggerOutput; unknown replies change
    ''' nothing.
    ''' </summary>
    Private Sub triggerOutput(result As ViStatus, rcvstr As String)
        If rcvstr = "NORM" Then rbTrigOutNorm.Checked = True
        If rcvstr = "POIN" Then rbTrigOutPoin.Checked = True
        If rcvstr = "GATE" Then rbTrigOutGate.Checked = True
        If rcvstr = "VAL" Then rbTrigOutVal.Checked = True
    End Sub
    ''' <summary>
    ''' Sends the mode of the checked button, then queries the mode back so the buttons show what
    ''' the device accepted. Each of the four handlers below calls this, and CheckedChanged fires
    ''' both when a button is unchecked and when another is checked, so one user change sends the
    ''' command and query twice. Setting Checked to the value it already has raises no event, so the
    ''' reply does not start a loop.
    ''' </summary>
    Private Sub setTriggerOutput()
        If rbTrigOutNorm.Checked Then apsin_puts("TRIG:OUTP:MODE NORM")
        If rbTrigOutPoin.Checked Then apsin_puts("TRIG:OUTP:MODE POIN")
        If rbTrigOutGate.Checked Then apsin_puts("TRIG:OUTP:MODE GATE")
        If rbTrigOutVal.Checked Then apsin_puts("TRIG:OUTP:MODE VAL")
        apc.AJob(New APQUERY("TRIG:OUTP:MODE?", AddressOf triggerOutput))
    End Sub
    Private Sub rbTrigOutNorm_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigOutNorm.CheckedChanged
        setTriggerOutput()
    End Sub

    Private Sub rbTrigOutPoin_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigOutPoin.CheckedChanged
        setTriggerOutput()
    End Sub

    Private Sub rbTrigOutGate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigOutGate.CheckedChanged
        setTriggerOutput()
    End Sub

    Private Sub rbTrigOutVal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTrigOutVal.CheckedChanged
        setTriggerOutput()
    End Sub
#End Region

#Region "Init"
    Private Sub btnInitImm_Click(sender As System.Object, e As System.EventArgs) Handles btnInitImm.Click
        apsin_puts("INIT")
    End Sub
#End Region


#Region "RF OnOff"
    ''' <summary>
    ''' The Tag keeps the untranslated state text, so it stays the same whatever the display
    ''' language; the Text is translated.
    ''' </summary>
    Private Sub setRFBtnOff(btn As Button)
        btn.Text = LanguageHelper.getStringInCurrentLanguage("RF OFF")
        btn.Tag = "RF OFF"
        btn.BackColor = Color.OrangeRed
    End Sub

    Private Sub setRFBtnOn(btn As Button)
        btn.Text = LanguageHelper.getStringInCurrentLanguage("RF ON")
        btn.Tag = "RF ON"
        btn.BackColor = Color.LawnGreen
    End Sub
#End Region

    ''' <summary>
    ''' Every RF button on every tab is set to the same polled state, and rfbool mirrors it for
    ''' other code to read.
    ''' </summary>
    Private Sub handleRFOnOff(evRFState As Boolean) Handles apsinpoll.evRFOnOff
        If evRFState = False Then setRFBtnOff(btnrfonoff) Else setRFBtnOn(btnrfonoff)
        If evRFState = False Then setRFBtnOff(btnrfonoffb) Else setRFBtnOn(btnrfonoffb)
        If evRFState = False Then setRFBtnOff(btnRFOnOff1) Else setRFBtnOn(btnRFOnOff1)
        If evRFState = False Then setRFBtnOff(btnRFOnOff2) Else setRFBtnOn(btnRFOnOff2)
        If evRFState = False Then setRFBtnOff(btnRFOnOff3) Else setRFBtnOn(btnRFOnOff3)
        If evRFState = False Then setRFBtnOff(btnRFOnOff4) Else setRFBtnOn(btnRFOnOff4)
        If evRFState = False Then setRFBtnOff(btnRFOnOff5) Else setRFBtnOn(btnRFOnOff5)
        If evRFState = False Then setRFBtnOff(btnRFOnOff6) Else setRFBtnOn(btnRFOnOff6)
        If evRFState = False Then setRFBtnOff(btnRFOnOff7) Else setRFBtnOn(btnRFOnOff7)
        If evRFState = False Then setRFBtnOff(btnRFOnOff8) Else setRFBtnOn(btnRFOnOff8)
        If evRFState = False Then setRFBtnOff(btnRFOnOff9) Else setRFBtnOn(btnRFOnOff9)
        If evRFState = False Then setRFBtnOff(btnRFOnOff10) Else setRFBtnOn(btnRFOnOff10)
        If evRFState = False Then setRFBtnOff(btn_dme_rf_state) Else setRFBtnOn(btn_dme_rf_state)

        If evRFState = False Then rfbool = False Else rfbool = True
    End Sub

    ''' <summary>
    ''' The polled channel number is passed on as if it were a successful query reply, so channel
    ''' selection is handled in one place.
    ''' </summary>
    Private Sub handleSourSel(sourSel As Integer) Handles apsinpoll.evSourSel
        setSelectedChannelCallback(ViStatus.VI_SUCCESS, sourSel.ToString())
    End Sub

    ''' <summary>
    ''' When a frequency sweep is reported active, InputsEnabled is cleared and the sweep parameters
    ''' are queried again through queued jobs whose callbacks fill the controls. The inputs are then
    ''' locked. When the sweep stops, the inputs are re-enabled before InputsEnabled is set back to
    ''' True.
    ''' </summary>
    Private Sub handleSweFreq(sweFreqState As Boolean) Handles apsinpoll.evSweFreq
        If sweFreqState Then
            InputsEnabled = False
            apc.AJob(New APQUERY("FREQ:STAR?", AddressOf fstartcb))
            apc.AJob(New APQUERY("FREQ:STOP?", AddressOf fstopcb))
            apc.AJob(New APQUERY("SWE:SPAC?", AddressOf swespaccb))
            apc.AJob(New APQUERY("SWE:DIR?", AddressOf swedircb))
            apc.AJob(New APQUERY("SWE:DWEL?", AddressOf swedwelcb))
            apc.AJob(New APQUERY("SWE:DEL?", AddressOf swedelcb))
            apc.AJob(New APQUERY("SWE:POIN?", AddressOf swepoincb))
            apc.AJob(New APQUERY("SWE:COUN?", AddressOf swecouncb))

            setBtnOn(btnsweep)
            setSLM(SLMEnum.SWE_FREQ)
            disableSweFreqInputs()
        Else
            setBtnOff(btnsweep)
            clearSLM(SLMEnum.SWE_FREQ)
            enableSweFreqInputs()
            InputsEnabled = True
        End If

    End Sub

    Private Sub disableSweFreqInputs()
        apfstartfreq.Enabled = False
        apfstopfreq.Enabled = False
        rblinear.Enabled = False
        rblog.Enabled = False
        FrSwRand.Enabled = False
        FrSwRep.Enabled = False
        FrSwInf.Enabled = False
        FrSwPo.Enabled = False
        FrSwDwTi.Enabled = False
        FrSwOffT.Enabled = False
        cbSweDelAuto_tbFreq.Enabled = False
        rbAlcHold_SweFreq.Enabled = False
        rbAlcOn_SweFreq.Enabled = False
    End Sub

    Private Sub enableSweFreqInputs()
        apfstartfreq.Enabled = True
        apfstopfreq.Enabled = True
        rblinear.Enabled = True
        rblog.Enabled = True
        FrSwRand.Enabled = True
        FrSwRep.Enabled = True
        FrSwInf.Enabled = True
        FrSwPo.Enabled = True
        FrSwDwTi.Enabled = True
        FrSwOffT.Enabled = True
        cbSweDelAuto_tbFreq.Enabled = True
        rbAlcHold_SweFreq.Enabled = True
        rbAlcOn_SweFreq.Enabled = True
    End Sub

    ''' <summary>
    ''' Works like handleSweFreq but queries the power start and stop; the six SWE queries and their
    ''' callbacks are shared with the frequency sweep.
    ''' </summary>
    Private Sub handleSwePow(swePowState As Boolean) Handles apsinpoll.evSwePow
        If swePowState Then
            InputsEnabled = False
            apc.AJob(New APQUERY("POW:STAR?", AddressOf pstartcb))
            apc.AJob(New APQUERY("POW:STOP?", AddressOf pstopcb))
            apc.AJob(New APQUERY("SWE:SPAC?", AddressOf swespaccb))
            apc.AJob(New APQUERY("SWE:DIR?", AddressOf swedircb))
            apc.AJob(New APQUERY("SWE:DWEL?", AddressOf swedwelcb))
            apc.AJob(New APQUERY("SWE:DEL?", AddressOf swedelcb))
            apc.AJob(New APQUERY("SWE:POIN?", AddressOf swepoincb))
            apc.AJob(New APQUERY("SWE:COUN?", AddressOf swecouncb))

            setBtnOn(btnpsweep)
            setSLM(SLMEnum.SWE_POW)
            disableSwePowInputs()
        Else
            setBtnOff(btnpsweep)
            clearSLM(SLMEnum.SWE_POW)
            enableSwePowInputs()
            InputsEnabled = True
        End If
    End Sub

    ''' <summary>
    ''' One polled blanking state drives the checkboxes of all three sweep tabs together.
    ''' </summary>
    Private Sub handleSweBlan(sweBlanState As Boolean) Handles apsinpoll.evSweBlanOnOff
        If sweBlanState Then
            FreqSweepBlanCb.Checked = True
            PowSweepBlanCb.Checked = True
            ListSweepBlanCb.Checked = True
        Else
            FreqSweepBlanCb.Checked = False
            PowSweepBlanCb.Checked = False
            ListSweepBlanCb.Checked = False
        End If
    End Sub


    Private Sub disableSwePowInputs()
        apPowStar.Enabled = False
        apPowStop.Enabled = False
        rbplinear.Enabled = False
        PwSwRep.Enabled = False
        PwSwInf.Enabled = False
        PwSwPo.Enabled = False
        PwSwDwTi.Enabled = False
        PwSwOfTi.Enabled = False
        cbSweDelAuto_tbPow.Enabled = False
        rbAlcOn_SwePow.Enabled = False
        rbAlcHold_SwePow.Enabled = False
    End Sub

    Private Sub enableSwePowInputs()
        apPowStar.Enabled = True
        apPowStop.Enabled = True
        rbplinear.Enabled = True
        PwSwRep.Enabled = True
        PwSwInf.Enabled = True
        PwSwPo.Enabled = True
        PwSwDwTi.Enabled = True
        PwSwOfTi.Enabled = True
        cbSweDelAuto_tbPow.Enabled = True
        rbAlcOn_SwePow.Enabled = True
        rbAlcHold_SwePow.Enabled = True
    End Sub

    ''' <summary>
    ''' The UNLEVELED text is not translated, unlike the modulation warning below.
    ''' </summary>
    Private Sub handleQuesPow(QuesPow As Boolean) Handles apsinpoll.evQuesPow
        If QuesPow Then
            lblQuesPow.Text = "UNLEVELED"
        Else
            lblQuesPow.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The condition is a bit mask tested with And, where any non-zero result counts as True. Bit
    ''' 16 is tested first, so a value such as 48 with both bits set shows the "decrease output"
    ''' advice. A value with neither bit set clears the label.
    ''' </summary>
    Private Sub handleQuesModCond(QuesModCond As Integer) Handles apsinpoll.evQuesModCond
        If (QuesModCond And 16) Then
            lblQuesModAm.Text = LanguageHelper.getStringInCurrentLanguage("AM MODULATION") + _
                Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("DEPTH TOO HIGH") + _
                Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("Decrease depth or") + _
                Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("decrease output") + _
                Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("power")
        ElseIf (QuesModCond And 32) Then
            lblQuesModAm.Text = LanguageHelper.getStringInCurrentLanguage("AM MODULATION") + _
                Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("DEPTH TOO HIGH") + _
                Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("Decrease depth or") + _
                Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("increase output") + _
                Environment.NewLine + LanguageHelper.getStringInCurrentLanguage("power")
        Else
            lblQuesModAm.Text = ""
        End If
    End Sub

End Class
