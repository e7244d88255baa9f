' Handles the form's instrument-control events: a synchronised sweep, self-test, reference lock
' check, port settings, FCP arming, and VOR and ILS glide-slope identifiers. Commands go out as
' SCPI-style strings, either queued as APWRITE and APQUERY jobs on apc or sent through apsin_puts.
' Query replies come back through the callbacks here, which update the UI. The sync sweep start
' callback saves the continuous-trigger state into mySyncSweepData. stopSyncSweepCallback restores
' it later, and both paths end in an *OPC? query whose reply flips SweepRunning. The three FCP
' armed flags are shared by the button handler and the query callbacks, and
' set_fcp_armed_ui_status redraws from them each time.
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports ElbeNo.APSINcomm.ViStatus
Imports ElbeNo.APSINcomm.SERIALPORT_SPEED
Imports System.Threading
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Security.Permissions
Imports System.Text
Imports ElbeNo.LanguageHelper

Partial Public Class ElbeNo
    Inherits Form

    ''' <summary>
    ''' Queues every write needed to configure the sweep from mySyncSweepData, without starting it.
    ''' Timing, point count, blanking and repetitions are shared by all channels and are written for
    ''' each channel whose SWEEP_CHANNEL flag is set. Frequency and power limits and list direction
    ''' come from each channel's own entry.
    ''' </summary>
    Private Sub ApplySyncSweepSettings()
        ' cc is the 1-based channel number in the SOURn prefix, so array index 0 becomes SOUR1. It
        ' is reassigned before each use, so its initial value is never sent.
        Dim cc = 1
        With mySyncSweepData
            If .FuncOutValid Then
                apc.AJob(New APWRITE("TRIG:OUTP:MODE VAL", Nothing, ReplaceID.NONE))
                ' A ValidOut of 0 selects ALL sources. Any other value is sent as a source number,
                ' e.g. 2 gives "TRIG:OUTP:VAL:SOUR 2".
                If .ValidOut = 0 Then
                    apc.AJob(New APWRITE("TRIG:OUTP:VAL:SOUR ALL", Nothing, ReplaceID.NONE))
                Else
                    apc.AJob(New APWRITE("TRIG:OUTP:VAL:SOUR " + ToStr(.ValidOut), Nothing, ReplaceID.NONE))
                End If
                apc.AJob(New APWRITE("LFO:STAT ON", Nothing, ReplaceID.NONE))
            End If

            For ss As Integer = 0 To nChannels - 1
                If .Channels(ss).SWEEP_CHANNEL Then
                    cc = ss + 1

                    apc.AJob(New APWRITE("OUTP" + cc.ToString + " ON", Nothing, ReplaceID.NONE))
                    ' Timing values get an MS suffix. For example, channel index 1 with OnTimeMs
                    ' 10 sends "SOUR2:SWE:DWEL 10MS".
                    apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:DWEL " + .OnTimeMs.ToString + "MS", Nothing, ReplaceID.NONE))
                    apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:DEL " + .OffTimeMs.ToString + "MS", Nothing, ReplaceID.NONE))
                    apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:POIN " + .Points.ToString, Nothing, ReplaceID.NONE))

                    If .TriggerBlanking Then
                        apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:BLAN 1", Nothing, ReplaceID.NONE))
                    Else
                        apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:BLAN 0", Nothing, ReplaceID.NONE))
                    End If

                    ' NONE maps to OFF and INDIVIDUAL maps to THIS. Any other RF_BLANKING value
                    ' falls through to ALL.
                    Select Case .RfBlanking
                        Case RF_BLANKING.NONE
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:BLAN:INV OFF", Nothing, ReplaceID.NONE))
                        Case RF_BLANKING.INDIVIDUAL
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:BLAN:INV THIS", Nothing, ReplaceID.NONE))
                        Case Else
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:BLAN:INV ALL", Nothing, ReplaceID.NONE))
                    End Select

                    ' Sweep Mode
                    If .SweepMode = SWEEP_MODE.LIST Then
                        ' List sweeps use the LIST:COUN repetition command, while frequency and
                        ' power sweeps use SWE:COUN in the Else branch.
                        If .InfiniteRepetitions Then
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":LIST:COUN INF", Nothing, ReplaceID.NONE))
                        Else
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":LIST:COUN " + .Repetitions.ToString, Nothing, ReplaceID.NONE))
                        End If
                        With .Channels(ss)
                            Select Case .LIST_SWEEP_INDEXING
                                Case SWEEP_INDEXING.UP
                                    apc.AJob(New APWRITE("SOUR" + cc.ToString + ":LIST:DIR UP", Nothing, ReplaceID.NONE))
                                Case SWEEP_INDEXING.DOWN
                                    apc.AJob(New APWRITE("SOUR" + cc.ToString + ":LIST:DIR DOWN", Nothing, ReplaceID.NONE))
                                Case Else
                                    apc.AJob(New APWRITE("SOUR" + cc.ToString + ":LIST:DIR RAND", Nothing, ReplaceID.NONE))
                            End Select

                            ' When both list flags are set, the two mode commands are joined with
                            ' ";:" into one string so they travel as one write. If neither flag is
                            ' set, no mode command is sent and the channel keeps its current mode.
                            If .LIST_SWEEP_FREQ And .LIST_SWEEP_POW Then
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":FREQ:MODE LIST;:SOUR" + cc.ToString + ":POW:MODE LIST", Nothing, ReplaceID.NONE))
                            ElseIf .LIST_SWEEP_FREQ Then
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":FREQ:MODE LIST", Nothing, ReplaceID.NONE))
                            ElseIf .LIST_SWEEP_POW Then
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":POW:MODE LIST", Nothing, ReplaceID.NONE))
                            End If
                        End With
                    Else
                        If .InfiniteRepetitions Then
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:COUN INF", Nothing, ReplaceID.NONE))
                        Else
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:COUN " + .Repetitions.ToString, Nothing, ReplaceID.NONE))
                        End If

                        ' Only the frequency sweep has a choice of linear or logarithmic spacing
                        ' and random or upward direction.
                        If .SweepMode = SWEEP_MODE.FREQ Then
                            If .SweepModeLin Then
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:SPAC LIN", Nothing, ReplaceID.NONE))
                            Else
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:SPAC LOG", Nothing, ReplaceID.NONE))
                            End If

                            If .SweepRandom Then
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:DIR RAND", Nothing, ReplaceID.NONE))
                            Else
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:DIR UP", Nothing, ReplaceID.NONE))
                            End If

                            With .Channels(ss)
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":FREQ:STAR " + .START_FREQ.ToString, Nothing, ReplaceID.NONE))
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":FREQ:STOP " + .STOP_FREQ.ToString, Nothing, ReplaceID.NONE))
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":FREQ:MODE SWE", Nothing, ReplaceID.NONE))
                            End With
                        ' A power sweep is always sent as linear and upward. Any SweepMode other
                        ' than LIST, FREQ or POW gets only the shared settings and the count.
                        ElseIf .SweepMode = SWEEP_MODE.POW Then
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:SPAC LIN", Nothing, ReplaceID.NONE))
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":SWE:DIR UP", Nothing, ReplaceID.NONE))
                            With .Channels(ss)
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":POW:STAR " + .START_POW.ToString, Nothing, ReplaceID.NONE))
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":POW:STOP " + .STOP_POW.ToString, Nothing, ReplaceID.NONE))
                                apc.AJob(New APWRITE("SOUR" + cc.ToString + ":POW:MODE SWE", Nothing, ReplaceID.NONE))
                            End With
                        End If
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Runs when the query queued before a sweep start replies. A reply that parses to 1 records
    ''' continuous triggering as on, and stopSyncSweepCallback uses that record to restore it. The
    ''' sweep is then reconfigured and started, with *OPC? reporting back to startStopSweepCallback.
    ''' </summary>
    Private Sub startSyncSweepCallback(ByVal status As ViStatus, ByVal rcvstr As String)
        Dim initContState As Integer
        Try
            If StrToI32(rcvstr) = 1 Then
                ' initContState is an Integer, so True is stored as -1 and False as 0. CBool below
                ' turns any nonzero value back into True.
                initContState = True
            Else
                initContState = False
            End If

        Catch ex As Exception

        End Try

        Try
            mySyncSweepData.InitContOn = CBool(initContState)
        Catch ex As Exception

        End Try


        ' Continuous triggering is turned off and any running sweep is aborted before the settings
        ' are written. The single INIT then runs the sweep with the new configuration.
        apc.AJob(New APWRITE("INIT:CONT OFF", Nothing, ReplaceID.NONE))
        apc.AJob(New APWRITE("ABOR", Nothing, ReplaceID.NONE))
        ApplySyncSweepSettings()

        apc.AJob(New APWRITE("INIT", Nothing, ReplaceID.NONE))
        ' The *OPC? reply arrives only after all the queued writes, and it drives the button
        ' toggle in startStopSweepCallback.
        apc.AJob(New APQUERY("*OPC?", AddressOf startStopSweepCallback))
    End Sub

    ''' <summary>
    ''' Returns every sweep channel to fixed frequency and/or power, matching the mode used at
    ''' start. It then undoes the global changes made by the start path.
    ''' </summary>
    Private Sub stopSyncSweepCallback()
        Dim cc = 1

        With mySyncSweepData
            For ss As Integer = 0 To nChannels - 1
                If .Channels(ss).SWEEP_CHANNEL Then
                    cc = ss + 1
                    If .SweepMode = SWEEP_MODE.FREQ Then
                        apc.AJob(New APWRITE("SOUR" + cc.ToString + ":FREQ:MODE FIX", Nothing, ReplaceID.NONE))
                    ElseIf .SweepMode = SWEEP_MODE.POW Then
                        apc.AJob(New APWRITE("SOUR" + cc.ToString + ":POW:MODE FIX", Nothing, ReplaceID.NONE))
                    ElseIf .SweepMode = SWEEP_MODE.LIST Then
                        ' This mirrors the list flags in ApplySyncSweepSettings, so only the axes
                        ' that were switched to LIST are set back to FIX.
                        If .Channels(ss).LIST_SWEEP_POW And .Channels(ss).LIST_SWEEP_FREQ Then
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":POW:MODE FIX;:SOUR" + cc.ToString + ":FREQ:MODE FIX", Nothing, ReplaceID.NONE))
                        ElseIf .Channels(ss).LIST_SWEEP_POW Then
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":POW:MODE FIX", Nothing, ReplaceID.NONE))
                        ElseIf .Channels(ss).LIST_SWEEP_FREQ Then
                            apc.AJob(New APWRITE("SOUR" + cc.ToString + ":FREQ:MODE FIX", Nothing, ReplaceID.NONE))
                        End If


                    End If
                End If
            Next

            ' Continuous triggering is re-enabled only if startSyncSweepCallback recorded it as on
            ' before the sweep.
            If .InitContOn Then
                apc.AJob(New APWRITE("INIT:CONT ON", Nothing, ReplaceID.NONE))
            End If

            ' The LFO is switched off only when FuncOutValid is set, since ApplySyncSweepSettings
            ' only turned it on in that case.
            If .FuncOutValid Then
                apc.AJob(New APWRITE("LFO:STAT OFF", Nothing, ReplaceID.NONE))
            End If

        End With

        apc.AJob(New APQUERY("*OPC?", AddressOf startStopSweepCallback))
    End Sub

    ''' <summary>
    ''' Shared completion handler for start and stop. The button style is chosen from SweepRunning
    ''' before it is flipped. If the sweep was running, the button goes to the off style and the
    ''' flag becomes False; otherwise it goes on and the flag becomes True.
    ''' </summary>
    Private Sub startStopSweepCallback(ByVal status As ViStatus, ByVal rcvstr As String)
        If mySyncSweepData.SweepRunning Then
            setBtnOff(btnStartSyncSweep)
        Else
            setBtnOn(btnStartSyncSweep)
        End If

        mySyncSweepData.SweepRunning = Not mySyncSweepData.SweepRunning

        ' The button is enabled here in either case, after the instrument has answered *OPC?.
        btnStartSyncSweep.Enabled = True
    End Sub

    Private Sub CWTriggerApplyFreqBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CWTriggerApplyFreqBtn.Click
        ' The formatted value is kept in the Freq field and also sent. ReplaceID.FREQ is passed to
        ' apsin_puts along with the command.
        Freq = ToStr(Apfreq1.GetVal())
        apsin_puts("FREQ " + Freq, ReplaceID.FREQ)
    End Sub

    Private Sub tsmiSelftest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSelftest.Click
        If Not apc.connected() Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("No device connected."), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Connection Error"))
            Return
        End If
        ' The self-test timeout of 300000 is added to the default timeout. It is queued before
        ' *TST? so that the long query runs under it, and the busy window is given the same span.
        Dim ts = 300000
        apc.AJob(New APSETTMO(Int(ts) + APSINConst.DEFAULT_TMO, Nothing))
        apc.AJob(New APQUERY("*TST?", AddressOf selftestCallback))
        busyWin.Show(LanguageHelper.getStringInCurrentLanguage("Running Diagnostic Self Test..."), apc, ts)
    End Sub

    ''' <summary>
    ''' Runs when *TST? replies. A result of 0 shows the pass dialog, and any other value shows the
    ''' fail dialog. Either way, the user is then asked where to save the report, and the timeout is
    ''' set back to the default.
    ''' </summary>
    Private Sub selftestCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        busyWin.Hide()
        Dim selftestrec = StrToI32(rcvStr)
        apc.AJob(New APSETTMO(APSINConst.DEFAULT_TMO, Nothing))
        ' If the save dialog is cancelled, this relative file name is kept, so the report is still
        ' fetched and written under this name.
        Dim saveFileName = "selftest_report.txt"
        Dim filedialog As New SaveFileDialog()
        filedialog.Filter = "Text File|*.txt|Comma Separated Values|*.csv"
        Dim imgdialog As New ImageMsgBox()
        If selftestrec = 0 Then
            Dim greentickbm = My.Resources.GreenTick
            greentickbm.MakeTransparent()

            imgdialog.Show(greentickbm, "Self-Test Results", LanguageHelper.getStringInCurrentLanguage("Self-Test ran successfully, with result pass") + vbNewLine + vbNewLine + LanguageHelper.getStringInCurrentLanguage("Click 'OK' to choose a location to save the report file"), 66, 75)

            filedialog.Title = LanguageHelper.getStringInCurrentLanguage("Save Diagnostic Self Test Report File")

        Else
            Dim redCrossbm = My.Resources.RedCross
            redCrossbm.MakeTransparent()

            imgdialog.Show(redCrossbm, "Self-Test Results", LanguageHelper.getStringInCurrentLanguage("Self-Test ran successfully, with result fail") + vbNewLine + vbNewLine + LanguageHelper.getStringInCurrentLanguage("Click 'OK' to choose a location to save the report file"), 66, 75)
            filedialog.Title = LanguageHelper.getStringInCurrentLanguage("Save Diagnostic Self Test Report File")
        End If
        If filedialog.ShowDialog() = DialogResult.OK Then
            saveFileName = filedialog.FileName
        End If
        ' APREADBD is given the query and the target file name, and the report reply goes to
        ' saveFileName.
        apc.AJob(New APREADBD("DIAG:TEST:REP?", Nothing, saveFileName))
    End Sub

    ''' <summary>
    ''' Handles two buttons. The status is reset to Not Locked before the test, so a stale locked
    ''' indication is never left showing. The timeout is raised by 2000 on top of the default, and
    ''' the busy window shows for the same 2000.
    ''' </summary>
    Private Sub pbRefLockCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefLockCheck.Click, btnRefLockCheck2.Click
        Dim tms = 2000
        ext_ref_locked_status.Image = My.Resources.Delete
        ext_ref_locked_status_text.Text = LanguageHelper.getStringInCurrentLanguage("Not Locked")

        ' Set external reference frequency (best practice) and instruct APSIN to perform reference lock test
        apsin_puts("ROSC:EXT:FREQ " + ToStr(apfref1.GetVal() * 1000000.0))
        apc.AJob(New APWRITE("SOUR:ROSC:LOCK:TEST", Nothing, ReplaceID.NONE))

        apc.AJob(New APSETTMO(Int(tms) + APSINConst.DEFAULT_TMO, Nothing))
        busyWin.Show(LanguageHelper.getStringInCurrentLanguage("Checking if reference is locked..."), apc, tms)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this radio becomes checked and when it becomes unchecked, so
    ''' both branches are needed to send ON or OFF.
    ''' </summary>
    Private Sub rbPulmOutpBlankingOn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbPulmOutpBlankingOn.CheckedChanged
        If rbPulmOutpBlankingOn.Checked Then
            apsin_puts("OUTP:BLAN ON")
        Else
            apsin_puts("OUTP:BLAN OFF")
        End If
    End Sub

    ''' <summary>
    ''' Toggles the menu item's own check mark. The port group box is shown only while it is
    ''' checked, and the box is pre-filled with the configured default port. Unchecking clears the
    ''' text and hides the box.
    ''' </summary>
    Private Sub SpecifyConnectionPortToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SpecifyConnectionPortToolStripMenuItem.Click
        Dim mnui = CType(sender, ToolStripMenuItem)
        mnui.Checked = Not mnui.Checked
        tbPort.Text = ""
        gbPort.Visible = mnui.Checked
        If mnui.Checked Then tbPort.Text = port_settings.get_default_port.ToString
    End Sub

    Private Sub ChangeDefaultPortToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangeDefaultPortToolStripMenuItem.Click
        ' A new settings window is created only when the current one is hidden, so at most one
        ' visible instance exists. This needs port_settings_window to be non-null before the first
        ' click.
        If port_settings_window.Visible = False Then
            port_settings_window = New PortSettingsWindow(port_settings, my_application_path)
            port_settings_window.Show()
        End If
    End Sub

    Private Sub rbFreqMode_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbFreqMode.CheckedChanged
        ' The list editor button is usable only in list mode. rbTableMode_CheckedChanged below
        ' enables it again when the list radio changes.
        btnFCPModifyList.Enabled = False
    End Sub

    Private Sub rbTableMode_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbListMode.CheckedChanged
        btnFCPModifyList.Enabled = True
    End Sub

    Private Sub tbFCP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbFCP.Click

    End Sub

    Private Sub btnModifyList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFCPModifyList.Click
        ' A fresh editor is bound to the channel selected at the moment it opens. A visible editor
        ' is left as it is.
        If fcp_list_editor.Visible = False Then
            fcp_list_editor = New fcpListEditor(apc, selectedChannel)
            fcp_list_editor.Show()
        End If
    End Sub

    Private Sub btnSendList_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Sending a list is refused while the editor is open. The IsNot Nothing test lets this run
        ' before any editor has been created.
        If fcp_list_editor IsNot Nothing AndAlso fcp_list_editor.Visible Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Please close List Editor first!"))
            Return
        End If
        ListSend()
    End Sub

    Private Sub rb8BitMode_CheckedChanged(sender As Object, e As EventArgs) Handles rb8BitMode.CheckedChanged
        apsin_puts("FCP:MODE 8")
    End Sub

    Private Sub rb16BitMode_CheckedChanged(sender As Object, e As EventArgs) Handles rb16BitMode.CheckedChanged
        apsin_puts("FCP:MODE 16")
    End Sub

    ''' <summary>
    ''' Enables or disables, as one group, the tabs whose functions conflict with an armed FCP mode.
    ''' False disables them and True restores them.
    ''' </summary>
    Private Sub set_ui_state_conflicting_with_FCO(state As Boolean)
        If state = False Then
            tbReference.Enabled = False
            tbsweep.Enabled = False
            tbTrigger.Enabled = False
            tbMod.Enabled = False
            tbCW.Enabled = False
            tbCW2.Enabled = False
            tbLFO.Enabled = False
        Else
            tbReference.Enabled = True
            tbsweep.Enabled = True
            tbTrigger.Enabled = True
            tbMod.Enabled = True
            tbCW.Enabled = True
            tbCW2.Enabled = True
            tbLFO.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Redraws the FCP controls from the three armed flags, in priority order: list, then frequency
    ''' and amplitude, then frequency alone, then amplitude alone, and otherwise disabled. While any
    ''' mode is armed, the mode and bit-width groups and the conflicting tabs are locked. The radios
    ''' and check boxes are set to show the armed mode.
    ''' </summary>
    Private Sub set_fcp_armed_ui_status()
        If is_fcp_list_mode_armed Then
            btnFCPEnable.Text = LanguageHelper.getStringInCurrentLanguage("FCP List Mode Enabled")
            btnFCPEnable.BackColor = Color.LawnGreen
            rbListMode.Checked = True
            gbFCPControlMode.Enabled = False
            gbFCPBitMode.Enabled = False
            set_ui_state_conflicting_with_FCO(False)
        ElseIf is_fcp_freq_mode_armed And is_fcp_ampl_mode_armed Then
            btnFCPEnable.Text = LanguageHelper.getStringInCurrentLanguage("FCP Freq/Ampl Mode Enabled")
            btnFCPEnable.BackColor = Color.LawnGreen
            rbFreqMode.Checked = True
            cbFCPSetAmp.Checked = True
            cbFCPSetFreq.Checked = True
            gbFCPControlMode.Enabled = False
            gbFCPBitMode.Enabled = False
            set_ui_state_conflicting_with_FCO(False)
        ElseIf is_fcp_freq_mode_armed Then
            btnFCPEnable.Text = LanguageHelper.getStringInCurrentLanguage("FCP Frequency Mode Enabled")
            btnFCPEnable.BackColor = Color.LawnGreen
            rbFreqMode.Checked = True
            cbFCPSetFreq.Checked = True
            cbFCPSetAmp.Checked = False
            gbFCPControlMode.Enabled = False
            gbFCPBitMode.Enabled = False
            set_ui_state_conflicting_with_FCO(False)
        ElseIf is_fcp_ampl_mode_armed Then
            btnFCPEnable.Text = LanguageHelper.getStringInCurrentLanguage("FCP Amplitude Mode Enabled")
            btnFCPEnable.BackColor = Color.LawnGreen
            rbFreqMode.Checked = True
            cbFCPSetAmp.Checked = True
            cbFCPSetFreq.Checked = False
            gbFCPControlMode.Enabled = False
            gbFCPBitMode.Enabled = False
            set_ui_state_conflicting_with_FCO(False)
        Else
            btnFCPEnable.Text = LanguageHelper.getStringInCurrentLanguage("FCP Disabled")
            btnFCPEnable.BackColor = Color.OrangeRed
            set_ui_state_conflicting_with_FCO(True)
            gbFCPControlMode.Enabled = True
            gbFCPBitMode.Enabled = True
        End If

        ' The list editor is hidden on every redraw, so fcp_list_editor must already exist when
        ' this runs.
        fcp_list_editor.Hide()
    End Sub

    ' Callbacks for disabling certain UI functions if a FCP algorithm is armed.
    Private Sub fcp_freq_mode_query_callback(result As ViStatus, rcvStr As String)
        ' A reply of 1 marks the mode armed, and any other reply marks it disarmed. Each of the
        ' three callbacks redraws the whole panel, so the panel matches all three flags once the
        ' last reply has arrived.
        If StrToI32(rcvStr) = 1 Then
            is_fcp_freq_mode_armed = True
        Else
            is_fcp_freq_mode_armed = False
        End If
        set_fcp_armed_ui_status()
    End Sub

    Private Sub fcp_ampl_mode_query_callback(result As ViStatus, rcvStr As String)
        If StrToI32(rcvStr) = 1 Then
            is_fcp_ampl_mode_armed = True
        Else
            is_fcp_ampl_mode_armed = False
        End If
        set_fcp_armed_ui_status()
    End Sub

    Private Sub fcp_list_mode_query_callback(result As ViStatus, rcvStr As String)
        If StrToI32(rcvStr) = 1 Then
            is_fcp_list_mode_armed = True
        Else
            is_fcp_list_mode_armed = False
        End If
        set_fcp_armed_ui_status()
    End Sub

    ''' <summary>
    ''' Acts as a toggle. If any mode is armed, all FCP control modes and the channel output are
    ''' switched off and every flag is cleared. Otherwise, the output is switched on, the bit width
    ''' is sent, and the mode chosen in the UI is armed.
    ''' </summary>
    Private Sub btnFCPSubmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFCPEnable.Click
        If is_fcp_list_mode_armed Or is_fcp_freq_mode_armed Or is_fcp_ampl_mode_armed Then
            apsin_puts("SOUR" + selectedChannel.ToString + ":FCP:CONT:LIST OFF")
            apsin_puts("SOUR" + selectedChannel.ToString + ":FCP:CONT:FREQ OFF")
            apsin_puts("SOUR" + selectedChannel.ToString + ":FCP:CONT:AMPL OFF")
            ' The combined FREQ/AMPL OFF is sent after the separate OFF commands, so both axes are
            ' covered by either form.
            apsin_puts("SOUR" + selectedChannel.ToString + ":FCP:CONT:FREQ OFF;AMPL OFF")
            apsin_puts("SOUR" + selectedChannel.ToString + ":OUTP OFF")
            is_fcp_freq_mode_armed = False
            is_fcp_ampl_mode_armed = False
            is_fcp_list_mode_armed = False
        Else
            apsin_puts("SOUR" + selectedChannel.ToString + ":OUTP ON")
            ' The bit width is written before the control mode is armed.
            If rb8BitMode.Checked Then
                apsin_puts("FCP:MODE 8")
            ElseIf rb16BitMode.Checked Then
                apsin_puts("FCP:MODE 16")
            End If
            ' In frequency mode with neither check box ticked, no mode command is sent and no flag
            ' is set. The redraw then shows FCP as disabled, even though the output was switched
            ' on above.
            If rbFreqMode.Checked Then
                If cbFCPSetFreq.Checked And cbFCPSetAmp.Checked Then
                    apsin_puts("SOUR" + selectedChannel.ToString + ":FCP:CONT:FREQ ON;AMPL ON")
                    is_fcp_freq_mode_armed = True
                    is_fcp_ampl_mode_armed = True
                ElseIf cbFCPSetFreq.Checked Then
                    apsin_puts("SOUR" + selectedChannel.ToString + ":FCP:CONT:FREQ ON")
                    is_fcp_freq_mode_armed = True
                ElseIf cbFCPSetAmp.Checked Then
                    apsin_puts("SOUR" + selectedChannel.ToString + ":FCP:CONT:AMPL ON")
                    is_fcp_ampl_mode_armed = True
                End If
            ElseIf rbListMode.Checked Then
                apsin_puts("SOUR" + selectedChannel.ToString + ":FCP:CONT:LIST ON")
                is_fcp_list_mode_armed = True
            End If

        End If

        set_fcp_armed_ui_status()
    End Sub


    ''' <summary>
    ''' Redraws the FCP panel, which also hides the list editor.
    ''' </summary>
    Private Sub fcp_list_complete()
        set_fcp_armed_ui_status()
    End Sub

    Private Sub btnRFOn_Click(ByVal sender As Object, ByVal e As EventArgs)
        rfonoff()
    End Sub

    ''' <summary>
    ''' Turns the VOR identifier on for the selected channel and enables editing of the ID and its
    ''' repetition mode.
    ''' </summary>
    Private Sub rb_vor_id_on_CheckedChanged(sender As Object, e As EventArgs) Handles rb_vor_id_on.CheckedChanged
        apsin_puts("SOUR" + selectedChannel.ToString + ":VOR:IDEN:STAT ON")
        id_string.Enabled = True
        gb_vor_rep_mode.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns the VOR identifier off and locks the ID text and repetition mode controls.
    ''' </summary>
    Private Sub rb_vor_id_off_CheckedChanged(sender As Object, e As EventArgs) Handles rb_vor_id_off.CheckedChanged
        apsin_puts("SOUR" + selectedChannel.ToString + ":VOR:IDEN:STAT OFF")
        id_string.Enabled = False
        gb_vor_rep_mode.Enabled = False
    End Sub

    Private Sub rb_vor_mode_periodic_CheckedChanged(sender As Object, e As EventArgs) Handles rb_vor_mode_periodic.CheckedChanged
        apsin_puts("SOUR" + selectedChannel.ToString + ":VOR:IDEN:MODE PER")
    End Sub

    Private Sub rb_vor_mode_continuous_CheckedChanged(sender As Object, e As EventArgs) Handles rb_vor_mode_continuous.CheckedChanged
        apsin_puts("SOUR" + selectedChannel.ToString + ":VOR:IDEN:MODE CONT")
    End Sub

    ''' <summary>
    ''' Only a successful query updates the UI. A reply of 1 selects the on radio, and anything else
    ''' selects off. Changing Checked here raises the CheckedChanged handlers above, which send the
    ''' matching STAT command.
    ''' </summary>
    Private Sub vor_id_enabled_query_callback(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = ViStatus.VI_SUCCESS Then
            If StrToI32(rcvStr) = 1 Then
                rb_vor_id_on.Checked = True
                id_string.Enabled = True
                gb_vor_rep_mode.Enabled = True
            Else
                rb_vor_id_off.Checked = True
                id_string.Enabled = False
                gb_vor_rep_mode.Enabled = False
            End If
        End If
    End Sub

    Private Sub vor_mode_query_callback(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = ViStatus.VI_SUCCESS Then
            ' Only exact matches of PER or CONT change the radios. Any other reply leaves the
            ' current selection.
            If rcvStr = "PER" Then
                rb_vor_mode_periodic.Checked = True
            ElseIf rcvStr = "CONT" Then
                rb_vor_mode_continuous.Checked = True
            End If
        End If
    End Sub

    Private Sub vor_id_string_query_callback(ByVal result As ViStatus, ByVal rcvStr As String)
        ' The reply is copied into the box without checking the status.
        id_string.Text = rcvStr
    End Sub

    Private Sub btn_vor_id_send_Click(sender As Object, e As EventArgs) Handles btn_vor_id_send.Click
        ' The regular expression accepts only one or more uppercase letters and digits, so
        ' lowercase, spaces and the empty string are rejected as not alphanumeric. The length
        ' check then requires exactly 4 characters: "AB12" is sent, while "ABC" gets the length
        ' message.
        If System.Text.RegularExpressions.Regex.IsMatch(id_string.Text, "^[A-Z0-9]+$") Then
            If id_string.Text.Length = 4 Then
                apsin_puts("SOUR" + selectedChannel.ToString + ":VOR:IDEN " + id_string.Text)
                MsgBox(LanguageHelper.getStringInCurrentLanguage("VOR ID updated."))
            Else
                MsgBox(LanguageHelper.getStringInCurrentLanguage("VOR ID must contain 4 characters"))
            End If
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("VOR ID must be alphanumeric"))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the VOR handlers, applied to the ILS glide-slope identifier of the selected
    ''' channel.
    ''' </summary>
    Private Sub rb_ils_id_on_CheckedChanged(sender As Object, e As EventArgs) Handles rb_ils_id_on.CheckedChanged
        apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:GS:IDEN:STAT ON")
        tb_ils_id_string.Enabled = True
        gb_ils_rep_mode.Enabled = True
    End Sub

    Private Sub rb_ils_id_off_CheckedChanged(sender As Object, e As EventArgs) Handles rb_ils_id_off.CheckedChanged
        apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:GS:IDEN:STAT OFF")
        tb_ils_id_string.Enabled = False
        gb_ils_rep_mode.Enabled = False
    End Sub

    Private Sub rb_ils_rep_mode_periodic_CheckedChanged(sender As Object, e As EventArgs) Handles rb_ils_rep_mode_periodic.CheckedChanged
        apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:GS:IDEN:MODE PER")
    End Sub

    Private Sub rb_ils_rep_mode_continuous_CheckedChanged(sender As Object, e As EventArgs) Handles rb_ils_rep_mode_continuous.CheckedChanged
        apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:GS:IDEN:MODE CONT")
    End Sub

    ''' <summary>
    ''' A successful reply of 1 selects on and enables the ID controls, and anything else selects
    ''' off. Failed queries leave the UI unchanged.
    ''' </summary>
    Private Sub ils_id_enabled_query_callback(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = ViStatus.VI_SUCCESS Then
            If StrToI32(rcvStr) = 1 Then
                rb_ils_id_on.Checked = True
                tb_ils_id_string.Enabled = True
                gb_ils_rep_mode.Enabled = True
            Else
                rb_ils_id_off.Checked = True
                tb_ils_id_string.Enabled = False
                gb_ils_rep_mode.Enabled = False
            End If
        End If
    End Sub

    Private Sub ils_mode_query_callback(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = ViStatus.VI_SUCCESS Then
            ' Exact PER or CONT replies select the matching radio, and other replies are ignored.
            If rcvStr = "PER" Then
                rb_ils_rep_mode_periodic.Checked = True
            ElseIf rcvStr = "CONT" Then
                rb_ils_rep_mode_continuous.Checked = True
            End If
        End If
    End Sub

    Private Sub ils_id_string_query_callback(ByVal result As ViStatus, ByVal rcvStr As String)
        ' The glide-slope ID reply is shown without checking the status.
        tb_ils_id_string.Text = rcvStr
    End Sub

    Private Sub btn_ils_id_send_Click(sender As Object, e As EventArgs) Handles btn_ils_id_send.Click
        ' Same validation as the VOR ID: uppercase letters and digits only, exactly 4 characters,
        ' checked in that order.
        If System.Text.RegularExpressions.Regex.IsMatch(tb_ils_id_string.Text, "^[A-Z0-9]+$") Then
            If tb_ils_id_string.Text.Length = 4 Then
                apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:GS:IDEN " + tb_ils_id_string.Text)
                MsgBox(LanguageHelper.getStringInCurrentLanguage("ILS GS ID updated."))
            Else
                MsgBox(LanguageHelper.getStringInCurrentLanguage("ILS GS ID must contain 4 characters"))
            End If
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("ILS GS ID must be alphanumeric"))
        End If
    End Sub

End Class
