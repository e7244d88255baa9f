' Drives a signal generator from the main form over a queued command connection. Plain settings go
' out through apsin_puts, while queries, file transfers and firmware uploads are queued with
' apc.AJob and finish in callbacks that update controls or report errors. Values from apsinpoll
' arrive through events and are written into controls only when they differ. Control edits send
' the new value back with unit scaling: percent to fraction for modulation depths, degrees to
' radians for the VOR bearing. ILS, VOR and chirp use the start button caption or the SLM flags as
' their on/off state. A firmware update runs as a chain of file check, progress window, halted
' polling, data upload, update command and disconnect, while Timer1 advances the progress bar.
Imports System.IO
Imports apcontrol
Imports MessagingToolkit.Barcode

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Completion callback for an AM data transfer. On success the sweep window is told it is done.
    ''' Any failure hides that window and drops the connection state, but a timeout does so without
    ''' the error box.
    ''' </summary>
    Private Sub AmDataRecvCb(ByVal result As ViStatus)
        If result = VI_SUCCESS Then
            sweepwin.Done()
        Else
            sweepwin.Hide()
            ' A timeout skips the message only; nothingConnected below still runs for it.
            If result <> ViStatus.VI_ERROR_TMO Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error receiving AM data - ") + APConv.ToStr(CInt(result)), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("SIGNAL GENERATOR error"))
            End If
            nothingConnected()
        End If
    End Sub

    ''' <summary>
    ''' Each call creates a new APSINFMPMCAL window with this form passed in and keeps only the
    ''' latest one in apFmPmCal.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs)
        apFmPmCal = New APSINFMPMCAL(Me)
        apFmPmCal.Show()
    End Sub

    ''' <summary>
    ''' Packs the four checkboxes into a bit mask, A=1, B=2, C=4, D=8. For example, A and C checked
    ''' give 1+4=5, which sends "tae=5/". No boxes checked sends 0.
    ''' </summary>
    Private Sub btnEattApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEattApply.Click
        Dim value As Integer = 0
        If cbEattA.Checked Then
            value = value + 1
        End If
        If cbEattB.Checked Then
            value = value + 2
        End If
        If cbEattC.Checked Then
            value = value + 4
        End If
        If cbEattD.Checked Then
            value = value + 8
        End If
        apsin_puts("tae=" + APConv.ToStr(value) + "/")
    End Sub

    ''' <summary>
    ''' With cbEattImm checked, every box change sends the whole mask at once through the Apply
    ''' handler. Otherwise nothing is sent until Apply is pressed.
    ''' </summary>
    Private Sub cbEattA_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEattA.CheckedChanged
        If cbEattImm.Checked Then
            Me.btnEattApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEattB.CheckedChanged
        If cbEattImm.Checked Then
            Me.btnEattApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEattC.CheckedChanged
        If cbEattImm.Checked Then
            Me.btnEattApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEattD.CheckedChanged
        If cbEattImm.Checked Then
            Me.btnEattApply_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same bit packing as btnEattApply_Click (A=1, B=2, C=4, D=8), but sent as the DIAG:EATT:LINE
    ''' command. This handler is the one wired to Button2.Click.
    ''' </summary>
    Private Sub btnEattLineApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim value As Integer = 0
        If cbEattLineA.Checked Then
            value = value + 1
        End If
        If cbEattLineB.Checked Then
            value = value + 2
        End If
        If cbEattLineC.Checked Then
            value = value + 4
        End If
        If cbEattLineD.Checked Then
            value = value + 8
        End If
        apsin_puts("DIAG:EATT:LINE " + APConv.ToStr(value))
    End Sub

    ''' <summary>
    ''' The line checkboxes are also gated by cbEattImm, the same flag as the first group, so one
    ''' checkbox makes both groups apply immediately.
    ''' </summary>
    Private Sub cbEattLineA_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEattLineA.CheckedChanged
        If cbEattImm.Checked Then
            Me.btnEattLineApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattLineB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEattLineB.CheckedChanged
        If cbEattImm.Checked Then
            Me.btnEattLineApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattLineC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEattLineC.CheckedChanged
        If cbEattImm.Checked Then
            Me.btnEattLineApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattLineD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEattLineD.CheckedChanged
        If cbEattImm.Checked Then
            Me.btnEattLineApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbPollSystErr_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbPollSystErr.CheckedChanged
        ' Only sets the poller flag; the polling itself runs in apsinpoll.
        apsinpoll.PollSystErr = cbPollSystErr.Checked
    End Sub

    Private Sub debugAPSINComm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles debugAPSINComm.Click
        apc.DebugOpen()
    End Sub

    ''' <summary>
    ''' Checks that the chosen firmware package lists the connected model. The package is read as
    ''' text and split on commas, and each token is compared against the device name taken from its
    ''' IDN. A DEBUG GUI build accepts any file without checks. A missing file returns False with no
    ''' message. A file with no matching token shows the "not valid" message and returns False.
    ''' </summary>
    Private Function fileNameValid(ByVal fileName As String) As Boolean
        Dim name As String
        Dim strRead As String
        Dim fileOpen As StreamReader
        Dim currentAPSINName As String
        Dim modelMatch As Boolean
        If GuiVersion = GUIVERSIONS.DEBUG Then
            Return True
        End If
        currentAPSINName = device_list.Device(device_list.getConDev()).DeviceNameFromIDN
        ' Cuts the name at the first "[", so "NAME [x]" becomes "NAME " (the space before the
        ' bracket stays and must also appear in the file token).
        If currentAPSINName.Contains("[") Then
            Dim indexKlammer As Integer = currentAPSINName.IndexOf("[")
            currentAPSINName = currentAPSINName.Substring(0, indexKlammer)
        End If
        strRead = ""
        modelMatch = False
        If File.Exists(fileName) Then
            fileOpen = File.OpenText(fileName)
            For Each name In fileOpen.ReadToEnd.Split(","c)
                ' A token matches when it equals the device name, when "N_" plus the token equals
                ' it, or when both contain "MODEL 855", which treats every model 855 variant as
                ' one.
                If (name = currentAPSINName Or "N_" + name = currentAPSINName) Or (name.Contains("MODEL 855") And currentAPSINName.Contains("MODEL 855")) Then
                    modelMatch = True
                    Exit For
                End If
                ' The match test runs before this one, so the "endpackage_sn" token itself is
                ' never a match. Any line feed is stripped before comparing, because the token may
                ' carry the line end. Tokens after this marker are never examined.
                If (name.Replace(vbLf, "") = "endpackage_sn") Then
                    Exit For
                End If
            Next name
            fileOpen.Close()
        Else
            Return False
        End If
        If modelMatch Then
            Return True
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Firmware not valid for this model!"))
            If strRead = device_list.Device(device_list.getConDev()).SerialNumber Then

            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Starts a firmware update. It returns True whenever a file was picked in the dialog, even if
    ''' fileNameValid rejected it, and False on cancel or with no connection. The rest of the update
    ''' runs in FwUpdatePackageSentDoUpdate and FwUpdateCommandSent once the queued upload
    ''' completes.
    ''' </summary>
    Private Function fw_update() As Boolean
        If apc.connected Then
            ' Auto search is stopped before the dialog so it does not run while the file is chosen
            ' and sent.
            Me.StopAutoSearch()
            Dim fd As OpenFileDialog = New OpenFileDialog
            fd.Filter = "TAR files|*.tar"
            fd.DefaultExt = "tar"
            If fd.ShowDialog() = DialogResult.OK Then
                Dim file As String = fd.FileName
                ' global_path keeps the chosen file for the upload job queued below.
                global_path = file
                If fileNameValid(file) Then
                    ' The progress window and Timer1 start before the upload so the bar runs
                    ' during the transfer.
                    FwUpdateShowProgressBar()
                    ' Polling is halted and 500 ms allowed to pass before the upload, so no poll
                    ' traffic is sent in between while the package is uploaded.
                    apsinpoll.Halt()
                    System.Threading.Thread.Sleep(500)
                    apc.AJob(New APWRITEBD("DIAG:FW:DATA", AddressOf Me.FwUpdatePackageSentDoUpdate, global_path))

                End If
                Return True
            Else
                Return False
            End If
        Else
            connectionerror()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sends the file named in tbFileTransferFile with the command text from tbFileTransferCommand
    ''' as a queued binary write. The result is reported in sendFileCb.
    ''' </summary>
    Private Sub btnSendFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSendFile.Click
        If apc.connected Then
            Dim file As String
            file = tbFileTransferFile.Text
            apc.AJob(New APWRITEBD(tbFileTransferCommand.Text, AddressOf sendFileCb, file))
        Else
            connectionerror()
        End If
    End Sub

    Sub sendFileCb(ByVal result As ViStatus)
        If result = VI_SUCCESS Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("File sent"))
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Error sending file - ") + APConv.ToStr(CInt(result)), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("SIGNAL GENERATOR error"))
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnSendFile_Click: queues a binary read for the typed command into the typed file,
    ''' and the result is reported in receiveFileCb.
    ''' </summary>
    Private Sub btnReceiveFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReceiveFile.Click
        If apc.connected Then
            Dim file As String
            file = tbFileTransferFile.Text
            apc.AJob(New APREADBD(tbFileTransferCommand.Text, AddressOf receiveFileCb, file))
        Else
            connectionerror()
        End If
    End Sub

    Sub receiveFileCb(ByVal result As ViStatus)
        If result = VI_SUCCESS Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("File received"))
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Error receiving file - ") + APConv.ToStr(CInt(result)), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("SIGNAL GENERATOR error"))
        End If
    End Sub


    ''' <summary>
    ''' Second step of the update chain, called when the package upload ends. On success it queues
    ''' the DIAG:FW:UPD command. On failure it ends the transfer phase, closes the progress bar,
    ''' marks the device as not connected and shows the connection error.
    ''' </summary>
    Private Sub FwUpdatePackageSentDoUpdate(ByVal result As ViStatus)
        Me.StopAutoSearch()
        If result = VI_SUCCESS Then
            apc.AJob(New APWRITE("DIAG:FW:UPD", AddressOf FwUpdateCommandSent, ReplaceID.NONE))
        Else
            FwUpdateTransfer = False
            FwUpdateCloseProgressBar()
            nothingConnected()
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Opens the progress window only if none is open. It sets the expected duration, 500 s when
    ''' isAPVSG and 60 s otherwise, resets the elapsed time, and starts Timer1 at 500 ms ticks.
    ''' FwUpdateTransfer is set so that Timer1_Tick stretches the total while the upload runs.
    ''' </summary>
    Private Sub FwUpdateShowProgressBar()
        If (myFwBusyWin Is Nothing) Then
            FwUpdateTransfer = True
            If isAPVSG Then
                FwUpdateTimeTotalS = (2 * 250)
            Else
                FwUpdateTimeTotalS = 60
            End If
            FwUpdateTimePassedS = 0
            myFwBusyWin = New FWBusyWin
            ' The window is placed 200 px right and 150 px below the form's desktop position.
            myFwBusyWin.SetDesktopLocation(Me.DesktopLocation.X + 200, Me.DesktopLocation.Y + 150)
            myFwBusyWin.Show(Me)
            Timer1.Interval = 500
            Timer1.Start()
        End If

    End Sub

    ''' <summary>
    ''' Last step of the update chain. It closes the connection whatever the result, because the
    ''' device is now updating. Clearing FwUpdateTransfer lets the progress bar run to its end.
    ''' </summary>
    Private Sub FwUpdateCommandSent(ByVal result As ViStatus)
        CloseConnection(True)
        FwUpdateTransfer = False

        ' Removes the temporary firmware folder under the user's application data. Any error while
        ' deleting is ignored, so a locked folder does not stop the update.
        Dim strDirectory As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Dim strTempFirmwareFolder As String = strDirectory + "\SignalGeneratorGuifwUpdate"
        Try
            If System.IO.Directory.Exists(strTempFirmwareFolder) Then
                System.IO.Directory.Delete(strTempFirmwareFolder, True)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Advances the bar every tick. While FwUpdateTransfer is set, the total grows by the same 0.5
    ''' s as the elapsed time, so the bar creeps toward but never reaches 1. For example, after 20 s
    ''' of upload with a 60 s base, elapsed is 20 and total 80, giving 0.25. Once the transfer ends,
    ''' the total is frozen and the bar fills in the remaining 60 s.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Interval is 500, and VB's "/" yields a Double, so this adds 0.5 rather than integer 0.
        FwUpdateTimePassedS += Timer1.Interval / 1000
        If FwUpdateTransfer Then
            FwUpdateTimeTotalS += Timer1.Interval / 1000
        End If

        Dim currentProgress As Double = FwUpdateTimePassedS / FwUpdateTimeTotalS

        myFwBusyWin.UpdateBar(currentProgress)

        ' At 1 or above, the window is disposed and the timer stopped, which ends the ticks.
        If currentProgress >= 1 Then
            FwUpdateCloseProgressBar()
        End If

    End Sub

    ''' <summary>
    ''' Releases the window and the timer, when the bar runs out or the package upload fails.
    ''' FwUpdateShowProgressBar opens a new window only after myFwBusyWin has been set back to
    ''' Nothing.
    ''' </summary>
    Private Sub FwUpdateCloseProgressBar()
        myFwBusyWin.Hide()
        myFwBusyWin.Dispose()
        myFwBusyWin = Nothing

        ' Stopping the timer here prevents further ticks, which dereference myFwBusyWin, now
        ' Nothing.
        Timer1.Stop()
    End Sub

    'Problem bei Konfliktbehandlung
    <Obsolete("Problem bei Konfliktbehandlung")> _
    Private Sub ProblemBeiKonfliktbehandlung()

    End Sub

    'Veraltet für 6010/20G
    <Obsolete("Veraltet für 6010/20G")> _
    Private Sub Veraltet()

    End Sub


    Private Sub btnVORstart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVORstart.Click
        VORstartstop()
    End Sub

    Private Sub ILSstart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ILSstart.Click
        ILSstartstop()
    End Sub


    ''' <summary>
    ''' All VOR mode radios route to VORchooseMode. When the radios share a container, checking one
    ''' unchecks another, and both raise CheckedChanged, so one click runs VORchooseMode twice.
    ''' </summary>
    Private Sub rbVorNorth_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbVorNorth.CheckedChanged
        VORchooseMode()
    End Sub

    Private Sub rbVorSouth_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbVorSouth.CheckedChanged
        VORchooseMode()
    End Sub

    Private Sub rbVorTest1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbVorTest1.CheckedChanged
        VORchooseMode()
    End Sub

    Private Sub rbVorMan_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbVorMan.CheckedChanged
        VORchooseMode()
    End Sub

    Private Sub rbVorEast_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbVorEast.CheckedChanged
        VORchooseMode()
    End Sub

    Private Sub rbVorWest_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbVorWest.CheckedChanged
        VORchooseMode()
    End Sub

    Private Sub rbVorTest2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbVorTest2.CheckedChanged
        VORchooseMode()
    End Sub

    ''' <summary>
    ''' All ILS radios, both for choosing LOC or GS and for the test modes, route to ILSchooseMode,
    ''' with the same double firing as the VOR radios.
    ''' </summary>
    Private Sub rbGsAngle_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbGsAngle.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbLocMan_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLocMan.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbLocCenterline_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLocCenterline.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbIlsLoc_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbIlsLoc.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbIlsGs_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbIlsGs.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbLocLeft_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLocLeft.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbLocRight_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLocRight.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbLocFlag_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLocFlag.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbGsMan_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbGsMan.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbGsUp_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbGsUp.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbGsDown_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbGsDown.CheckedChanged
        ILSchooseMode()
    End Sub

    Private Sub rbGsFlag_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbGsFlag.CheckedChanged
        ILSchooseMode()
    End Sub


    ''' <summary>
    ''' Takes polled AM0 depths for both LOC and GS, but shows only the one matching the selected
    ''' section (mode "loc" or "gs"). The value arrives as a fraction and is shown as percent, for
    ''' example 0.2 becomes 20. Nothing is set when the control already holds that value.
    ''' </summary>
    Private Sub Apc_IlsAm0_Update(ByVal value As Double, ByVal mode As String) Handles apsinpoll.ils_gs_am0_depth_changed, apsinpoll.ils_loc_am0_depth_changed
        If (rbIlsLoc.Checked And mode = "loc") Or (rbIlsGs.Checked And mode = "gs") Then
            value = value * 100
            If Apc_IlsAm0.GetVal <> value Then
                Apc_IlsAm0.SetVal(value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filtering and scaling as Apc_IlsAm0_Update, for AM1 depths.
    ''' </summary>
    Private Sub Apc_IlsAm1_Update(ByVal value As Double, ByVal mode As String) Handles apsinpoll.ils_gs_am1_depth_changed, apsinpoll.ils_loc_am1_depth_changed
        If (rbIlsLoc.Checked And mode = "loc") Or (rbIlsGs.Checked And mode = "gs") Then
            value = value * 100
            If Apc_IlsAm1.GetVal <> value Then
                Apc_IlsAm1.SetVal(value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the edited depth back as a fraction (20 becomes 0.2) to LOC or GS, chosen by rbIlsLoc,
    ''' on the channel in selectedChannel, for example "SOUR1:ILS:LOC:AM0 0.2". The ILS/VOR poll
    ''' flag is then set so the poller reads the values again.
    ''' </summary>
    Private Sub Apc_IlsAm0_ValueChanged() Handles Apc_IlsAm0.ValueChanged
        If apc.connected Then
            If rbIlsLoc.Checked Then
                apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:LOC:AM0 " + APConv.ToStr(Apc_IlsAm0.GetVal / 100))
            Else
                apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:GS:AM0 " + APConv.ToStr(Apc_IlsAm0.GetVal / 100))
            End If
            apsinpoll.pollIlsVor = True
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Same as Apc_IlsAm0_ValueChanged, for AM1.
    ''' </summary>
    Private Sub Apc_IlsAm1_ValueChanged() Handles Apc_IlsAm1.ValueChanged
        If apc.connected Then
            If rbIlsLoc.Checked Then
                apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:LOC:AM1 " + APConv.ToStr(Apc_IlsAm1.GetVal / 100))
            Else
                apsin_puts("SOUR" + selectedChannel.ToString + ":ILS:GS:AM1 " + APConv.ToStr(Apc_IlsAm1.GetVal / 100))
            End If
            apsinpoll.pollIlsVor = True
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' The control holds degrees and the device gets radians, so 90 is sent as about 1.5708.
    ''' </summary>
    Private Sub Apc_VorBear_ValueChanged() Handles Apc_VorBear.ValueChanged
        If apc.connected Then
            apsin_puts("VOR:BEAR " + APConv.ToStr(Apc_VorBear.GetVal * Math.PI / (180)))
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' The percent in the control goes out as a fraction, so 30 is sent as 0.3.
    ''' </summary>
    Private Sub Apc_VorAm0_ValueChanged() Handles Apc_VorAm0.ValueChanged
        If apc.connected Then
            apsin_puts("VOR:AM0 " + APConv.ToStr(Apc_VorAm0.GetVal / 100))
        Else
            connectionerror()
        End If
    End Sub

    Private Sub Apc_VorAm1_ValueChanged() Handles Apc_VorAm1.ValueChanged
        If apc.connected Then
            apsin_puts("VOR:AM1 " + APConv.ToStr(Apc_VorAm1.GetVal / 100))
        Else
            connectionerror()
        End If
    End Sub
    ''' <summary>
    ''' Sent unscaled, unlike the AM depths.
    ''' </summary>
    Private Sub Apc_VorFm_ValueChanged() Handles Apc_VorFm.ValueChanged
        If apc.connected Then
            apsin_puts("VOR:FM:IND " + APConv.ToStr(Apc_VorFm.GetVal))
        Else
            connectionerror()
        End If
    End Sub


    ''' <summary>
    ''' Fills the AM0 control from a query reply, turning the fraction into percent ("0.4" becomes
    ''' 40). A failed query marks the device as not connected.
    ''' </summary>
    Public Sub ils90Cb(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = VI_SUCCESS Then
            Apc_IlsAm0.SetVal(APConv.StrToD(rcvStr) * 100)
        Else
            nothingConnected()
            MsgBox(LanguageHelper.getStringInCurrentLanguage("ils90Cb: no data received"))
        End If
    End Sub

    ''' <summary>
    ''' Same as ils90Cb, for the AM1 control.
    ''' </summary>
    Public Sub ils150Cb(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = VI_SUCCESS Then
            Apc_IlsAm1.SetVal(APConv.StrToD(rcvStr) * 100)
        Else
            nothingConnected()
            MsgBox(LanguageHelper.getStringInCurrentLanguage("ils150Cb: no data received"))
        End If
    End Sub


    ''' <summary>
    ''' On failure this callback only shows a message and leaves the connection state as it is.
    ''' </summary>
    Public Sub vorAm0Cb(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = VI_SUCCESS Then
            Apc_VorAm0.SetVal(APConv.StrToD(rcvStr) * 100)
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("vor30Cb: no data received"))
        End If
    End Sub
    ''' <summary>
    ''' Reply fraction shown as percent. A failure marks the device as not connected.
    ''' </summary>
    Public Sub vorAm1Cb(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = VI_SUCCESS Then
            Apc_VorAm1.SetVal(APConv.StrToD(rcvStr) * 100)
        Else
            nothingConnected()
            MsgBox(LanguageHelper.getStringInCurrentLanguage("vor9960Cb: no data received"))
        End If
    End Sub

    ''' <summary>
    ''' Shown unscaled, and a failure only shows a message.
    ''' </summary>
    Public Sub vorFMCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = VI_SUCCESS Then
            Apc_VorFm.SetVal(APConv.StrToD(rcvStr))
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("vorFmCb: no data received"))
        End If
    End Sub

    ''' <summary>
    ''' The reply is in radians and is shown in degrees, so 3.1416 becomes about 180.
    ''' </summary>
    Public Sub vorBearCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If result = VI_SUCCESS Then
            Apc_VorBear.SetVal(APConv.StrToD(rcvStr) / (Math.PI / 180))
        Else
            nothingConnected()
            MsgBox(LanguageHelper.getStringInCurrentLanguage("vorbearCb: no data received"))
        End If
    End Sub

    ''' <summary>
    ''' Enables the two depth controls only in manual mode of the active section: rbLocMan for LOC,
    ''' rbGsMan for GS. If ILS output is on, both outputs are switched off and ILSstartstop is
    ''' called. ILSstartstop decides by the button caption, so it starts again in the new mode only
    ''' if setBtnOff has changed that caption to the OFF text.
    ''' </summary>
    Public Sub ILSchooseMode()
        If rbIlsLoc.Checked Then
            If rbLocMan.Checked Then
                Apc_IlsAm0.Enabled = True
                Apc_IlsAm1.Enabled = True
            Else
                Apc_IlsAm0.Enabled = False
                Apc_IlsAm1.Enabled = False
            End If
        Else
            If rbGsMan.Checked Then
                Apc_IlsAm0.Enabled = True
                Apc_IlsAm1.Enabled = True
            Else
                Apc_IlsAm0.Enabled = False
                Apc_IlsAm1.Enabled = False
            End If
        End If
        If ILSstart.Text = LanguageHelper.getStringInCurrentLanguage("ON") Then
            setBtnOff(Me.ILSstart)
            apsin_puts("ILS:LOC OFF")
            apsin_puts("ILS:GS OFF")
            clearSLM(SLMEnum.ILS)
            Me.ILSstartstop()
        End If
    End Sub

    ''' <summary>
    ''' The button caption is the on/off state: the OFF caption means start, anything else means
    ''' stop. Starting switches the other section off before this one on, then sends the TEST mode
    ''' of the checked radio and queues AM0 and AM1 queries so the controls show the values the mode
    ''' set. Manual mode sends no TEST command and no query, keeping the values from the controls.
    ''' </summary>
    Public Sub ILSstartstop()

        If Me.ILSstart.Text = LanguageHelper.getStringInCurrentLanguage("OFF") Then
            ' The SLM flag is set before the connection check, so it is set even when
            ' connectionerror follows.
            setSLM(SLMEnum.ILS)
            If apc.connected Then
                setBtnOn(ILSstart)
                If rbIlsLoc.Checked Then
                    apsin_puts("ILS:GS OFF")
                    apsin_puts("ILS:LOC ON")

                    If rbLocCenterline.Checked Then
                        apsin_puts("ILS:LOC:TEST DDM0")
                        apc.AJob(New APQUERY("ILS:LOC:AM0?", AddressOf ils90Cb))
                        apc.AJob(New APQUERY("ILS:LOC:AM1?", AddressOf ils150Cb))
                    End If

                    If rbLocLeft.Checked Then
                        apsin_puts("ILS:LOC:TEST LEFT")
                        apc.AJob(New APQUERY("ILS:LOC:AM0?", AddressOf ils90Cb))
                        apc.AJob(New APQUERY("ILS:LOC:AM1?", AddressOf ils150Cb))
                    End If

                    If rbLocRight.Checked Then
                        apsin_puts("ILS:LOC:TEST RIGH")
                        apc.AJob(New APQUERY("ILS:LOC:AM0?", AddressOf ils90Cb))
                        apc.AJob(New APQUERY("ILS:LOC:AM1?", AddressOf ils150Cb))
                    End If

                    If rbLocFlag.Checked Then
                        apsin_puts("ILS:LOC:TEST FLAG")
                        apc.AJob(New APQUERY("ILS:LOC:AM0?", AddressOf ils90Cb))
                        apc.AJob(New APQUERY("ILS:LOC:AM1?", AddressOf ils150Cb))
                    End If
                Else
                    apsin_puts("ILS:LOC OFF")
                    apsin_puts("ILS:GS ON")

                    If rbGsAngle.Checked Then
                        apsin_puts("ILS:GS:TEST DDM0")
                        apc.AJob(New APQUERY("ILS:GS:AM0?", AddressOf ils90Cb))
                        apc.AJob(New APQUERY("ILS:GS:AM1?", AddressOf ils150Cb))
                    End If

                    If rbGsUp.Checked Then
                        apsin_puts("ILS:GS:TEST UP")
                        apc.AJob(New APQUERY("ILS:GS:AM0?", AddressOf ils90Cb))
                        apc.AJob(New APQUERY("ILS:GS:AM1?", AddressOf ils150Cb))
                    End If

                    If rbGsDown.Checked Then
                        apsin_puts("ILS:GS:TEST DOWN")
                        apc.AJob(New APQUERY("ILS:GS:AM0?", AddressOf ils90Cb))
                        apc.AJob(New APQUERY("ILS:GS:AM1?", AddressOf ils150Cb))
                    End If

                    If rbGsFlag.Checked Then
                        apsin_puts("ILS:GS:TEST FLAG")
                        apc.AJob(New APQUERY("ILS:GS:AM0?", AddressOf ils90Cb))
                        apc.AJob(New APQUERY("ILS:GS:AM1?", AddressOf ils150Cb))
                    End If
                End If
            Else
                connectionerror()
            End If
        Else
            setBtnOff(Me.ILSstart)
            apsin_puts("ILS:LOC OFF")
            apsin_puts("ILS:GS OFF")
            clearSLM(SLMEnum.ILS)
        End If
    End Sub

    ''' <summary>
    ''' Enables all four VOR controls only in manual mode. If VOR is on, it switches it off and
    ''' calls VORstartstop, which starts it again in the new mode under the same caption rule as
    ''' ILSchooseMode.
    ''' </summary>
    Public Sub VORchooseMode()
        If rbVorMan.Checked Then
            Apc_VorAm0.Enabled = True
            Apc_VorAm1.Enabled = True
            Apc_VorFm.Enabled = True
            Apc_VorBear.Enabled = True
        Else
            Apc_VorAm0.Enabled = False
            Apc_VorAm1.Enabled = False
            Apc_VorFm.Enabled = False
            Apc_VorBear.Enabled = False
        End If
        If Me.btnVORstart.Text = LanguageHelper.getStringInCurrentLanguage("ON") Then
            setBtnOff(Me.btnVORstart)
            apsin_puts("VOR OFF")
            clearSLM(SLMEnum.VOR)
            Me.VORstartstop()
        End If
    End Sub

    ''' <summary>
    ''' Caption-driven toggle as in ILSstartstop. Starting sends VOR ON, then the TEST mode of the
    ''' checked radio, and queues reads of AM0, AM1, FM index and bearing, whose callbacks refresh
    ''' the controls. Manual mode sends only VOR ON.
    ''' </summary>
    Public Sub VORstartstop()
        If Me.btnVORstart.Text = LanguageHelper.getStringInCurrentLanguage("OFF") Then
            setSLM(SLMEnum.VOR)
            If apc.connected Then
                setBtnOn(btnVORstart)
                apsin_puts("VOR ON")

                If rbVorNorth.Checked Then
                    apsin_puts("VOR:TEST NORTH")
                    apc.AJob(New APQUERY("VOR:AM0?", AddressOf vorAm0Cb))
                    apc.AJob(New APQUERY("VOR:AM1?", AddressOf vorAm1Cb))
                    apc.AJob(New APQUERY("VOR:FM:IND?", AddressOf vorFMCb))
                    apc.AJob(New APQUERY("VOR:BEAR?", AddressOf vorBearCb))
                End If

                If rbVorSouth.Checked Then
                    apsin_puts("VOR:TEST SOUTH")
                    apc.AJob(New APQUERY("VOR:AM0?", AddressOf vorAm0Cb))
                    apc.AJob(New APQUERY("VOR:AM1?", AddressOf vorAm1Cb))
                    apc.AJob(New APQUERY("VOR:FM:IND?", AddressOf vorFMCb))
                    apc.AJob(New APQUERY("VOR:BEAR?", AddressOf vorBearCb))
                End If

                If rbVorEast.Checked Then
                    apsin_puts("VOR:TEST EAST")
                    apc.AJob(New APQUERY("VOR:AM0?", AddressOf vorAm0Cb))
                    apc.AJob(New APQUERY("VOR:AM1?", AddressOf vorAm1Cb))
                    apc.AJob(New APQUERY("VOR:FM:IND?", AddressOf vorFMCb))
                    apc.AJob(New APQUERY("VOR:BEAR?", AddressOf vorBearCb))
                End If

                If rbVorWest.Checked Then
                    apsin_puts("VOR:TEST WEST")
                    apc.AJob(New APQUERY("VOR:AM0?", AddressOf vorAm0Cb))
                    apc.AJob(New APQUERY("VOR:AM1?", AddressOf vorAm1Cb))
                    apc.AJob(New APQUERY("VOR:FM:IND?", AddressOf vorFMCb))
                    apc.AJob(New APQUERY("VOR:BEAR?", AddressOf vorBearCb))
                End If

                If rbVorTest1.Checked Then
                    apsin_puts("VOR:TEST 1")
                    apc.AJob(New APQUERY("VOR:AM0?", AddressOf vorAm0Cb))
                    apc.AJob(New APQUERY("VOR:AM1?", AddressOf vorAm1Cb))
                    apc.AJob(New APQUERY("VOR:FM:IND?", AddressOf vorFMCb))
                    apc.AJob(New APQUERY("VOR:BEAR?", AddressOf vorBearCb))
                End If

                If rbVorTest2.Checked Then
                    apsin_puts("VOR:TEST 2")
                    apc.AJob(New APQUERY("VOR:AM0?", AddressOf vorAm0Cb))
                    apc.AJob(New APQUERY("VOR:AM1?", AddressOf vorAm1Cb))
                    apc.AJob(New APQUERY("VOR:FM:IND?", AddressOf vorFMCb))
                    apc.AJob(New APQUERY("VOR:BEAR?", AddressOf vorBearCb))
                    Exit Sub
                End If
            Else : connectionerror()
            End If
        Else
            setBtnOff(Me.btnVORstart)
            apsin_puts("VOR OFF")
            clearSLM(SLMEnum.VOR)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the chirp. With CHIRP already flagged, it returns to fixed frequency and clears the
    ''' flag. Otherwise it resends center frequency, count, sweep time and period from the controls,
    ''' then starts either a continuous chirp or a finite one that is watched for completion.
    ''' Without a connection nothing happens.
    ''' </summary>
    Private Sub btnChirpStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChirpStart.Click
        If apc.connected Then
            If isSLM(SLMEnum.CHIRP) Then
                apsin_puts("FREQ:MODE FIX")
                clearSLM(SLMEnum.CHIRP)
                setBtnOff(btnChirpStart)
                Exit Sub
            End If

            ' The control is in MHz and this command takes Hz, so 100 becomes 100000000. The query
            ' queued next reads the value back through chirFreqCentCb.
            apsin_puts("FREQ:CENT " + (ChirpCenterFreq.GetVal() * 1000000.0).ToString(), ReplaceID.NONE)
            apc.AJob(New APQUERY("FREQ:CENT?", AddressOf chirFreqCentCb))

            ' Called with Nothing arguments only to resend the count setting before the mode
            ' changes.
            chirpCountInf_CheckedChanged(Nothing, Nothing)
            ChirpSweTime_Change()
            ChirpRepetitionPeriod_Change()

            ' A finite count with continuous trigger and immediate source is run as a single INIT
            ' and watched for its end. The transition filters latch only the 1-to-0 change of the
            ' bit with weight 8. The event register is read and discarded to clear stale events
            ' before the sweep starts. apsinpoll then polls it and calls SweFreqStopCb.
            If rbTrigContOn.Checked And rbTrigSourImm.Checked And Not (chirpCountInf.Checked) Then
                apsin_puts("STAT:OPER:PTR 0")          'Set Positive Transisition Register to 0
                apsin_puts("STAT:OPER:NTR 8")          'Set Negative Transisition Register to 8
                apc.AJob(New APQUERY("STAT:OPER:EVEN?", AddressOf APQUERY.DiscResp))
                apsin_puts("INIT:CONT OFF")
                apsin_puts("ABOR")                     ' FInish sweep
                apsin_puts("FREQ:MODE CHIR")
                apsin_puts("INIT")
                apsinpoll.StartPollStatOperEven(AddressOf SweFreqStopCb)
            Else
                ' In the other cases INIT is sent only without continuous trigger, since
                ' continuous mode runs on its own.
                If rbTrigContOn.Checked Then
                    apsin_puts("INIT:CONT ON")
                Else
                    apsin_puts("INIT:CONT OFF")
                End If
                apsin_puts("FREQ:MODE CHIR")
                If rbTrigContOn.Checked = False Then
                    apsin_puts("INIT")
                End If
            End If
            setSLM(SLMEnum.CHIRP)
            setBtnOn(btnChirpStart)
        End If
    End Sub


    ''' <summary>
    ''' Resends the chirp mode only while the CHIRP flag is set, so an inactive chirp is not
    ''' started.
    ''' </summary>
    Private Sub chirpRestart()
        If isSLM(SLMEnum.CHIRP) Then
            apsin_puts("FREQ:MODE CHIR")
        End If
    End Sub

    ''' <summary>
    ''' Sends the value with an explicit MHZ unit, unlike the Hz form used in btnChirpStart_Click.
    ''' </summary>
    Private Sub ChirpCenterFreq_Request() Handles ChirpCenterFreq.ValueChanged
        apsin_puts("FREQ:CENT " + APConv.ToStr(ChirpCenterFreq.GetVal()) + "MHZ")
    End Sub


    Private Sub ChirpFreqSpan_Request() Handles ChirpFreqSpan.ValueChanged
        apsin_puts("FREQ:SPAN " + APConv.ToStr(ChirpFreqSpan.GetVal()) + "MHZ")
    End Sub

    ''' <summary>
    ''' Writes polled span values only when they differ from the control.
    ''' </summary>
    Private Sub ChirpFreqSpan_Update(ByVal val_mhz As Double) Handles apsinpoll.freq_span_changed
        If ChirpFreqSpan.GetVal() <> val_mhz Then ChirpFreqSpan.SetVal(val_mhz)
    End Sub


    ''' <summary>
    ''' Same comparison for the polled center frequency.
    ''' </summary>
    Private Sub ChirpFreqCentre_Update(ByVal val_mhz As Double) Handles apsinpoll.freq_cent_changed
        If ChirpCenterFreq.GetVal() <> val_mhz Then ChirpCenterFreq.SetVal(val_mhz)
    End Sub

    ''' <summary>
    ''' The control value is sent with an "ms" unit.
    ''' </summary>
    Private Sub ChirpSweTime_Change() Handles ChirpSweTime.ValueChanged
        apsin_puts("CHIR:TIME " + APConv.ToStr(ChirpSweTime.GetVal()) + "ms")
    End Sub

    ''' <summary>
    ''' Also sent in "ms", and also resent from btnChirpStart_Click before each start.
    ''' </summary>
    Private Sub ChirpRepetitionPeriod_Change() Handles ChirpRepetitionPeriod.ValueChanged
        apsin_puts("CHIR:PER " + APConv.ToStr(ChirpRepetitionPeriod.GetVal()) + "ms")
    End Sub

End Class
