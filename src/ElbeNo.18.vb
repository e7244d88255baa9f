' Keeps the form's chirp, dual-channel, blanking and synchronized-sweep controls in step with the
' signal generator. Queries go out through apc as APQUERY jobs, and their replies come back
' through the ...Cb and sweep...Callback methods, which parse the reply string and set the
' controls or mySyncSweepData. User edits go the other way: CheckedChanged and ValueChanged
' handlers build command strings and send them with apsin_puts. Setting a control from a callback
' can raise its change handler, which sends a command back to the device. The sync-sweep path
' depends on CurrentChannel being advanced between per-channel replies.
Imports ApControl
Imports System.Diagnostics
Imports MessagingToolkit
Imports MessagingToolkit.Barcode
Imports ZipHelper
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices.ComTypes
Imports System.Threading.Thread
Imports System.DirectoryServices

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

#Region "settings"

    ''' <summary>
    ''' Reply handler for the chirp centre frequency; an empty reply leaves the control unchanged.
    ''' </summary>
    Public Sub chirFreqCentCb(ByVal result As ViStatus, ByVal rcvStr As String)
        System.Diagnostics.Trace.WriteLine("-->chirFreqCentCb " & rcvStr)
        If Not rcvStr = "" Then
            Dim Freq As Double = APConv.StrToD(rcvStr)
            ' The parsed value is divided by one million before display, so a reply of 1500000000
            ' shows as 1500.
            Freq /= 1000000.0
            System.Diagnostics.Trace.WriteLine("   " & Freq.ToString)
            ChirpCenterFreq.SetVal(Freq, True)
        End If
    End Sub

    Public Sub chirFreqSpanCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If Not rcvStr = "" Then
            ' Divided by one million in the same way as the centre frequency, so 250000000 shows
            ' as 250.
            Dim Freq As Double = APConv.StrToD(rcvStr)
            Freq /= 1000000.0
            ChirpFreqSpan.SetVal(Freq, True)
        End If
    End Sub

    Public Sub chirFreqTimeCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If Not rcvStr = "" Then
            Dim time As Double = APConv.StrToD(rcvStr)
            ' The reply is multiplied by 1000 before display, so 0.002 shows as 2.
            time *= 1000.0
            ChirpSweTime.SetVal(time, True)
        End If
    End Sub


    Public Sub chirpRepetitionPeriodCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If Not rcvStr = "" Then
            Dim time As Double = APConv.StrToD(rcvStr)
            ' Scaled by 1000 like the sweep time, so 0.01 shows as 10.
            time *= 1000.0
            ChirpRepetitionPeriod.SetVal(time, True)
        End If
    End Sub

    Private Sub chirpCountInf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chirpCountInf.CheckedChanged
        ' The infinite setting disables the numeric box, and unchecking resends the box's current
        ' value. Because of that, the finite count the device used before is not needed again.
        If chirpCountInf.Checked Then
            chirpCount.Enabled = False
            apsin_puts("CHIR:COUN INF")
        Else
            chirpCount.Enabled = True
            apsin_puts("CHIR:COUN " & chirpCount.Value.ToString())
        End If
    End Sub

    Private Sub chirpCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chirpCount.ValueChanged
        ' Each count edit is sent at once and restarts the chirp. This also fires when chirCountCb
        ' writes Value, provided the value actually changes.
        apsin_puts("CHIR:COUN " & chirpCount.Value.ToString())
        Call chirpRestart()
    End Sub

    Private Sub chirpBiDir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chirpBiDir.CheckedChanged
        Call setDir()
        Call chirpRestart()
    End Sub

    ''' <summary>
    ''' Maps the two check boxes to one of four direction words: bidirectional with down gives DU,
    ''' bidirectional with up gives UD, and the others give plain DOWN or UP.
    ''' </summary>
    Private Sub setDir()
        If chirpBiDir.Checked Then
            If chirpDirDown.Checked Then
                apsin_puts("CHIR:DIR DU")
            Else
                apsin_puts("CHIR:DIR UD")
            End If
        Else
            If chirpDirDown.Checked Then
                apsin_puts("CHIR:DIR DOWN")
            Else
                apsin_puts("CHIR:DIR UP")
            End If
        End If

    End Sub

    Private Sub chirpDirDown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chirpDirDown.CheckedChanged
        setDir()
        Call chirpRestart()
    End Sub

    ''' <summary>
    ''' The four tests are independent, so a later match overrides an earlier one. Assigning these
    ''' check boxes raises their CheckedChanged handlers when the state changes, and those handlers
    ''' send CHIR:DIR and call chirpRestart.
    ''' </summary>
    Private Sub chirpDirCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If rcvStr.Contains("DOWN") Then
            chirpDirDown.Checked = True
            chirpBiDir.Checked = False
        End If

        If rcvStr.Contains("UP") Then
            chirpDirUp.Checked = True
            chirpBiDir.Checked = False
        End If

        If rcvStr.Contains("UD") Then
            chirpDirUp.Checked = True
            chirpBiDir.Checked = True
        End If

        If rcvStr.Contains("DU") Then
            chirpDirDown.Checked = True
            chirpBiDir.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The minimum and maximum should arrive before chirCountCb. NumericUpDown throws if Value is
    ''' set outside its current range, and the value is converted from Double to the box's Decimal.
    ''' </summary>
    Private Sub chirCountMinCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If Not rcvStr = "" Then
            chirpCount.Minimum = APConv.StrToD(rcvStr)
        End If
    End Sub

    Private Sub chirCountMaxCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If Not rcvStr = "" Then
            chirpCount.Maximum = APConv.StrToD(rcvStr)
        End If
    End Sub

    Private Sub chirCountCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If Not rcvStr = "" Then
            ' A reply containing INF disables the numeric box and ticks the infinite check box.
            ' Any other non-empty reply is parsed as the finite count.
            If rcvStr.Contains("INF") Then
                chirpCount.Enabled = False
                chirpCountInf.Checked = True
            Else
                chirpCount.Enabled = True
                chirpCount.Value = APConv.StrToD(rcvStr)
                chirpCountInf.Checked = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Reads the device's mode reply by substring. Every test below is separate, so a reply can
    ''' switch several buttons at once. The chirp test also sets or clears the chirp flag through
    ''' setSLM and clearSLM.
    ''' </summary>
    Private Sub chirpStatOn(ByVal result As ViStatus, ByVal rcvStr As String)
        If rcvStr.Contains("CHIR") Then
            setBtnOn(btnChirpStart)
            setSLM(SLMEnum.CHIRP)
        Else
            setBtnOff(btnChirpStart)
            clearSLM(SLMEnum.CHIRP)
        End If

        If rcvStr.Contains("SWE") Then
            setBtnOn(btnsweep)
        End If

        If rcvStr.Contains("LIST") Then
            setBtnOn(btnLsweep)
            cbFreqModeList.Checked = True
        End If

        ' Only a reply containing FIX turns the sweep button off; a reply with neither SWE nor FIX
        ' leaves it as it was.
        If rcvStr.Contains("FIX") Then
            setBtnOff(btnsweep)
        End If
    End Sub

    Private Sub tabs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabs.Click

        ' Choosing any tab other than the first stops the automatic search.
        If tabs.SelectedIndex > 0 Then
            StopAutoSearch()
        End If

    End Sub

    Private Sub cbLoNoiseCb(ByVal result As ViStatus, ByVal rcvstr As String)
        ' Only the exact reply "1" ticks the box; every other reply, including an empty one,
        ' clears it.
        If rcvstr = "1" Then
            cbLoNoise.Checked = True
        Else
            cbLoNoise.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same substring tests as the frequency part of chirpStatOn, applied to the power sweep
    ''' buttons.
    ''' </summary>
    Private Sub powModeCb(ByVal result As ViStatus, ByVal rcvStr As String)

        If rcvStr.Contains("SWE") Then
            setBtnOn(btnpsweep)
        End If

        If rcvStr.Contains("LIST") Then
            setBtnOn(btnLsweep)
            cbPowModeList.Checked = True
        End If

        If rcvStr.Contains("FIX") Then
            setBtnOff(btnpsweep)
        End If
    End Sub


    Private Sub cbLoNoise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLoNoise.CheckedChanged
        ' While silentSet is True the box changes only the display and sends nothing, which keeps
        ' programmatic updates from echoing back to the device.
        If Not silentSet Then
            If cbLoNoise.Checked Then
                Appwr1.DigitsFrac = 3
                Appwr1.MinStep = 0.001     'Security to avoid decimals that are not accepted by Ap2Si
                apsin_puts("POW:ALC:LOWN ON")
            Else
                apsin_puts("POW:ALC:LOWN OFF")
                ' Leaving low-noise mode returns to two decimals and rounds the shown level to
                ' match. For example, -5.237 becomes -5.24, and SetVal is called with False.
                Appwr1.DigitsFrac = 2
                Appwr1.MinStep = APSINsettings.range_settings.POW_STEP
                Appwr1.SetVal(Math.Round(Appwr1.GetVal(), 2), False)
            End If
        End If
    End Sub

    Private Sub setMultiChannelSelection()
        ' When the user has chosen to ignore the device configuration, the selected channel is not
        ' read back.
        If Not cbIgnoreDeviceConfig.Checked Then
            apc.AJob(New APQUERY("SOUR:SEL?", AddressOf setSelectedChannelCallback))
        End If
    End Sub

    Public Sub setControlVisibility(ByRef obj As Object, ByVal visible As Boolean)
        ToolStrip1.Show()
        Standard.Show()
        ToolStripChanSelectionLbl.Visible = True
        obj.Visible = visible
    End Sub

    Private Sub setSelectedChannelCallback(ByVal vi As ViStatus, ByVal RcvStr As String)
        ' The combo box is zero-based while the device reports channels from 1, so a reply of "2"
        ' selects index 1. A reply that fails to parse, or names the channel already shown,
        ' changes nothing.
        If vi = ViStatus.VI_SUCCESS Then
            Dim labelFont As Font = ToolStripChanSelectionLbl.Font
            Dim labelBackgroundColor As Color
            Dim labelForegroundColor As Color

            If GuiSupplier = "Solbeno" Then
                labelBackgroundColor = Color.MediumBlue
                labelForegroundColor = Color.White
            Else
                labelBackgroundColor = Color.Red
                labelForegroundColor = Color.Black
            End If
            Dim newSelectedChannel As Integer = 1
            If Integer.TryParse(RcvStr, newSelectedChannel) And Not (combobox_SelectedChannel.SelectedIndex + 1 = newSelectedChannel) Then
                selectedChannel = newSelectedChannel
                combobox_SelectedChannel.SelectedIndex = newSelectedChannel - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads fixed character positions of the serial: index 0, 1 and 12. Every part of the
    ''' condition is evaluated because Or and And do not short-circuit, so the serial must be at
    ''' least 13 characters long. When the test passes, the second CW tab is inserted at position 2
    ''' if it is absent, and isDual becomes True. That flag gates the channel-2 frequency and phase
    ''' commands.
    ''' </summary>
    Private Sub switchDualTab(ByVal serial As String)

        If (((serial(0) = ("3"c)) Or (serial(0) = "6"c)) And (serial(1) = "2"c)) And ((serial(12) = "4"c) Or (serial(12) = "5"c)) Then
            If tabs.TabPages.Contains(tbCW2) = False Then
                tabs.TabPages.Insert(2, tbCW2)
            End If

            gpRefOutp2.Visible = True
            ' A '5' at index 12 hides the first reference output and the second reference
            ' selection. A '4' shows both.
            If serial(12) = "5" Then
                gpRefOutp.Visible = False
                gpRefSel2.Visible = False
                panelRef2.Visible = False
            Else
                gpRefOutp.Visible = True
                gpRefSel2.Visible = True
                panelRef2.Visible = True
            End If
            isDual = True
        Else
            If tabs.TabPages.Contains(tbCW2) = True Then
                tabs.TabPages.Remove(tbCW2)
            End If
            gpRefOutp2.Visible = False
            gpRefSel2.Visible = False
            panelRef2.Visible = False
            gpRefOutp.Visible = True
            isDual = False
        End If
    End Sub

    ''' <summary>
    ''' Needs a serial of at least six characters. The character at index 5 decides whether the
    ''' blanking boxes appear and whether the poller reads sweep blanking.
    ''' </summary>
    Private Sub setSweepBlankCheckBoxes(ByVal serial As String)
        If serial(5) = "4" Then
            FreqSweepBlanCb.Visible = True
            PowSweepBlanCb.Visible = True
            ListSweepBlanCb.Visible = True
            hasOptionFS = True
            apsinpoll.PollSweBlan = True  ' gives poss to load register for sweep blanking. 
        Else
            FreqSweepBlanCb.Visible = False
            PowSweepBlanCb.Visible = False
            ListSweepBlanCb.Visible = False
            hasOptionFS = False
            apsinpoll.PollSweBlan = False
        End If

        ' This method only ever sets hasOptionSOC to True; for other characters it leaves the flag
        ' as it was.
        If serial(5) = "L" Or serial(5) = "M" Then
            hasOptionSOC = True
        End If
    End Sub


    Private Sub apfreq1b_freqchange() Handles apfreq1b.ValueChanged
        apsinpoll.pause()
        Dim fstr As String
        ' With the lock on, channel 2 follows channel 1 at the offset captured when the lock was
        ' set. For example, with f1=1000 and f2=900 the offset is 100, and moving f1 to 1050 sets
        ' f2 to 950. If the new f2 would fall outside apfreq2's range, channel 1 is put back to f2
        ' plus the offset instead.
        If cbFreqLock.Checked Then
            Dim f2 As Double = apfreq1b.GetVal() - deltaApfreq1_2
            If f2 >= apfreq2.MinVal And f2 <= apfreq2.MaxVal Then
                apfreq2.SetVal(f2, False)
            Else                                                 ' Not possible to move the two channels with the same offset.
                f2 = apfreq2.GetVal() + deltaApfreq1_2        ' restore Freq channel 1
                apfreq1b.SetVal(f2, False)
            End If
        End If
        ' The command is sent after any restore, so the device receives the channel-1 value that
        ' is finally shown.
        fstr = APConv.ToStr(apfreq1b.GetVal())
        apsin_puts("SOUR1:FREQ " & fstr)
    End Sub

    Private Sub apfreq2_freqchange() Handles apfreq2.ValueChanged
        apsinpoll.pause()
        ' Channel 2 commands are sent only when switchDualTab found a dual unit.
        If isDual Then
            Dim fstr = APConv.ToStr(apfreq2.GetVal())
            Console.WriteLine("Freq 2 Changed " + fstr)
            apsin_puts("SOUR2:FREQ " + fstr)
        End If
    End Sub

    Private Sub Apphase1b_changed() Handles Apphase1b.ValueChanged
        apsinpoll.pause()
        Dim phstr As String
        ' The phase lock works like the frequency lock but has no range check, so channel 2 always
        ' moves by the same change.
        If cbPhaseLock.Checked Then
            Apphase2.SetVal(Apphase1b.GetVal() - deltaApphase1_2, False)
        End If
        phstr = APConv.ToStr(Apphase1b.GetVal())
        apsin_puts("SOUR1:PHAS:ADJ " & phstr & " DEG")
    End Sub

    Private Sub Apphase2_changed() Handles Apphase2.ValueChanged
        apsinpoll.pause()
        If isDual Then
            Dim phstr As String = APConv.ToStr(Apphase2.GetVal())
            apsin_puts("SOUR2:PHAS:ADJ " & phstr & " DEG")
        End If
    End Sub

    Private Sub btnModAllb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModAllb.Click
        btnModAll_Click(Nothing, Nothing)
    End Sub

    Private Sub btnrfonoffb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrfonoffb.Click
        rfonoffDual()
    End Sub


    Private Sub btnPhaseSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhaseSync.Click
        ' Copies the channel-1 value and zeroes the stored offset, so a later lock starts from
        ' equal values until the lock box recaptures the offset.
        Apphase2.SetVal(Apphase1b.GetVal(), False)
        deltaApphase1_2 = 0.0
    End Sub

    Private Sub btnFreqSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreqSync.Click
        apfreq2.SetVal(apfreq1b.GetVal(), False)
        deltaApfreq1_2 = 0.0
    End Sub

    Private Sub cbFreqLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFreqLock.CheckedChanged
        If cbFreqLock.Checked Then
            apfreq2.Enabled = False
            ' The offset is f1 minus f2 at the moment of locking. Channel 2 is disabled so that
            ' from then on only channel 1 drives both.
            deltaApfreq1_2 = -apfreq2.GetVal() + apfreq1b.GetVal
        Else
            apfreq2.Enabled = True
        End If
    End Sub

    Private Sub cbPhaseLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPhaseLock.CheckedChanged
        If cbPhaseLock.Checked Then
            Apphase2.Enabled = False
            deltaApphase1_2 = -Apphase2.GetVal() + Apphase1b.GetVal
        Else
            Apphase2.Enabled = True
        End If
    End Sub

    Private Sub AutoUpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoUpdateButton.Click

        ' When checkForUpdate returns True the form closes. Otherwise the update button is hidden,
        ' and the tool strips are hidden too unless the channel label, which setControlVisibility
        ' shows, still needs them.
        If checkForUpdate(getStrFromPage(), False) Then
            Me.Close()
        Else
            AutoUpdateButton.Visible = False
            If Not ToolStripChanSelectionLbl.Visible Then
                Standard.Visible = False
                ToolStrip1.Visible = False
            End If

        End If
    End Sub

    Private Sub btnDeviceCustomName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeviceCustomName.Click
        If apc.connected Then
            Dim pw As New passwordBox(LanguageHelper.getStringInCurrentLanguage("Rename Device"), LanguageHelper.getStringInCurrentLanguage("Enter new name for device"), LanguageHelper.getStringInCurrentLanguage("none"), False)
            pw.ShowDialog()
            ' Entering the localized word for "none" clears the name to an empty string.
            If pw.returnString.ToLower = LanguageHelper.getStringInCurrentLanguage("none") Then
                pw.returnString = ""
            End If
            If Not pw.cancel Then
                ' Embedded double quotes are doubled, as SCPI string literals require, so My "Gen"
                ' is sent as "My ""Gen""".
                apsin_puts("syst:name """ + pw.returnString.Replace("""", """""") + """")
            End If
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Please connect to device first!"))
        End If
    End Sub

    Private Sub selectedChannel_IndexChanged(sender As Object, e As EventArgs)
    End Sub

#End Region

#Region "BlankingSetting"
    Private Sub cbChirpBlankRF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChirpBlankRF.CheckedChanged
        If cbChirpBlankRF.Checked Then 'Chirp Blank
            apsin_puts("CHIR:BLAN ON")
        Else
            apsin_puts("CHIR:BLAN OFF")
        End If
    End Sub

    Private Sub FreqSweepBlanCb_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles FreqSweepBlanCb.CheckedChanged
        If FreqSweepBlanCb.Checked Then
            apsin_puts("SWE:BLAN 1")
        Else
            apsin_puts("SWE:BLAN 0")
        End If

    End Sub

    Private Sub PowSweepBlanCb_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles PowSweepBlanCb.CheckedChanged
        If PowSweepBlanCb.Checked Then
            apsin_puts("SWE:BLAN 1")
        Else
            apsin_puts("SWE:BLAN 0")
        End If
    End Sub

    ''' <summary>
    ''' Runs on the poller's sweep_blanking_changed event and mirrors one device flag into both the
    ''' frequency and power boxes. Assigning Checked raises CheckedChanged, which sends SWE:BLAN
    ''' back to the device.
    ''' </summary>
    Private Sub FreqSweepBlanCb_Update(ByVal blank As Boolean) Handles apsinpoll.sweep_blanking_changed

        If FreqSweepBlanCb.Checked <> blank Then
            FreqSweepBlanCb.Checked = blank
        End If

        If PowSweepBlanCb.Checked <> blank Then
            PowSweepBlanCb.Checked = blank
        End If

    End Sub

    Private Sub ListSweepBlanCb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListSweepBlanCb.CheckedChanged
        If ListSweepBlanCb.Checked Then
            ' Unlike the other blanking boxes, this one queues APWRITE jobs directly with
            ' ReplaceID.NONE instead of going through apsin_puts.
            apc.AJob(New APWRITE("SWE:BLAN 1", New APWRITE.CallbackDel(AddressOf doNothingCallback), ReplaceID.NONE))
        Else
            apc.AJob(New APWRITE("SWE:BLAN 0", Nothing, ReplaceID.NONE))
        End If
    End Sub

    Private Sub doNothingCallback() 'used for callback when nothing should happen
        'do nothing
    End Sub

#Region "SweepSettings"


    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSyncSweepSettings.Click
        ' When a refresh is due, every channel's sweep limits are read first, then the shared
        ' settings. The per-channel callbacks all write to CurrentChannel, which only the *OPC?
        ' callback queued after each channel's block advances. The values therefore reach the
        ' right channel as long as replies are handled in queue order.
        If mySyncSweepData.doSettingsUpdate Then

            ' CurrentChannel is prepared here, before the first channel's replies arrive.
            mySyncSweepData.initCurrentChannel()
            Dim firstSelChan As Integer = mySyncSweepData.getFirstSelectedChannel
            ' loop through all channels
            For i As Integer = 1 To nChannels
                apc.AJob(New APQUERY("SOUR" & i.ToString & ":FREQ:STAR?", New APQUERY.CallbackDel(AddressOf sweepFreqStartCallback)))
                apc.AJob(New APQUERY("SOUR" & i.ToString & ":FREQ:STOP?", New APQUERY.CallbackDel(AddressOf sweepFreqStopCallback)))
                apc.AJob(New APQUERY("SOUR" & i.ToString & ":POW:STAR?", New APQUERY.CallbackDel(AddressOf sweepPowStartCallback)))
                apc.AJob(New APQUERY("SOUR" & i.ToString & ":POW:STOP?", New APQUERY.CallbackDel(AddressOf sweepPowStopCallback)))
                apc.AJob(New APQUERY("SOUR" & i.ToString & ":LIST:DIR?", New APQUERY.CallbackDel(AddressOf sweepListDirCallback)))
                apc.AJob(New APQUERY("*OPC?", New APQUERY.CallbackDel(AddressOf setSweepSettingsToNextChannel)))
            Next
            ' The settings shared by all channels are read only from the first selected channel.
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":SWE:BLAN?", New APQUERY.CallbackDel(AddressOf sweepTriggerBlankingCallback)))
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":SWE:BLAN:INV?", New APQUERY.CallbackDel(AddressOf sweepBlankingCallback)))
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":SWE:COUN?", New APQUERY.CallbackDel(AddressOf sweepNumRepetitionsCallback)))
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":SWE:SPAC?", New APQUERY.CallbackDel(AddressOf sweepSpacingCallback)))
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":SWE:DIR?", New APQUERY.CallbackDel(AddressOf sweepDirectionCallback)))
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":POW:ALC:HOLD:AUTO?", New APQUERY.CallbackDel(AddressOf sweepAlcHoldCallback)))
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":SWE:DWEL?", New APQUERY.CallbackDel(AddressOf sweepOnTimeCallback)))
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":SWE:DEL?", New APQUERY.CallbackDel(AddressOf sweepOffTimeCallback)))
            apc.AJob(New APQUERY("SOUR" & firstSelChan.ToString & ":SWE:POIN?", New APQUERY.CallbackDel(AddressOf sweepNumPointsCallback)))
            apc.AJob(New APQUERY("TRIG:OUTP:VAL:SOUR?", New APQUERY.CallbackDel(AddressOf sweepValidOutCallback)))
            mySyncSweepData.setSettingsUpdateOff()
        End If
        ' Queued whether or not a refresh ran, so the dialog opens after all pending replies, or
        ' straight away with the data already held.
        apc.AJob(New APQUERY("*OPC?", New APQUERY.CallbackDel(AddressOf showSyncSweepDialog)))
    End Sub

    Private Sub sweepFreqStartCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim freq As Double
        If Not APConv.TryStrToD(rcvStr, freq) Then Return
        ' If parsing fails, nothing is stored. The Try covers a CurrentChannel that is outside
        ' Channels.
        Try : mySyncSweepData.Channels(mySyncSweepData.CurrentChannel).START_FREQ = freq : Catch ex As Exception : End Try
    End Sub

    Private Sub sweepFreqStopCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim freq As Double
        ' If parsing fails, freq keeps its default of 0 and 0 is stored. The same applies to the
        ' two power callbacks below.
        Try : freq = APConv.StrToD(rcvStr) : Catch ex As Exception : End Try
        Try : mySyncSweepData.Channels(mySyncSweepData.CurrentChannel).STOP_FREQ = freq : Catch ex As Exception : End Try
    End Sub

    Private Sub sweepPowStartCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim pow As Double
        Try : pow = APConv.StrToD(rcvStr) : Catch ex As Exception : End Try
        Try : mySyncSweepData.Channels(mySyncSweepData.CurrentChannel).START_POW = pow : Catch ex As Exception : End Try
    End Sub

    Private Sub sweepPowStopCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim pow As Double
        Try : pow = APConv.StrToD(rcvStr) : Catch ex As Exception : End Try
        Try : mySyncSweepData.Channels(mySyncSweepData.CurrentChannel).STOP_POW = pow : Catch ex As Exception : End Try
    End Sub

    Private Sub sweepBlankingCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Try
            ' OFF maps to NONE and THIS to INDIVIDUAL. Any other reply, including an empty one,
            ' maps to COMMON.
            If (rcvStr.Contains("OFF")) Then
                mySyncSweepData.RfBlanking = RF_BLANKING.NONE
            ElseIf (rcvStr.Contains("THIS")) Then
                mySyncSweepData.RfBlanking = RF_BLANKING.INDIVIDUAL
            Else
                mySyncSweepData.RfBlanking = RF_BLANKING.COMMON
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sweepListDirCallback(ByVal status As ViStatus, ByVal rcvstr As String)
        Try
            ' Anything that is neither UP nor DOWN is stored as RAND.
            If (rcvstr.Contains("UP")) Then
                mySyncSweepData.Channels(mySyncSweepData.CurrentChannel).LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
            ElseIf (rcvstr.Contains("DOWN")) Then
                mySyncSweepData.Channels(mySyncSweepData.CurrentChannel).LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
            Else
                mySyncSweepData.Channels(mySyncSweepData.CurrentChannel).LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sweepTriggerBlankingCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim blank As Integer
        Try
            ' A reply of 1 is stored as -1, which is the integer value of VB True, and anything
            ' else as 0. If parsing fails, the default 0 is stored.
            If APConv.StrToI32(rcvStr) = 1 Then blank = -1 Else blank = 0
        Catch ex As Exception
        End Try
        Try : mySyncSweepData.TriggerBlanking = blank : Catch ex As Exception : End Try
    End Sub

    Private Sub sweepNumPointsCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim numPoints As Integer
        ' A reply that is not a plain integer is ignored and Points keeps its previous value.
        If Not Integer.TryParse(rcvStr, numPoints) Then Return
        Try : mySyncSweepData.Points = numPoints : Catch ex As Exception : End Try
    End Sub

    Private Sub sweepNumRepetitionsCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Try
            ' An infinite reply sets only the flag and leaves Repetitions at its previous value.
            If rcvStr.Contains("INF") Then
                mySyncSweepData.InfiniteRepetitions = True
            Else
                Dim repTimes As Integer = APConv.StrToI32(rcvStr)
                mySyncSweepData.Repetitions = repTimes
                mySyncSweepData.InfiniteRepetitions = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sweepValidOutCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Try
            If rcvStr.Contains("ALL") Then
                ' A reply containing ALL is stored as 0; any other reply must be an integer.
                mySyncSweepData.ValidOut = 0
            Else
                Dim trigOut As Integer = APConv.StrToI32(rcvStr)
                mySyncSweepData.ValidOut = trigOut
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sweepSpacingCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Try
            If rcvStr.Contains("LIN") Then
                mySyncSweepData.SweepModeLin = True
            Else
                mySyncSweepData.SweepModeLin = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sweepDirectionCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Try
            If rcvStr.Contains("RAND") Then
                mySyncSweepData.SweepRandom = True
            Else
                mySyncSweepData.SweepRandom = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sweepAlcHoldCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim onOff As Integer
        Try
            ' Same 1-to--1 mapping as the trigger blanking callback, with 0 stored when parsing
            ' fails.
            If APConv.StrToI32(rcvStr) = 1 Then onOff = -1 Else onOff = 0
        Catch ex As Exception
        End Try
        Try : mySyncSweepData.AlcHold = onOff : Catch ex As Exception : End Try
    End Sub

    Private Sub sweepOnTimeCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Try
            Dim onTime As Double = APConv.StrToD(rcvStr)
            ' Converted to milliseconds, so a reply of 0.005 gives 5.
            mySyncSweepData.OnTimeMs = onTime * 1000
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sweepOffTimeCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Try
            Dim offTime As Double = APConv.StrToD(rcvStr)
            mySyncSweepData.OffTimeMs = offTime * 1000
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' The *OPC? reply marks the end of one channel's block of queries, and the next channel's
    ''' replies go to the next index.
    ''' </summary>
    Private Sub setSweepSettingsToNextChannel(ByVal status As ViStatus, rcvstr As String)
        mySyncSweepData.incrementCurrentChannel()
    End Sub


    Private Sub showSyncSweepDialog(ByVal status As ViStatus, ByVal rcvStr As String)
        openSyncSweepDialog()
    End Sub

    Private Sub openSyncSweepDialog()
        Dim newSyncSweepForm As New SyncSweep
        ' The current range limits are copied in before the dialog reads the shared data.
        mySyncSweepData.RangeSettings = APSINsettings.range_settings
        newSyncSweepForm.Show(mySyncSweepData, nChannels, Me, uFunc)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles btnStartSyncSweep.Click
        ' The button is disabled before either path runs. Whether a sweep starts is decided in
        ' startSyncSweepCallback once the INIT:CONT? reply arrives.
        btnStartSyncSweep.Enabled = False
        If mySyncSweepData.SweepRunning Then
            stopSyncSweepCallback()
        Else
            apc.AJob(New APQUERY("INIT:CONT?", New APQUERY.CallbackDel(AddressOf startSyncSweepCallback)))
        End If
    End Sub

#End Region

#End Region

End Class
