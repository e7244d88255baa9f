''' <summary>
''' Form that reads and changes the LAN settings of the device connected through the main form. Show
''' must run first: it stores the main form in iApg and then queues SCPI queries whose callbacks
''' fill the controls, and the form only appears once the addressing-mode reply arrives, or at once
''' when offline. Saving validates the input and normalizes the three addresses into shared fields.
''' sendConfig then writes mode, addresses, port and multi-session and ends with a restart command,
''' whose callback hides the form and closes the connection.
''' </summary>
Public Class ethconf
    ''' <summary>
    ''' Main form passed to Show; every other method reaches the device through it, so it is Nothing
    ''' until Show has run.
    ''' </summary>
    Dim iApg As ElbeNo

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        Dim init_ok As Boolean = False
        ' A socket id of -1 means no open connection, the same value closec writes on disconnect.
        If Not (iApg.apc.sock_id = -1) Then
            ' DHCP and Auto skip the field checks because the device assigns the addresses itself.
            If (AddressingMode_DHCP.Checked Or AddressingMode_Auto.Checked) Then
                init_ok = True
                'everything ok
            Else
                ' If any address box is blank, init_ok stays False and nothing is sent, without a
                ' message.
                If (tbIp.Text <> "" And tbSubn.Text <> "" And tbGate.Text <> "") Then
                    ' An empty port is accepted here; sendConfig then falls back to port 18.
                    If (tbPort.Text = "" Or StringValidation.isValidTcpPort(tbPort.Text)) Then
                        init_ok = True
                    Else
                        MsgBox(LanguageHelper.getStringInCurrentLanguage("Please enter all parameters."), vbInformation, LanguageHelper.getStringInCurrentLanguage("Parameters"))
                    End If
                End If
            End If
        Else
            MsgBox(LanguageHelper.getStringInCurrentLanguage("No device connected."), vbCritical, LanguageHelper.getStringInCurrentLanguage("Connection Error"))
        End If

        If (init_ok AndAlso formatAddresses()) Then
            sendConfig()
            ' sendConfig only queues the jobs, so this message can appear before the restart
            ' callback closes the connection.
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Device is loading the new network settings. This may take a while. The current connection will be closed in the meantime.") + vbLf + LanguageHelper.getStringInCurrentLanguage("You may reboot the device if it does not load the new configuration within 30 seconds."), vbOKOnly, LanguageHelper.getStringInCurrentLanguage("Network settings changed"))
        End If
    End Sub

    Private Sub AddressingMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressingMode_DHCP.CheckedChanged, AddressingMode_Auto.CheckedChanged, AddressingMode_Manual.CheckedChanged
        ' The handler runs for every radio button in the group and reads only the current state,
        ' so the order of the unchecked and checked events does not matter. The port box is left
        ' alone; its state comes from the port query.
        If (AddressingMode_DHCP.Checked Or AddressingMode_Auto.Checked) Then
            Me.tbIp.Enabled = False
            Me.tbSubn.Enabled = False
            Me.tbGate.Enabled = False
        Else
            Me.tbIp.Enabled = True
            Me.tbSubn.Enabled = True
            Me.tbGate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Normalized address strings written by formatAddresses and read by sendConfig.
    ''' </summary>
    Dim IpAddrFmtd As String
    Dim GateAddrFmtd As String
    Dim SubnAddrFmtd As String

    Private Function formatAddresses() As Boolean
        Try
            ' Parse throws on malformed text, which lands in the Catch. The TryParse that follows
            ' re-parses the same text, and ToString gives the canonical dotted form, so shorthand
            ' such as 10.1 reaches the device as 10.0.0.1.
            Dim Addr As System.Net.IPAddress = System.Net.IPAddress.Parse(tbIp.Text)
            If System.Net.IPAddress.TryParse(tbIp.Text, Addr) Then
                IpAddrFmtd = Addr.ToString()
            End If

            Addr = System.Net.IPAddress.Parse(tbSubn.Text)
            If System.Net.IPAddress.TryParse(tbSubn.Text, Addr) Then
                SubnAddrFmtd = Addr.ToString()
            End If

            Addr = System.Net.IPAddress.Parse(tbGate.Text)
            If System.Net.IPAddress.TryParse(tbGate.Text, Addr) Then
                GateAddrFmtd = Addr.ToString()
            End If
        Catch ex As Exception
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Invalid IP address format!"), vbInformation, LanguageHelper.getStringInCurrentLanguage("IP address format"))
            Return False
        End Try

        Return True
    End Function

    Private Sub sendConfig()
        ' The addresses are parsed again here; if that fails, nothing at all is sent to the
        ' device.
        If formatAddresses() Then
            ' Auto is tested before DHCP, and any other state counts as Manual.
            If AddressingMode_Auto.Checked Then
                iApg.apsin_puts("SYST:COMM:LAN:CONF AUTO")
            ElseIf AddressingMode_DHCP.Checked Then
                iApg.apsin_puts("SYST:COMM:LAN:CONF DHCP")
            Else
                'Manual
                iApg.apsin_puts("SYST:COMM:LAN:CONF MAN")
                ' Each address is sent as a quoted SCPI string.
                iApg.apsin_puts("SYST:COMM:LAN:IP """ & IpAddrFmtd & """")
                iApg.apsin_puts("SYST:COMM:LAN:SUBN """ & SubnAddrFmtd & """")
                iApg.apsin_puts("SYST:COMM:LAN:GATE """ & GateAddrFmtd & """")

                'legacy support to avoid SCPI syntax error
                iApg.apsin_puts("SYST:COMM:LAN:IP " & IpAddrFmtd)
                iApg.apsin_puts("SYST:COMM:LAN:SUBN " & SubnAddrFmtd)
                iApg.apsin_puts("SYST:COMM:LAN:GATE " & GateAddrFmtd)
                ' Queued after both forms of each address to read the device's error queue; its
                ' callback ignores the reply.
                iApg.apc.AJob(New APQUERY("SYST:ERR:ALL?", AddressOf sendConfig_clearErrorsCb))
            End If

            Dim portNumber As Integer
            ' Any text that does not parse as an integer also falls back to 18; the range was
            ' checked earlier with isValidTcpPort.
            If (tbPort.Text <> "" AndAlso Integer.TryParse(tbPort.Text, portNumber)) Then
                iApg.apsin_puts("SYST:COMM:LAN:PORT " & portNumber.ToString())
            Else
                iApg.apsin_puts("SYST:COMM:LAN:PORT 18")
            End If

            ' Convert.ToInt32 on a Boolean gives 1 for checked and 0 for unchecked.
            iApg.apsin_puts("SYST:COMM:LAN:MSES " & Convert.ToInt32(cbMultiSession.Checked).ToString())

            ' The restart is queued after all settings, and only its callback ends the session.
            iApg.apc.AJob(New APWRITE("SYST:COMM:LAN:REST", AddressOf sendConfigRestCb, ReplaceID.NONE))
        End If
    End Sub

    Private Sub sendConfigRestCb(ByVal result As ViStatus)
        ' Blocks the calling thread for one second before the form is hidden and the connection
        ' closed.
        System.Threading.Thread.Sleep(1000)
        Me.Hide()
        iApg.CloseConnection(True)
    End Sub

    Private Sub sendConfig_clearErrorsCb(ByVal result As ViStatus, ByVal rcvStr As String)
    End Sub

    Private Sub closec()
        ' Puts the main form into its disconnected state; a socket id of -1 is also what the save
        ' handler treats as no device.
        iApg.apc.sock_id = -1
        iApg.status_text.Text = LanguageHelper.getStringInCurrentLanguage("Ready")
        iApg.btnConnect.Text = LanguageHelper.getStringInCurrentLanguage("Connect")
        iApg.txtRecv1.Image = My.Resources.RecordHS
        iApg.txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("DISCONNECTED")
        iApg.ConnectToolStripMenuItem.Text = LanguageHelper.getStringInCurrentLanguage("&Connect")
    End Sub


    ''' <summary>
    ''' Overloads hides the base Show, so callers must pass the main form, which every later method
    ''' relies on.
    ''' </summary>
    Public Overloads Sub Show(ByVal apg As ElbeNo)
        iApg = apg
        Label1.Text = LanguageHelper.getStringInCurrentLanguage("IP Address: ")
        Label2.Text = LanguageHelper.getStringInCurrentLanguage("Netmask: ")
        Label3.Text = LanguageHelper.getStringInCurrentLanguage("Gateway: ")
        Label6.Text = LanguageHelper.getStringInCurrentLanguage("Port: ")
        Label8.Text = LanguageHelper.getStringInCurrentLanguage("Multi-Session: ")
        Label4.Text = LanguageHelper.getStringInCurrentLanguage("Device Name: ")
        Label9.Text = LanguageHelper.getStringInCurrentLanguage("MAC Address: ")
        Label5.Text = LanguageHelper.getStringInCurrentLanguage("Serial: ")
        Label7.Text = LanguageHelper.getStringInCurrentLanguage("Firmware: ")
        Me.Text = LanguageHelper.getStringInCurrentLanguage(Me.Text)
        AddressingMode.Text = LanguageHelper.getStringInCurrentLanguage(AddressingMode.Text)
        AddressingMode_Manual.Text = LanguageHelper.getStringInCurrentLanguage(AddressingMode_Manual.Text)
        AddressingMode_DHCP.Text = LanguageHelper.getStringInCurrentLanguage(AddressingMode_DHCP.Text)
        AddressingMode_Auto.Text = LanguageHelper.getStringInCurrentLanguage(AddressingMode_Auto.Text)
        cbMultiSession.Text = LanguageHelper.getStringInCurrentLanguage(cbMultiSession.Text)
        btn_save.Text = LanguageHelper.getStringInCurrentLanguage(btn_save.Text)
        btn_cancel.Text = LanguageHelper.getStringInCurrentLanguage(btn_cancel.Text)

        ' The device name comes from the local device list, and the other fields come from queued
        ' queries. The form becomes visible in queryConfCb, so replies queued after that query may
        ' fill fields after the form appears.
        If iApg.apc.connected() Then
            Dim lst As DeviceList = ProtectedList.getList()
            tbId.Text = lst.getDeviceAt(lst.getConDev()).DeviceName

            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:IP?", AddressOf queryIpCb))
            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:SUBN?", AddressOf querySubnCb))
            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:GATE?", AddressOf queryGateCb))
            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:CONF?", AddressOf queryConfCb))
            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:PORT?", AddressOf query_port_number_callback))
            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:MSES?", AddressOf query_multi_session_callback))
            iApg.apc.AJob(New APQUERY("*IDN?", AddressOf queryIdnCb))
            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:MAC?", AddressOf queryMacAddress))
        Else
            tbIp.Text = "0.0.0.0"
            tbId.Text = ""
            tbGate.Text = "0.0.0.0"
            tbSubn.Text = "0.0.0.0"
            AddressingMode_Manual.Checked = True
            tbPort.Text = ""
            cbMultiSession.Checked = False
            ' This is the only path that shows the form without waiting for a device reply.
            queryIdnCb(ViStatus.VI_ERROR_SYSTEM_ERROR, Nothing)
            MyBase.Show()
        End If
    End Sub

    Private Sub queryIpCb(ByVal result As ViStatus, ByVal rcvStr As String)
        tbIp.Text = APConv.ScpiStrToStr(rcvStr)
    End Sub

    Private Sub querySubnCb(ByVal result As ViStatus, ByVal rcvStr As String)
        tbSubn.Text = APConv.ScpiStrToStr(rcvStr)
    End Sub

    Private Sub queryGateCb(ByVal result As ViStatus, ByVal rcvStr As String)
        tbGate.Text = APConv.ScpiStrToStr(rcvStr)
    End Sub

    Private Sub query_port_number_callback(result As ViStatus, rcvStr As String)
        ' An empty reply clears and disables the box, so no port is edited that the device did not
        ' report.
        If (rcvStr <> "") Then
            tbPort.Text = APConv.ScpiStrToStr(rcvStr)
            tbPort.Enabled = True
        Else
            tbPort.Text = ""
            tbPort.Enabled = False
        End If
    End Sub

    Private Sub query_multi_session_callback(result As ViStatus, rcvStr As String)
        cbMultiSession.Enabled = (rcvStr <> "")
        ' Checked only when the reply is non-empty and converts to "1"; any other value leaves it
        ' unchecked.
        cbMultiSession.Checked = ((rcvStr <> "") And (APConv.ScpiStrToStr(rcvStr) = "1"))
    End Sub

    Private Sub queryConfCb(ByVal result As ViStatus, ByVal rcvStr As String)
        ' Any reply that is neither DHCP nor AUTO, including an empty one, selects Manual.
        If (iApg.IsMsg(rcvStr, "DHCP")) Then
            AddressingMode_DHCP.Checked = True
        Else
            If (iApg.IsMsg(rcvStr, "AUTO")) Then
                AddressingMode_Auto.Checked = True
            Else
                AddressingMode_Manual.Checked = True
            End If
        End If

        ' The form is shown only once this reply has arrived.
        MyBase.Show()
    End Sub

    Private Sub queryIdnCb(result As ViStatus, rcvStr As String)
        If (result = ViStatus.VI_SUCCESS) Then
            ' The *IDN? reply is split on commas, and only exactly four fields are used: for
            ' "A,B,123,1.0" the serial becomes 123 and the firmware 1.0. Any other count, or a
            ' failed query, shows "---".
            Dim idn() As String = rcvStr.Split(","c)
            If idn.Length = 4 Then
                lblSerial.Text = idn(2)
                lblFw.Text = idn(3)
            Else
                lblSerial.Text = "---"
                lblFw.Text = "---"
            End If
        Else
            lblSerial.Text = "---"
            lblFw.Text = "---"
        End If
    End Sub

    Private Sub queryMacAddress(result As ViStatus, rcvStr As String)
        ' Surrounding double quotes are trimmed from the MAC reply; a failed or empty reply leaves
        ' the box blank.
        If (result = ViStatus.VI_SUCCESS And rcvStr <> "") Then
            tbMacAddr.Text = rcvStr.Trim(""""c)
        Else
            tbMacAddr.Text = ""
        End If
    End Sub

    Private Sub Label6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label6.Click

    End Sub
End Class
