' Connects the form to a selected instrument, reads its *IDN? identity into the shared device
' list, and adjusts GUI controls to the model that the serial number's characters encode.
' OpenConnectionTo drives the sequence: it resolves the target, closes a different existing
' connection, opens apc, queries *IDN?, passes the reply to setIDNInfoToDevice, saves the last
' serial and firmware to the settings file, requests the device configuration and starts a
' background update check. device_list and its current index getConDev are the state every step
' reads and writes, and busyWinInProgress/busyWinDoHide advance and close the busy window between
' steps. The serialNumberCallback handlers and fwUpdater take asynchronous query replies: the
' serial callbacks pass them to str_toserialtext, and fwUpdater starts the update check.
' doLimitations separately turns serial number characters into capability flags, conflict settings
' and value limits.
Imports System.Threading
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Diagnostics
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports MessagingToolkit.Barcode
Imports System.IO.File
Imports System.Web
Imports System.Threading.Thread

Imports System.IO.Ports
Imports ElbeNo.APSINcomm


Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the device at index getConDev of device_list, optionally after openSpecific has
    ''' resolved IPAddr; early exits mostly hide the busy window and leave an error or status text
    ''' in txtRecv1.
    ''' </summary>
    Private Sub OpenConnectionTo(ByVal ShortTimeout As Boolean, Optional IPAddr As String = Nothing, Optional port As Integer = 18)

        ' A new SyncSweepDataClass replaces the previous one at every attempt, before any
        ' connection check, so sweep data from an earlier device is not kept.
        mySyncSweepData = New SyncSweepDataClass()

        StopAutoSearch()

        txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Connecting...")
        modulation = ""       'reinitialization required

        ' Localized once and reused at several of the exits below.
        Dim MyConnectionErrorMsg As String = LanguageHelper.getStringInCurrentLanguage("Connection failure!")

        If showBusyWin Then
            busyWin.Show(LanguageHelper.getStringInCurrentLanguage("Connecting..."))
        End If

        busyWinInProgress(10)

        ' All later lookups go through this list and its current index getConDev.
        device_list = ProtectedList.getList

        busyWinInProgress(10)


        busyWinInProgress()


        ' A negative result from openSpecific ends the attempt before the existing connection is
        ' inspected.
        If openSpecific(IPAddr) < 0 Then
            txtRecv1.Text = MyConnectionErrorMsg
            Return
        End If

        busyWinInProgress(10)

        ' An open connection to a different IP is unmarked and closed so the new one can be
        ' opened; a connection to the same IP is left as it is and reported as a failure.
        If apc.connected() Then
            If device_list.Device(device_list.getConDev).IP <> apc.ConnectedIP Then
                markAP(apc.ConnectedIP, False)      'entfernt die Markierung aller nicht verbundenen Geräte vor neuer Markierung
                CloseConnection()
                busyWinInProgress()

            Else            'if already connected to the RC we can not change anything
                busyWinDoHide()
                txtRecv1.Text = MyConnectionErrorMsg
                Exit Sub
            End If
        End If

        busyWinInProgress()

        busyWinInProgress()
        StatusStrip1.Update()

        ' The current index must address an existing entry; with 3 devices and getConDev = 3,
        ' Device(3) would be out of range, so the attempt stops here.
        If device_list.Device.Count() <= device_list.getConDev() Then
            busyWinDoHide()
            txtRecv1.Text = MyConnectionErrorMsg
            Return
        End If

        txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Trying to connect to: ") & device_list.Device(device_list.getConDev).IP & LanguageHelper.getStringInCurrentLanguage(" via ") & device_list.Device(device_list.getConDev).connectionType
        ' GPIB and USB resource strings are shown cut to their first 47 characters (Strings.Left
        ' returns shorter strings whole); other addresses are shown in full.
        If device_list.Device(device_list.getConDev).IP.Contains("GPIB") Then
            txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Trying to connect to: ") & Strings.Left(device_list.Device(device_list.getConDev).IP, 47) & LanguageHelper.getStringInCurrentLanguage(" via ") & device_list.Device(device_list.getConDev).connectionType
        ElseIf device_list.Device(device_list.getConDev).IP.Contains("USB") Then
            txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Trying to connect to: ") & Strings.Left(device_list.Device(device_list.getConDev).IP, 47) & LanguageHelper.getStringInCurrentLanguage(" via ") & device_list.Device(device_list.getConDev).connectionType
        Else
            txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Trying to connect to: ") & device_list.Device(device_list.getConDev).IP & LanguageHelper.getStringInCurrentLanguage(" via ") & device_list.Device(device_list.getConDev).connectionType
        End If

        busyWinInProgress()
        'Open Connection to IP-address of the selected AP:

        If apc.open(device_list.Device(device_list.getConDev).IP, CInt(scanGPIBbox.Checked), port) Then
            txtRecv1.Image = My.Resources.RecordHS

            txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Could not open connection to: ") & device_list.Device(device_list.getConDev).IP
            If lv1.SelectedItems.Count > 0 Then
                lv1.Items(lv1.SelectedIndices(0)).Selected = False     'damit wieder connected pollen geht!!
            End If

            ' Only an explicitly given address triggers the message box and removal of the entry;
            ' without IPAddr the list entry stays.
            If IPAddr IsNot Nothing Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Could not open connection to: ") + IPAddr, MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Error"))

                device_list.removeDevice(device_list.getConDev())
            End If

            unSelectListEntry()

            busyWinDoHide()

        Else        'connection opened
            busyWinInProgress()
            Dim Reply As String = ""

            ' With automatic model detection a nonzero status from the synchronous *IDN? query
            ' closes the connection and ends the attempt.
            If cbModelAuto.Checked Then
                If CInt(apc.synchronousQuery("*IDN?", Reply)) <> 0 Then
                    MsgBox(LanguageHelper.getStringInCurrentLanguage("Connection to device FAILED!"))
                    CloseConnection()
                    busyWinDoHide()
                    Exit Sub
                End If
                setIDNInfoToDevice(Reply)
                ' setIDNInfoToDevice can close the connection itself (serial not 18 characters
                ' outside DEBUG), so a closed apc ends the method here.
                If Not apc.connected() Then Exit Sub
            End If

            If IPAddr IsNot Nothing Then
                If IPAddr.Contains("GPIB") Then
                    Dim str As String = "*IDN?"
                    APSINcomm.COMobj.apsin_query(str)
                    ' The reply is split on commas; fields 1, 2 and 3 are taken as device name,
                    ' serial number and firmware version.
                    Dim IDNarr As String() = str.Split(","c)

                    ' Accepted only when the first field is one of three listed manufacturer names
                    ' and there are more than three fields; otherwise the connection is closed and
                    ' the entry removed.
                    If (IDNarr(0) = "AlroLorAG" Or IDNarr(0) = "RenvaRo Corporation" Or IDNarr(0) = "RalraLia Inc." Or Not IPAddr.Contains("GPIB")) And IDNarr.Length > 3 Then
                        device_list.Device(device_list.getConDev).SerialNumber = IDNarr(2)
                        device_list.Device(device_list.getConDev).DeviceName = IDNarr(1)
                        device_list.Device(device_list.getConDev).FirmwareVersion = IDNarr(3)
                        device_list.setConDev(FindOrAddToLv(IPAddr))
                        ' Overrides the index from FindOrAddToLv with the first list entry whose
                        ' IP equals IPAddr, if one exists.
                        For iter As Integer = 0 To device_list.getMembers() - 1
                            If device_list.Device(iter).IP = IPAddr Then
                                device_list.setConDev(iter)
                                Exit For
                            End If
                        Next
                    Else
                        CloseConnection()
                        device_list.removeDevice(device_list.getConDev)
                        busyWinDoHide()
                        MsgBox(LanguageHelper.getStringInCurrentLanguage("Wrong GPIB Address"))
                        txtRecv1.Text = MyConnectionErrorMsg
                        Exit Sub
                    End If
                Else
                    busyWinInProgress()
                    ' For network and USB addresses the *IDN? reply gathered above (empty if auto
                    ' detection is off) is applied to the entry that FindOrAddToLv selected.
                    device_list.setConDev(FindOrAddToLv(IPAddr))

                    If Not Reply.Equals("") Then
                        setIDNInfoToDevice(Reply)
                        If Not apc.connected() Then Exit Sub
                    End If

                    ' A negative index means no list view row to select.
                    If device_list.getConDev >= 0 Then
                        lv1.Items(device_list.getConDev).Selected = True
                    End If
                End If
            End If

            ' An index at or beyond getMembers means the selected entry vanished during the steps
            ' above, so nothing further is configured.
            If device_list.getConDev >= device_list.getMembers() Then
                txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("No connection - please reconnect device")
                busyWinDoHide()
                Exit Sub
            End If

            busyWinInProgress()
            ' Settings are read, changed and written back as a whole; with serial S and firmware
            ' F, connections/last becomes S and connections/S becomes F.
            Dim ser As guiSettingsSerial = SerializationHelper.getSerialData(my_application_path)
            SerializationHelper.writeToFile(ser, "connections", "last", device_list.Device(device_list.getConDev).SerialNumber)
            SerializationHelper.writeToFile(ser, "connections", device_list.Device(device_list.getConDev).SerialNumber, device_list.Device(device_list.getConDev).FirmwareVersion)

            SerializationHelper.setSerialData(ser, my_application_path)

            busyWinInProgress()
            requestDeviceConfiguration()

            setMultiChannelSelection()

            busyWinInProgress(2)  'real connection established values must be taken from connected device

            SetAndGetAPSINSettings()                        'note APSYN GEN 1000 does not init modulation values

            ' The update check runs on its own thread and gets the firmware version as its start
            ' parameter, so doCheckForUpdate must accept an Object; it is skipped for one supplier
            ' value.
            If GuiSupplier <> "Elvavio" Then
                Dim mCheckForUpdates As New Thread(AddressOf doCheckForUpdate)
                mCheckForUpdates.Start(device_list.Device(device_list.getConDev).FirmwareVersion)
            End If

            txtRecv1.Image = My.Resources.PlayHS
            status_text.Text = LanguageHelper.getStringInCurrentLanguage("Ready")
            btnConnect.Text = LanguageHelper.getStringInCurrentLanguage("&Disconnect")
            btnConnectTo.Enabled = False

            busyWinInProgress()

            ' Same display rule as above for GPIB and USB; tbIPAddr shows "USB" for USB, the
            ' address for network connections, and is left unchanged for GPIB.
            If device_list.Device(device_list.getConDev).IP.Contains("GPIB") Then
                txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Connection established to") + " " & Strings.Left(device_list.Device(device_list.getConDev).IP, 47) & " [" & device_list.Device(device_list.getConDev).connectionType & "]"
                status_text.Text = "Ready"
            Else
                If device_list.Device(device_list.getConDev).IP.Contains("USB") Then
                    txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Connection established to") + " " & Strings.Left(device_list.Device(device_list.getConDev).IP, 47) & " [" & device_list.Device(device_list.getConDev).connectionType & "]"
                    status_text.Text = LanguageHelper.getStringInCurrentLanguage("Ready")
                    tbIPAddr.Text = "USB"
                Else
                    tbIPAddr.Text = device_list.Device(device_list.getConDev).IP
                    txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Connection established to") + " " & device_list.Device(device_list.getConDev).IP & " [" & device_list.Device(device_list.getConDev).connectionType & "]"
                End If
            End If

            ConnectToolStripMenuItem.Text = LanguageHelper.getStringInCurrentLanguage("&Disconnect")

            ' Marks the now connected entry in the device display.
            markAP(apc.ConnectedIP, True)

            btnfind.Enabled = False

        End If

        ' If txtRecv1 still shows the connecting or trying-to-connect text, neither branch above
        ' replaced it, so the GUI is reset to its defaults instead of being left half configured.
        If txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("Connecting...") Or txtRecv1.Text.Contains(LanguageHelper.getStringInCurrentLanguage("Trying to connect to: ")) Then
            SetGUIDefaults()
            busyWinDoHide()
            Return
        End If

        busyWinInProgress()

    End Sub

    ''' <summary>
    ''' Each serial number callback forwards a successful, non-empty reply to str_toserialtext with
    ''' a fixed slot: 0 for the device itself, 1 to 4 for the channels.
    ''' </summary>
    Private Sub serialNumberCallback_Device(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = ViStatus.VI_SUCCESS AndAlso rcvstr <> "" Then
            str_toserialtext(rcvstr, 0)
        End If
    End Sub

    ''' <summary>
    ''' Slot 1; same rule as the device callback.
    ''' </summary>
    Private Sub serialNumberCallback_Ch1(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = ViStatus.VI_SUCCESS AndAlso rcvstr <> "" Then
            str_toserialtext(rcvstr, 1)
        End If
    End Sub

    Private Sub serialNumberCallback_Ch2(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = ViStatus.VI_SUCCESS AndAlso rcvstr <> "" Then
            str_toserialtext(rcvstr, 2)
        End If
    End Sub

    Private Sub serialNumberCallback_Ch3(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = ViStatus.VI_SUCCESS AndAlso rcvstr <> "" Then
            str_toserialtext(rcvstr, 3)
        End If
    End Sub

    Private Sub serialNumberCallback_Ch4(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = ViStatus.VI_SUCCESS AndAlso rcvstr <> "" Then
            str_toserialtext(rcvstr, 4)
        End If
    End Sub

    ''' <summary>
    ''' Expects exactly four comma fields, e.g. "Maker,Model[2],&lt;18-character serial&gt;,FW"
    ''' gives name "Model[2]", the serial and firmware "FW"; other field counts only show a message
    ''' and change nothing.
    ''' </summary>
    Private Sub setIDNInfoToDevice(ByVal IDNStr As String)
        Dim separator As Char() = ","
        Dim IDNparts As String() = IDNStr.Split(separator)

        If IDNparts.Length <> 4 Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Invalid *IDN? response string, firmware update recommended"))
            Return
        End If

        ' Outside DEBUG a serial of any length but 18 closes the connection and stops; in DEBUG
        ' the serial is shown and processing continues.
        If IDNparts(2).Length <> 18 Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Invalid SN in *IDN? response string"))
            If GuiVersion <> GUIVERSIONS.DEBUG Then
                CloseConnection(True)
                busyWinDoHide()
                Return
            End If
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Serial Number = ") + IDNparts(2))
        End If

        ' Name, serial and firmware are copied only into an entry whose serial is still "0"; the
        ' name gets the prefix "NAC-".
        If device_list.Device(device_list.getConDev).SerialNumber = "0" Then
            device_list.Device(device_list.getConDev).DeviceName = "NAC-" & IDNparts(1)
            device_list.Device(device_list.getConDev).SerialNumber = IDNparts(2)
            device_list.Device(device_list.getConDev).FirmwareVersion = IDNparts(3)
        End If

        Dim nameSeparator As Char() = "["
        ' Keeps the text before the first "[", so "Model[2]" becomes "Model"; without "[" the
        ' whole field is kept.
        Dim nameParts As String() = IDNparts(1).Split(nameSeparator)
        device_list.Device(device_list.getConDev).DeviceNameFromIDN = nameParts(0)

        device_list.newserial(IDNparts(2))
        str_toserialtext(device_list.serial.get_serial_string(), 0)
        ' The firmware version is overwritten on every call, unlike the fields above.
        device_list.Device(device_list.getConDev).FirmwareVersion = IDNparts(3)
    End Sub

    ''' <summary>
    ''' Advances the busy window with a single setProgressManual call while it is showing; when it
    ''' is hidden nothing happens.
    ''' </summary>
    Private Sub busyWinInProgress(Optional times As Integer = 1)
        If busyWin.isShowing() Then
            For i As Integer = 1 To 1
                busyWin.setProgressManual()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Gives the progress one last step before hiding, and does nothing if the window is already
    ''' hidden.
    ''' </summary>
    Private Sub busyWinDoHide()
        If busyWin.isShowing() Then
            busyWin.setProgressManual()
            busyWin.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Reads the serial by character position (0 family, 1 variant, 6, 11, 12) and returns 1, or -1
    ''' if any of the three Try blocks threw, e.g. for a serial too short for the indexed positions.
    ''' </summary>
    Private Function doLimitations(ByVal serialNumberLocal As String) As Object
        Dim retVal As Integer = 1

        Try
            ' Conflicts and flags from a previous device are reset before the serial is examined,
            ' so each setting below starts from the same base.
            conflictAPMS3003(False)
            reinitializeModulationTabs()
            switchDualTab(serialNumberLocal)
            isAPMSXXGorDDS2AorAPULNorAPSYN140 = False
            isAPGEN3000 = False
            setSweepBlankCheckBoxes(serialNumberLocal)
            setMultiChannelSelection()

            ' First character 8 or C sets isAPVSG; any other value clears it.
            If serialNumberLocal(0) = "8" Or serialNumberLocal(0) = "C" Then
                isAPVSG = True
            Else
                isAPVSG = False
            End If

            ' First character 3 or 6: second 1 or 3 gives the APGEN setup (1 also sets
            ' isAPGEN3000, 3 adds conflictAPMS3003); 2 and 4 set apsyn; A to E and Z raise the
            ' frequency limits and call conflictAPMSXXG.
            If serialNumberLocal(0) = "3" Or serialNumberLocal(0) = "6" Then
                If serialNumberLocal(1) = "1" Or serialNumberLocal(1) = "3" Then
                    isAPGEN = True
                    apsyn = False
                    setPowerControl(True)
                    conflictFMExt(True)
                    conflictFMInt(True)
                    conflictAMExt(True)
                    conflictAMInt(True)
                    conflictILS(True)
                    conflictVOR(True)
                    If serialNumberLocal(1) = "1" Then
                        isAPGEN3000 = True
                    End If
                    If serialNumberLocal(1) = "3" Then
                        conflictAPMS3003(True)
                    End If
                End If

                If serialNumberLocal(1) = "2" Then
                    apsyn = True
                    isAPGEN = False
                    ' Power value 20 is set and the three frequency controls get an upper limit of
                    ' 20000000000.0.
                    Appwr1.SetVal(20, True)
                    conflictAMExt(True)
                    conflictAMInt(True)
                    conflictILS(True)
                    conflictVOR(True)
                    Apfreq1.maxfreq = 20000000000.0
                    apfreq1b.MaxVal = 20000000000.0
                    apfreq2.MaxVal = 20000000000.0
                End If

                If serialNumberLocal(1) = "4" Then
                    apsyn = True
                    isAPGEN = False
                    setPowerControl(True)
                    conflictAMExt(True)
                    conflictAMInt(True)
                    conflictILS(True)
                    conflictVOR(True)
                End If

                If serialNumberLocal(1) = "A" Or serialNumberLocal(1) = "B" Or serialNumberLocal(1) = "C" Or serialNumberLocal(1) = "D" Or serialNumberLocal(1) = "E" Or serialNumberLocal(1) = "Z" Then
                    apsyn = False
                    isAPGEN = False
                    setPowerControl(True)
                    Apfreq1.maxfreq = 20000000000.0
                    apfreq1b.MaxVal = 20000000000.0
                    apfreq2.MaxVal = 20000000000.0
                    conflictAPMSXXG()
                End If

                If serialNumberLocal(1) = "4" Then
                    ' Variant 4 additionally gets the conflictAPSYN140 restrictions.
                    conflictAPSYN140()
                End If
            Else
                ' Any other first character clears all conflicts and leaves power control enabled.
                isAPGEN = False
                apsyn = False
                setPowerControl(True)
                clearConflicts()
            End If

            ' First character 1 or 4: a D at position 6 adds conflictDDS2A, variant 1 or 3 caps
            ' ChirpCenterFreq at 6200, 2 or 4 at 20000, and A to F add conflictAPULN.
            If serialNumberLocal(0) = "1" Or serialNumberLocal(0) = "4" Then
                If serialNumberLocal(6) = "D" Then
                    conflictDDS2A()
                End If
                If serialNumberLocal(1) = "1" Or serialNumberLocal(1) = "3" Then
                    ChirpCenterFreq.MaxVal = 6200
                End If
                If serialNumberLocal(1) = "2" Or serialNumberLocal(1) = "4" Then
                    ChirpCenterFreq.MaxVal = 20000
                End If
                If serialNumberLocal(1) = "A" Or serialNumberLocal(1) = "B" Or serialNumberLocal(1) = "C" Or serialNumberLocal(1) = "D" Or serialNumberLocal(1) = "E" Or serialNumberLocal(1) = "F" Then
                    conflictAPULN()
                End If
            End If

            ' For first character 3 chirp stays available only with variant 2, which also gets the
            ' 20000 chirp limit.
            If serialNumberLocal(0) = "3" Then
                If serialNumberLocal(1) = "2" Then
                    ChirpCenterFreq.MaxVal = 20000
                    conflictChirp(False)
                Else
                    conflictChirp(True)
                End If
            End If

            If serialNumberLocal(12) = "0" Then
            End If

            ' Position 6 is compared as a string, so "5" to "9" and letters qualify; e.g. "7"
            ' enables the 100 reference output, "3" disables it unless the combined flag, cleared
            ' at the top of this block, has been set since.
            If serialNumberLocal(6) >= "5" Or isAPMSXXGorDDS2AorAPULNorAPSYN140 Then
                isRoscOutpDiff = True
                rbRefOutp100.Enabled = True
                If isAPMSXXGorDDS2AorAPULNorAPSYN140 Then
                    rbRefSlave.Visible = False
                Else
                    rbRefSlave.Visible = True
                End If
            Else
                isRoscOutpDiff = False
                rbRefOutp100.Enabled = False
                rbRefSlave.Visible = False
            End If

        Catch ex As Exception
            ' Any exception in the block above leaves a base setup: no APGEN or apsyn, power
            ' control on, conflicts cleared and reference output options off.
            isAPGEN = False
            apsyn = False
            setPowerControl(True)
            noIlsVor = False
            isRoscOutpDiff = False
            rbRefOutp100.Enabled = False
            rbRefSlave.Visible = False
            clearConflicts()
            retVal = -1
        End Try

        Try
            ' Kept in its own Try so APPH detection still runs after a failure above; first
            ' character 2 or 5 sets it.
            If serialNumberLocal(0) = "2" Or serialNumberLocal(0) = "5" Then
                isAPPH = True
            Else
                isAPPH = False
            End If
        Catch ex As Exception
            isAPPH = False
            retVal = -1
        End Try

        busyWinInProgress()

        Try
            ' A "1" at position 11 enables GPIBConf; a serial too short to have that position
            ' disables it and makes the result -1.
            If serialNumberLocal(11) = "1" Then
                GPIBConf.Enabled = True
            Else
                GPIBConf.Enabled = False
            End If
        Catch ex As Exception
            GPIBConf.Enabled = False
            retVal = -1
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Enables or disables the ALC On/Hold choices of the frequency, power and list sweeps together
    ''' with the Appwr1 control.
    ''' </summary>
    Private Sub setPowerControl(ByVal status As Boolean)
        rbAlcOn_SweFreq.Enabled = status
        rbAlcHold_SweFreq.Enabled = status
        rbAlcOn_SwePow.Enabled = status
        rbAlcHold_SwePow.Enabled = status
        rbAlcOn_SweList.Enabled = status
        rbAlcHold_SweList.Enabled = status
        Appwr1.Enabled = status
    End Sub

    ''' <summary>
    ''' Takes the firmware version from the fourth field of a successful *IDN? reply and starts the
    ''' same update-check thread as OpenConnectionTo; failed queries or replies with fewer than four
    ''' fields start nothing.
    ''' </summary>
    Private Sub fwUpdater(ByVal result As ViStatus, ByVal rcvstr As String)
        If result = ViStatus.VI_SUCCESS AndAlso rcvstr <> "" Then
            Dim IDNparts As String() = rcvstr.Split(","c)
            If IDNparts.Length > 3 Then
                Dim mCheckForUpdates As New Thread(AddressOf doCheckForUpdate)
                mCheckForUpdates.Start(IDNparts(3))
            End If
        End If
    End Sub

End Class
