' Gates the form's controls when instrument features conflict and moves tables and commands
' between the form and the connected instrument. The conflict* methods switch groups of controls
' on or off and record each active conflict as a string tag in conflictsList; isAPGEN, noIlsVor
' and apsyn can force some groups off whatever status is passed. Device traffic is queued through
' apc.AJob as query, write or file-transfer jobs whose callbacks run the outcome handling. The
' table transfers share one sequence: confirm the file is not held open, suspend apsinpoll, show
' sweepwin with a Progress object, then let the callback close the window and resume polling.
' apsin_puts is the single write path for commands; it honours ForceQuiet and remembers the last
' command in DebugLastPuts so handleConnError can include it in its message.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True disables the modulation button and every internal pulse panel and records "PULSE INT";
    ''' False re-enables the button and removes the tag, but only restores the panels when internal
    ''' pulse is selected.
    ''' </summary>
    Private Sub conflictPulseInt(status As Boolean)
        If status Then
            btnmod.Enabled = False
            PulmPerPanel.Enabled = False
            PulmWidPanel.Enabled = False
            PulseSelectorBox.Enabled = False
            PulmTrainPanel.Enabled = False
            conflictsList.Add("PULSE INT")
        Else
            btnmod.Enabled = True
            ' With external pulse chosen, the internal panels keep whatever Enabled state they
            ' already had, so after a True call they stay disabled.
            If Not rbPulmExt.Checked Then

                ' rbPSelectNorm picks the panel: normal mode enables the period panel, the other
                ' mode enables the train panel, and exactly one of the two is enabled.
                If rbPSelectNorm.Checked Then
                    PulmPerPanel.Enabled = True
                    PulmTrainPanel.Enabled = False
                Else
                    PulmPerPanel.Enabled = False
                    PulmTrainPanel.Enabled = True
                End If
                PulmWidPanel.Enabled = True
                PulseSelectorBox.Enabled = True
            End If
            conflictsList.Remove("PULSE INT")
        End If

    End Sub

    ''' <summary>
    ''' Mirror of conflictPulseInt for external pulse: the external group, its polarity box and the
    ''' modulation button follow Not status, and "PULSE EXT" is added or removed.
    ''' </summary>
    Private Sub conflictPulseExt(status As Boolean)
        If status Then
            btnmod.Enabled = False
            gbextpulse.Enabled = False
            cbPulmPolExt.Enabled = False
            conflictsList.Add("PULSE EXT")
        Else
            btnmod.Enabled = True
            gbextpulse.Enabled = True
            cbPulmPolExt.Enabled = True
            conflictsList.Remove("PULSE EXT")
        End If
    End Sub

    ''' <summary>
    ''' Acts only when status is False and isAPGEN is False; then it enables all chirp controls and
    ''' removes "CHIRP". A True status, or isAPGEN set, leaves the controls and conflictsList as
    ''' they are.
    ''' </summary>
    Private Sub conflictChirp(status As Boolean)
        If (status = False) And (isAPGEN = False) Then
            chirpDirBOx.Enabled = True
            chirpPanelSpan.Enabled = True
            chirpPanelTime.Enabled = True
            chirPanelFreq.Enabled = True
            chirPanelCount.Enabled = True
            btnChirpStart.Enabled = True
            conflictsList.Remove("CHIRP")
        End If
    End Sub

    Private Sub conflictFMInt(status As Boolean)
        ' isAPGEN forces the disabled branch, so on that device "FM INT" is added even when status
        ' is False.
        If (status = True) Or (isAPGEN = True) Then
            gbFm.Enabled = False
            fmPanelFreq.Enabled = False
            fmPanelSens.Enabled = False
            fmSourBox.Enabled = False
            fmShapeBox.Enabled = False
            btnFmStat.Enabled = False
            conflictsList.Add("FM INT")
        Else
            gbFm.Enabled = True
            fmPanelFreq.Enabled = True
            fmPanelSens.Enabled = True
            fmSourBox.Enabled = True
            fmShapeBox.Enabled = True
            btnFmStat.Enabled = True
            conflictsList.Remove("FM INT")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the FM methods for the phase-modulation controls; isAPGEN again forces the
    ''' disabled branch and the "PM INT" tag.
    ''' </summary>
    Private Sub conflictPMInt(status As Boolean)
        If (status = True) Or (isAPGEN = True) Then
            pmPanelFreq.Enabled = False
            pmPanelSens.Enabled = False
            btnPmStat.Enabled = False
            pmSourceBox.Enabled = False
            conflictsList.Add("PM INT")
        Else
            pmPanelFreq.Enabled = True
            pmPanelSens.Enabled = True
            btnPmStat.Enabled = True
            pmSourceBox.Enabled = True
            conflictsList.Remove("PM INT")
        End If
    End Sub

    ''' <summary>
    ''' Drives the same FM controls as conflictFMInt under a different tag. A False call here
    ''' re-enables those controls even while "FM INT" is still listed, so the controls reflect the
    ''' most recent call of either method.
    ''' </summary>
    Private Sub conflictFMExt(status As Boolean)
        If (status = True) Or (isAPGEN = True) Then
            gbFm.Enabled = False
            fmPanelFreq.Enabled = False
            fmPanelSens.Enabled = False
            fmSourBox.Enabled = False
            fmShapeBox.Enabled = False
            btnFmStat.Enabled = False
            conflictsList.Add("FM EXT")
        Else
            gbFm.Enabled = True
            fmPanelFreq.Enabled = True
            fmPanelSens.Enabled = True
            fmSourBox.Enabled = True
            fmShapeBox.Enabled = True
            btnFmStat.Enabled = True
            conflictsList.Remove("FM EXT")
        End If
    End Sub

    ''' <summary>
    ''' Phase-modulation counterpart of conflictFMExt; it shares its controls with conflictPMInt,
    ''' and only the tag differs.
    ''' </summary>
    Private Sub conflictPMExt(status As Boolean)
        If (status = True) Or (isAPGEN = True) Then
            pmPanelFreq.Enabled = False
            pmPanelSens.Enabled = False
            btnPmStat.Enabled = False
            pmSourceBox.Enabled = False
            conflictsList.Add("PM EXT")
        Else
            pmPanelFreq.Enabled = True
            pmPanelSens.Enabled = True
            btnPmStat.Enabled = True
            pmSourceBox.Enabled = True
            conflictsList.Remove("PM EXT")
        End If
    End Sub


    Private Sub conflictLFO(status As Boolean)

        If status Then
            conflictsList.Add("LFO")
        Else
            conflictsList.Remove("LFO")
        End If
        ' The trigger and pulse-modulation LFO sources stay available in both cases; only the LFG
        ' group and its source button follow Not status.
        rbLfoSourTrig.Enabled = True
        rbLfoSourPulm.Enabled = True
        gbLfoLfg.Enabled = (Not status)
        rbLfoSourLfg.Enabled = (Not status)
    End Sub

    Private Sub conflictVOR(status As Boolean)
        ' Any one of the four flags disables the VOR page; the loop covers only the direct
        ' children of tbVOR.
        If (status = True) Or (noIlsVor = True) Or (isAPGEN = True) Or (apsyn = True) Then
            conflictsList.Add("VOR")
            For Each c As Control In tbVOR.Controls
                c.Enabled = False
            Next
        Else
            conflictsList.Remove("VOR")
            For Each c As Control In tbVOR.Controls
                c.Enabled = True
            Next
        End If

    End Sub

    Private Sub conflictILS(status As Boolean)
        ' Same rule as conflictVOR, applied to the ILS page's direct children and the "ILS" tag.
        If (status = True) Or (noIlsVor = True) Or (isAPGEN = True) Or (apsyn = True) Then
            conflictsList.Add("ILS")
            For Each c As Control In tbILS.Controls
                c.Enabled = False
            Next
        Else
            conflictsList.Remove("ILS")
            For Each c As Control In tbILS.Controls
                c.Enabled = True
            Next
        End If

    End Sub
    ''' <summary>
    ''' The delegate is kept in the shared field GetPowCrossingCb until the queued query replies. A
    ''' second call before that reply replaces it, and every later reply is then delivered to the
    ''' newer delegate.
    ''' </summary>
    Public Sub Pow_ExtAttCrossing(ByVal [mydelegate] As DelGetPowCrossingCb)
        GetPowCrossingCb = [mydelegate]
        apc.AJob(New APQUERY("POW:ATT:AUTO:CROS?", New APQUERY.CallbackDel(AddressOf Pow_ExtAttCrossingcb)))
    End Sub

    ''' <summary>
    ''' A successful reply is turned into a Boolean by APConv.StrToB and passed on. Any failed
    ''' status reports False, and on that path only when a delegate is stored.
    ''' </summary>
    Public Sub Pow_ExtAttCrossingcb(ByVal Result As ViStatus, rcvStr As String)
        If Result = ViStatus.VI_SUCCESS Then
            If APConv.StrToB(rcvStr) = True Then
                GetPowCrossingCb.Invoke(True)
            Else
                GetPowCrossingCb.Invoke(False)
            End If
        Else
            If (Not GetPowCrossingCb Is Nothing) Then GetPowCrossingCb.Invoke(False)
        End If

    End Sub

    ''' <summary>
    ''' Uploads a calibration file. It needs a connection, and outside DEBUG builds the firmware
    ''' check has to pass. Polling stays suspended and the timeout stays raised until
    ''' sendCalCallback runs.
    ''' </summary>
    Private Sub btnCalUpload_Click(sender As Object, e As EventArgs) Handles btnCalUpload.Click
        Dim pth As String
        ProgressObj = New Progress()

        If apc.connected() Then
            ' VB's And does not short-circuit, so compareFirmwareVersion runs even in DEBUG
            ' builds. A True result stops the upload in every other build.
            If Not GuiVersion = GUIVERSIONS.DEBUG And compareFirmwareVersion(device_list.Device(device_list.getConDev()).FirmwareVersion, "0.4.33") Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Please update firmware first!"))
            Else
                If opf1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    pth = opf1.FileName
                    If Not pth = "" Then
                        ' Opening the file exclusively shows whether another process holds it. A
                        ' sharing or lock error offers Retry until the user cancels; any other
                        ' exception ends the click with no message.
                        While True
                            Try
                                Dim inputStream As System.IO.FileStream =
                                    System.IO.File.Open(pth, System.IO.FileMode.Open,
                                    System.IO.FileAccess.ReadWrite, System.IO.FileShare.None)
                                inputStream.Close()
                                Exit While
                            Catch ex As Exception
                                If (TypeOf ex Is System.IO.IOException) AndAlso IsFileLocked(ex) Then
                                    If MsgBox(LanguageHelper.getStringInCurrentLanguage("Please Close File: ") + Environment.NewLine + pth, MsgBoxStyle.RetryCancel, LanguageHelper.getStringInCurrentLanguage("File is open!")) = MsgBoxResult.Cancel Then Exit Sub
                                Else
                                    Exit Sub
                                End If
                            End Try
                        End While
                        ' Suspended here before the transfer starts; sendCalCallback resumes
                        ' polling on every outcome.
                        apsinpoll.susp()
                        sweepwin.Show(ProgressObj, FILEDIR.SEND)
                        ' The 6000 ms timeout covers the slow table write; sendCalCallback sets it
                        ' back to DEFAULT_TMO.
                        APSINcomm.COMobj.set_timeout_ms(apc.sock_id, 6000)
                        apc.AJob(New WRITEFILETOFILE("diag:cal:write", pth, ProgressObj, New WRITEFILETOFILE.CallbackDel(AddressOf sendCalCallback)))
                    End If
                End If
            End If
        Else
            connectionerror()

        End If
    End Sub
    Private Shared Function IsFileLocked(exception As Exception) As Boolean
        ' Keeps the low 16 bits of the HRESULT, where the Win32 error code sits. For example
        ' 0x80070020 And 0xFFFF gives 32 (sharing violation), and 0x80070021 gives 33 (lock
        ' violation); both count as locked.
        Dim errorCode As Integer = Marshal.GetHRForException(exception) And ((1 << 16) - 1)
        Return errorCode = 32 OrElse errorCode = 33
    End Function

    ''' <summary>
    ''' Restores the timeout and resumes polling before it checks status, so every path undoes what
    ''' the upload handlers set. Success also needs "No error" in the reply; a timeout is treated as
    ''' a lost device through nothingConnected.
    ''' </summary>
    Private Sub sendCalCallback(status As ViStatus, rcvBuf As String)
        APSINcomm.COMobj.set_timeout_ms(apc.sock_id, APSINConst.DEFAULT_TMO)
        apsinpoll.resu()
        If status = ViStatus.VI_SUCCESS Then
            If rcvBuf.Contains("No error") Then
                sweepwin.Done()
            Else
                sweepwin.Hide()
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error sending table - probably invalid format"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Device error"))
            End If
        Else
            sweepwin.Hide()
            If status = ViStatus.VI_ERROR_TMO Then
                nothingConnected()
            Else
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error sending table - unknown cause"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Device error"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Downloads the calibration table. Polling is suspended on entry and resumed on exit whatever
    ''' branch runs; with no connection it returns without a message.
    ''' </summary>
    Private Sub btnCalDownload_Click(sender As Object, e As EventArgs) Handles btnCalDownload.Click
        apsinpoll.susp()
        Dim pth As String
        ProgressObj = New Progress()
        If apc.connected() Then
            If Not GuiVersion = GUIVERSIONS.DEBUG And compareFirmwareVersion(device_list.Device(device_list.getConDev()).FirmwareVersion, "0.4.33") Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Please update firmware first!"))
            Else
                If sfd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    pth = sfd1.FileName
                    If Not pth = "" Then
                        sweepwin.Show(ProgressObj, FILEDIR.SEND)
                        ' Queued without a callback. The window is hidden after a fixed one-second
                        ' Thread.Sleep that blocks the UI thread, and nothing here waits for the
                        ' read job to report that it finished.
                        apc.AJob(New READFILETOFILE("diag:cal:read?", pth, ProgressObj, Nothing))
                        Thread.Sleep(1000)
                        sweepwin.Hide()
                    End If
                End If
            End If
        End If
        apsinpoll.resu()
    End Sub

    ''' <summary>
    ''' LUT upload. It follows the calibration upload sequence but keeps the default timeout.
    ''' Because it reuses sendCalCallback, polling is still resumed and the timeout is still reset
    ''' when the write completes.
    ''' </summary>
    Private Sub btnSynthlutUpload_Click(sender As Object, e As EventArgs) Handles btnSynthlutUpload.Click
        ProgressObj = New Progress()

        If apc.connected Then
            If Not GuiVersion = GUIVERSIONS.DEBUG And compareFirmwareVersion(device_list.Device(device_list.getConDev()).FirmwareVersion, "0.4.33") Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Please update firmware first!"))
            Else
                If opf1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim pth As String = ""
                    pth = opf1.FileName()
                    If Not pth = "" Then

                        While True
                            Try
                                Dim inputStream As System.IO.FileStream =
                                    System.IO.File.Open(pth, System.IO.FileMode.Open,
                                    System.IO.FileAccess.ReadWrite, System.IO.FileShare.None)
                                inputStream.Close()
                                Exit While
                            Catch ex As Exception
                                If (TypeOf ex Is System.IO.IOException) AndAlso IsFileLocked(ex) Then
                                    If MsgBox(LanguageHelper.getStringInCurrentLanguage("Please Close File: ") + Environment.NewLine + pth, MsgBoxStyle.RetryCancel, LanguageHelper.getStringInCurrentLanguage("File is open!")) = MsgBoxResult.Cancel Then Exit Sub
                                Else
                                    Exit Sub
                                End If
                            End Try
                        End While

                        apsinpoll.susp()
                        ' Queued ahead of the write; its reply goes only to the console through
                        ' queryErrorQueueCallback.
                        apc.AJob(New APQUERY("SYST:ERR:ALL?", New APQUERY.CallbackDel(AddressOf queryErrorQueueCallback)))
                        sweepwin.Show(ProgressObj, FILEDIR.SEND)
                        apc.AJob(New WRITEFILETOFILE("diag:lut:write", pth, ProgressObj, New WRITEFILETOFILE.CallbackDel(AddressOf sendCalCallback)))    'use same callback as cal
                    End If
                End If
            End If
        Else
            connectionerror()
        End If
    End Sub
    ''' <summary>
    ''' Failed statuses are ignored, and a successful reply is only printed to the console.
    ''' </summary>
    Private Sub queryErrorQueueCallback(status As ViStatus, rcvBuf As String)
        If status = ViStatus.VI_SUCCESS Then
            Console.WriteLine(rcvBuf)
        End If
    End Sub

    ''' <summary>
    ''' Same checks and messages as sendCalCallback, but it neither restores the timeout nor resumes
    ''' polling.
    ''' </summary>
    Private Sub sendSynthlutCallback(status As ViStatus, rcvBuf As String)
        If status = ViStatus.VI_SUCCESS Then
            If rcvBuf.Contains("No error") Then
                sweepwin.Done()
            Else
                sweepwin.Hide()
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error sending lut table - probably invalid format"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Device error"))
            End If
        Else
            sweepwin.Hide()
            If status = ViStatus.VI_ERROR_TMO Then
                nothingConnected()
            Else
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error sending table - unknown cause"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Device error"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the LUT into the chosen file. Polling is not suspended here, and getSynthlutCallback
    ''' closes the progress window.
    ''' </summary>
    Private Sub btnSynthlutDownload_Click(sender As Object, e As EventArgs) Handles btnSynthlutDownload.Click
        ProgressObj = New Progress()

        If apc.connected() Then
            If sfd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim pth As String = ""
                pth = sfd1.FileName()
                If Not pth = "" Then
                    sweepwin.Show(ProgressObj, FILEDIR.RECEIVE)
                    apc.AJob(New READFILETOFILE("flutrd/", pth, ProgressObj, New READFILETOFILE.CallbackDel(AddressOf getSynthlutCallback)))
                End If
            End If
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Any non-success status is treated as a lost device: nothingConnected runs before the error
    ''' box appears.
    ''' </summary>
    Private Sub getSynthlutCallback(status As ViStatus)
        If status = ViStatus.VI_SUCCESS Then
            sweepwin.Done()
        Else
            sweepwin.Hide()
            nothingConnected()
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Error receiving LUT"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Device error"))
        End If
    End Sub

    ''' <summary>
    ''' Attenuator table upload. It has no firmware check, and it queues an APSETTMO job with the
    ''' default timeout ahead of the write job.
    ''' </summary>
    Private Sub btnAttCal_Click(sender As Object, e As EventArgs) Handles btnAttCalUpload.Click
        Dim pth As String
        ProgressObj = New Progress()

        If apc.connected() Then
            If opf1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                pth = opf1.FileName
                If Not pth = "" Then
                    While True
                        Try
                            Dim inputStream As System.IO.FileStream =
                                System.IO.File.Open(pth, System.IO.FileMode.Open,
                                System.IO.FileAccess.ReadWrite, System.IO.FileShare.None)
                            inputStream.Close()
                            Exit While
                        Catch ex As Exception
                            If (TypeOf ex Is System.IO.IOException) AndAlso IsFileLocked(ex) Then
                                If MsgBox(LanguageHelper.getStringInCurrentLanguage("Please Close File: ") + Environment.NewLine + pth, MsgBoxStyle.RetryCancel, LanguageHelper.getStringInCurrentLanguage("File is open!")) = MsgBoxResult.Cancel Then Exit Sub
                            Else
                                Exit Sub
                            End If
                        End Try
                    End While
                    apsinpoll.susp()
                    sweepwin.Show(ProgressObj, FILEDIR.SEND)
                    apc.AJob(New APSETTMO(APSINConst.DEFAULT_TMO, Nothing))
                    apc.AJob(New WRITEFILETOFILE("tcas/", pth, ProgressObj, New WRITEFILETOFILE.CallbackDel(AddressOf sendAttCalCallback)))
                End If
            End If
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Success means the reply begins with the attenuator confirmation text. IsMsg compares that
    ''' prefix without regard to case, and trailing text after it is allowed.
    ''' </summary>
    Private Sub sendAttCalCallback(status As ViStatus, rcvBuf As String)
        apc.AJob(New APSETTMO(APSINConst.DEFAULT_TMO, Nothing))
        apsinpoll.resu()

        If status = ViStatus.VI_SUCCESS Then
            If IsMsg(rcvBuf, "Rabbit: ext/int att updated") Then
                sweepwin.Done()
            Else
                sweepwin.Hide()
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error sending table - probably invalid format"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Device error"))
            End If
        Else
            sweepwin.Hide()
            If status = ViStatus.VI_ERROR_TMO Then
                nothingConnected()
            Else
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error sending table - unknown cause"), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Device error"))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Raised by apc and also called from apsinPutsCallback. It hides any busy window first so the
    ''' modal message is not hidden behind it, then closes the connection with False.
    ''' </summary>
    Private Sub handleTimeout() Handles apc.evTimeout
        busyWinDoHide()
        MsgBox("Communication error. Check connection and reconnect.", vbCritical, "Timeout")
        CloseConnection(False)
    End Sub

    ''' <summary>
    ''' Raised by apc when a firmware update is required. If fw_update returns False, the device is
    ''' disconnected with CloseConnection(True).
    ''' </summary>
    Private Sub handleFWupd() Handles apc.evFWupd
        If Not fw_update() Then
            MsgBox("Not possible to use without Firmware Update. The Device would be disconnected.", vbCritical, "Firmware Update Required")
            CloseConnection(True)
        End If
    End Sub

    ''' <summary>
    ''' Reason is a negative code from apsinPutsCallback (-3 for a lost connection, -1 for other
    ''' failures). It is shown together with DebugLastPuts, the last command written.
    ''' </summary>
    Private Sub handleConnError(Reason As Integer)


        If busyWin.isShowing Then
            busyWin.setProgressManual()
            busyWin.Hide()
        End If

        ' The message and the disconnect happen only while apc still reports a connection, so a
        ' second failure after the disconnect stays silent.
        If apc.connected Then
            MsgBox("Communication error. Check LAN Connection and reconnect. " & APConv.ToStr(Reason) & " <" & DebugLastPuts & ">", vbCritical, "Error")
            CloseConnection(True)
        End If

    End Sub

    ''' <summary>
    ''' While ForceQuiet is set, commands are dropped without a message or callback. Otherwise the
    ''' command is remembered for error messages and queued with ReplaceID.NONE.
    ''' </summary>
    Public Sub apsin_puts(command As String)
        If ForceQuiet = False Then
            DebugLastPuts = command
            apc.AJob(New APWRITE(command, New APWRITE.CallbackDel(AddressOf apsinPutsCallback), ReplaceID.NONE))
        End If
    End Sub

    ''' <summary>
    ''' Same as the single-argument overload but passes repl through to APWRITE; btnPowAlcDebug uses
    ''' ReplaceID.POW for its power write.
    ''' </summary>
    Public Sub apsin_puts(command As String, repl As ReplaceID)
        If ForceQuiet = False Then
            DebugLastPuts = command
            apc.AJob(New APWRITE(command, New APWRITE.CallbackDel(AddressOf apsinPutsCallback), repl))
        End If
    End Sub

    ''' <summary>
    ''' Sorts write failures by status: a timeout goes to handleTimeout, a lost connection goes to
    ''' handleConnError(-3) only while still connected, and anything else goes to
    ''' handleConnError(-1). nothingConnected then runs for every failure.
    ''' </summary>
    Private Sub apsinPutsCallback(Result As ViStatus)
        If Result <> ViStatus.VI_SUCCESS Then
            If Result = ViStatus.VI_ERROR_TMO Then
                handleTimeout()
            ElseIf Result = ViStatus.VI_ERROR_CONN_LOST Then
                If apc.connected Then
                    handleConnError(-3)
                End If
            Else
                handleConnError(-1)
            End If
            nothingConnected()
        End If

    End Sub

    ''' <summary>
    ''' Case-insensitive prefix test. "RABBIT: EXT/INT ATT UPDATED ok" matches "Rabbit: ext/int att
    ''' updated"; a buf shorter than msg returns False before Substring could throw, and an empty
    ''' msg always matches.
    ''' </summary>
    Public Function IsMsg(ByVal buf As String, ByVal msg As String) As Boolean
        If buf.Length < msg.Length Then Return False
        If StrComp(msg.ToLower, buf.ToLower.Substring(0, msg.Length)) = 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' ForceQuiet silences apsin_puts. exitQuietMode and resetQuietMode both clear it in exactly
    ''' the same way.
    ''' </summary>
    Private Sub enterQuietMode()

        ForceQuiet = True

    End Sub

    Private Sub exitQuietMode()
        ForceQuiet = False
    End Sub
    Private Sub resetQuietMode()
        ForceQuiet = False

    End Sub
    ''' <summary>
    ''' DebugPollSusp records whether this button suspended polling, and the caption names the
    ''' action the next click will take.
    ''' </summary>
    Private Sub btnDisablePolling_Click(sender As Object, e As EventArgs) Handles btnDisablePolling.Click
        If DebugPollSusp = True Then
            apsinpoll.resu()
            DebugPollSusp = False
            btnDisablePolling.Text = LanguageHelper.getStringInCurrentLanguage("disable Polling")
        Else
            apsinpoll.susp()
            DebugPollSusp = True
            btnDisablePolling.Text = LanguageHelper.getStringInCurrentLanguage("enable Polling")
        End If
    End Sub

    Private Sub btnDebugSendCmd_Click(sender As Object, e As EventArgs) Handles btnDebugSendCmd.Click
        ' The text box contents are sent exactly as typed, with no validation, through the normal
        ' write path.
        apsin_puts(TextBox9.Text)
    End Sub

    ''' <summary>
    ''' Joins the three boxes with hyphens, for example "A", "12" and "3" give "A-12-3"; empty boxes
    ''' still produce their hyphens.
    ''' </summary>
    Private Function serialbox_tostr(serial_a As TextBox, serial_b As TextBox, serial_c As TextBox) As String
        Return serial_a.Text & "-" & serial_b.Text & "-" & serial_c.Text
    End Function
    ''' <summary>
    ''' Reverses serialbox_tostr. Only a string that splits into exactly three parts is applied:
    ''' "A-12-3" fills the boxes, while "A-12" or "A-1-2-3" leaves them unchanged. An id not matched
    ''' by a Case does nothing.
    ''' </summary>
    Private Sub str_toserialtext(str As String, serialNumberId As UInt16)
        Dim sep() As Char = "-"
        Dim strs() As String

        strs = str.Split(sep)

        If strs.Length = 3 Then

            Select Case serialNumberId
                Case SERIALNUMBER_ID.UNIT
                    unitSerialNum_a.Text = strs(0)
                    unitSerialNum_b.Text = strs(1)
                    unitSerialNum_c.Text = strs(2)

                Case SERIALNUMBER_ID.CH1
                    ch1serialNum_a.Text = strs(0)
                    ch1SerialNum_b.Text = strs(1)
                    ch1SerialNum_c.Text = strs(2)

                Case SERIALNUMBER_ID.CH2
                    ch2SerialNum_a.Text = strs(0)
                    ch2SerialNum_b.Text = strs(1)
                    ch2SerialNum_c.Text = strs(2)
                Case SERIALNUMBER_ID.CH3
                    ch3SerialNum_a.Text = strs(0)
                    ch3SerialNum_b.Text = strs(1)
                    ch3SerialNum_c.Text = strs(2)

                Case SERIALNUMBER_ID.CH4
                    ch4SerialNum_a.Text = strs(0)
                    ch4SerialNum_b.Text = strs(1)
                    ch4SerialNum_c.Text = strs(2)

            End Select

        End If

    End Sub
    ''' <summary>
    ''' Builds the five serial numbers from their boxes and queues six DIAG:SN writes. The success
    ''' message appears as soon as the commands are queued, not when the device confirms them, and
    ''' none are sent if ForceQuiet is set.
    ''' </summary>
    Private Sub btnUpdateSerialNum_Click(sender As Object, e As EventArgs) Handles btnUpdateSerialNum.Click
        Dim unitSnum As String
        Dim ch1Snum As String
        Dim ch2Snum As String
        Dim ch3Snum As String
        Dim ch4Snum As String

        unitSnum = serialbox_tostr(unitSerialNum_a, unitSerialNum_b, unitSerialNum_c)
        ch1Snum = serialbox_tostr(ch1serialNum_a, ch1SerialNum_b, ch1SerialNum_c)
        ch2Snum = serialbox_tostr(ch2SerialNum_a, ch2SerialNum_b, ch2SerialNum_c)
        ch3Snum = serialbox_tostr(ch3SerialNum_a, ch3SerialNum_b, ch3SerialNum_c)
        ch4Snum = serialbox_tostr(ch4SerialNum_a, ch4SerialNum_b, ch4SerialNum_c)


        If apc.connected Then
            apsin_puts("DIAG:SN " & device_list.serial.get_serial_string & "," & unitSnum & vbNewLine)
            ' The second write gives unitSnum in both fields, unlike the others, which begin with
            ' the serial string currently held in device_list.
            apsin_puts("DIAG:SN " & unitSnum & "," & unitSnum & vbNewLine)
            ' The channel tags start at SNCH0, so the CH1 boxes are sent as SNCH0 and so on up to
            ' the CH4 boxes as SNCH3.
            apsin_puts("DIAG:SN " & device_list.serial.get_serial_string & ",SNCH0-" & ch1Snum & vbNewLine)
            apsin_puts("DIAG:SN " & device_list.serial.get_serial_string & ",SNCH1-" & ch2Snum & vbNewLine)
            apsin_puts("DIAG:SN " & device_list.serial.get_serial_string & ",SNCH2-" & ch3Snum & vbNewLine)
            apsin_puts("DIAG:SN " & device_list.serial.get_serial_string & ",SNCH3-" & ch4Snum & vbNewLine)

            MsgBox(LanguageHelper.getStringInCurrentLanguage("Serial numbers updated successfully."))
        Else
            connectionerror()
        End If

    End Sub
    ''' <summary>
    ''' Shows the confirmation whatever result is passed in.
    ''' </summary>
    Private Sub SerialNoCallback(result As ViStatus, rcvstring As String)
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Serial No. updated"))
    End Sub
    Private Sub btnAVRCmd_Click(sender As Object, e As EventArgs) Handles btnAVRCmd.Click
        ' The text box value is wrapped between "debugavr=" and a trailing slash.
        apsin_puts("debugavr=" & tbAVRCmd.Text & "/")
    End Sub


    ''' <summary>
    ''' Auto mode locks the manual model options and lets GetAPSINModel detect the model. Manual
    ''' mode unlocks them, sets DeviceModel with 6G taking priority over 20G and NO when neither is
    ''' checked, sets PE from ManualModelPE, and then re-evaluates.
    ''' </summary>
    Private Sub cbModelAuto_CheckedChanged(sender As Object, e As EventArgs) Handles cbModelAuto.CheckedChanged
        If cbModelAuto.Checked = True Then
            cbModel6G.Enabled = False
            cb20g.Enabled = False
            cbModelALC.Enabled = False
            cbModelPE.Enabled = False
            cbModelLFO.Enabled = False
            cbModelFmPm.Enabled = False
            tbPEVersion.Enabled = False

            GetAPSINModel(Nothing)
        Else
            cbModel6G.Enabled = True
            cb20g.Enabled = True
            cbModelALC.Enabled = True
            cbModelPE.Enabled = True
            cbModelLFO.Enabled = True
            cbModelFmPm.Enabled = True
            tbPEVersion.Enabled = True
            If cbModel6G.Checked = True Then
                device_list.serial.DeviceModel = serial_def.DeviceModel_def.APSIN6010
            ElseIf cb20g.Checked = True Then
                device_list.serial.DeviceModel = serial_def.DeviceModel_def.APSIN20G
            Else
                device_list.serial.DeviceModel = serial_def.DeviceModel_def.NO
            End If
            device_list.serial.PE = ManualModelPE()


            GetAPSINModel(Nothing)
        End If
    End Sub

    Private Sub cbModel6G_CheckedChanged(sender As Object, e As EventArgs) Handles cbModel6G.CheckedChanged
        If cbModelAuto.Checked = False Then
            ' Unchecking sets the model to NO even while cb20g is still checked; whichever of the
            ' two boxes changed last decides.
            device_list.serial.DeviceModel = If(cbModel6G.Checked, serial_def.DeviceModel_def.APSIN6010, serial_def.DeviceModel_def.NO)
            GetAPSINModel(Nothing)
        End If
    End Sub

    Private Sub cb20g_CheckedChanged(sender As Object, e As EventArgs) Handles cb20g.CheckedChanged
        If cbModelAuto.Checked = False Then
            device_list.serial.DeviceModel = If(cb20g.Checked, serial_def.DeviceModel_def.APSIN20G, serial_def.DeviceModel_def.NO)
            GetAPSINModel(Nothing)
        End If
    End Sub

    Private Sub cbModelPE_CheckedChanged(sender As Object, e As EventArgs) Handles cbModelPE.CheckedChanged
        If cbModelAuto.Checked = False Then
            device_list.serial.PE = ManualModelPE()
            GetAPSINModel(Nothing)
        End If
    End Sub

    Private Sub cbModelFmPm_CheckedChanged(sender As Object, e As EventArgs) Handles cbModelFmPm.CheckedChanged
        ' Nothing in the serial record is written here; the change only takes effect through the
        ' re-evaluation in GetAPSINModel.
        If cbModelAuto.Checked = False Then
            GetAPSINModel(Nothing)
        End If
    End Sub

    Private Sub tbPEVersion_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' The button colour shows the ALC state just set. Polling is paused, then the current Appwr1
    ''' power is sent again with ReplaceID.POW so the level is re-applied after ALC changes.
    ''' </summary>
    Private Sub btnPowAlcDebug_Click(sender As Object, e As EventArgs) Handles btnPowAlcDebug.Click
        If PowAlc Then
            PowAlc = False
            apsin_puts("POW:ALC OFF")
            btnPowAlcDebug.BackColor = Color.OrangeRed
        Else
            PowAlc = True
            apsin_puts("POW:ALC ON")
            btnPowAlcDebug.BackColor = Color.LawnGreen
        End If
        apsinpoll.pause()
        Pow = Appwr1.GetVal
        apsin_puts("POW " & Pow.ToString, ReplaceID.POW)
    End Sub

    ''' <summary>
    ''' The save dialog opens before the connection check, so the user can pick a path and then get
    ''' connectionerror. The DIOD data goes to that file, and AmDataRecvCb handles completion.
    ''' </summary>
    Private Sub btnAmGetData_Click(sender As Object, e As EventArgs)
        If sfd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim pth As String = sfd1.FileName()

            ProgressObj = New Progress()
            If apc.connected() Then
                sweepwin.Show(ProgressObj, FILEDIR.RECEIVE)
                apc.AJob(New READFILETOFILE("DIOD", pth, ProgressObj, New READFILETOFILE.CallbackDel(AddressOf AmDataRecvCb)))
            Else
                connectionerror()
            End If
        End If
    End Sub

End Class
