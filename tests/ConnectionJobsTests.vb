Imports System.Reflection

''' <summary>The connection jobs from the program's own entries: a listed instrument selected, the
''' Connect button, File > Connect and F2, the failure paths, Autoconnect, the connection port and
''' network interface settings and the active channel, through the real form, APSINcomm, allCom, the
''' link-library replacement and the instrument stand-in.</summary>
Public Class ConnectionJobsTests

    ' Raises the Click event of a control as a mouse click does, so the form's Handles clause runs.
    Private Shared Sub Click(ByVal ctrl As Control)
        Ui(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, {EventArgs.Empty}))
    End Sub

    ' A key pressed in the main window (KeyPreview is on, so the form sees it first).
    Private Shared Sub PressKey(ByVal key As Keys)
        Ui(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, {New KeyEventArgs(key)}))
    End Sub

    ' Runs a user action on the UI thread at a moment the comm thread has nothing queued. Under Mono,
    ' APSINcomm.close (Abort + Join of the comm thread) now and then deadlocks when the comm thread
    ' waits in Control.Invoke for the UI thread; and the channel selector reverts a choice made while
    ' the comm thread is busy.
    Private Shared Sub WhenIdle(ByVal action As Action)
        Assert.True(WaitFor(Function()
                                If Form.apc.Busy Then Return False
                                action()
                                Return True
                            End Function), "the comm thread was never idle")
    End Sub

    Private Shared Sub Disconnected()
        If Connected() Then WhenIdle(Sub() Run("CloseConnection", False))
    End Sub

    Private Shared Function Connected() As Boolean
        Return Ui(Function() Form.apc.connected())
    End Function

    Private Shared Function Polling() As Boolean
        Dim poll = Ui(Function() Form.apsinpoll)
        Return CBool(poll.GetType().GetField("active", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(poll))
    End Function

    ' Connected and the stand-in is polled; then, after a disconnect, the poller is halted and the
    ' stand-in hears no more status queries.
    Private Shared Sub AssertPolls()
        Assert.True(WaitFor(Function() Form.apc.connected()), "no connection")
        Instr.ClearLog()
        Assert.True(Received("STAT:QUES:COND?", 20), "no polling")
    End Sub

    Private Shared Sub AssertPollingHalted()
        Assert.False(Connected())
        Assert.False(Polling())
        Instr.ClearLog()
        Assert.False(Received("STAT:QUES:COND?", 1.5), "still polling")
    End Sub

    Private Shared Function TabNames() As List(Of String)
        Return Ui(Function() Form.tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToList())
    End Function

    <Fact>
    Public Sub SelectingTheListedInstrumentConnectsAndDisconnectHaltsPolling()
        Disconnected()
        Instr.SetSetting("POW", "-7.5")
        Instr.SetSetting("OUTP:STAT", "1")
        Try
            Assert.DoesNotContain("tbFCP", TabNames())
            ' File > Connection Settings > Specify Connection Port shows the port box with the default.
            Ui(Sub() Form.SpecifyConnectionPortToolStripMenuItem.PerformClick())
            Assert.True(Ui(Function() Form.gbPort.Visible))
            Assert.Equal("18", Ui(Function() Form.tbPort.Text))
            Ui(Sub() Form.tbPort.Text = Instr.Port.ToString())
            Assert.True(WaitFor(Function() Form.lv1.Items.Count > 0))
            Ui(Sub() Form.lv1.Items(0).Selected = True)
            Click(Form.lv1)
            AssertPolls()
            ' The tabs follow the options file (it names the FCP option), the status shows its values.
            Assert.True(WaitFor(Function() Form.tabs.TabPages.Contains(Form.tbFCP)))
            Assert.True(WaitFor(Function() Math.Abs(Form.Appwr1.GetVal() + 7.5) < 0.001))
            Assert.True(WaitFor(Function() Form.toolstrip_button_rf_state.Checked))
            Assert.StartsWith("Connection established to 127.0.0.1", Ui(Function() Form.txtRecv1.Text))

            WhenIdle(Sub() Form.btnConnect.PerformClick())
            AssertPollingHalted()
            Assert.DoesNotContain("tbFCP", TabNames())
        Finally
            Instr.SetSetting("POW", "0")
            Instr.SetSetting("OUTP:STAT", "0")
            Ui(Sub() Form.SpecifyConnectionPortToolStripMenuItem.PerformClick())
            Disconnected()
        End Try
        Assert.False(Ui(Function() Form.gbPort.Visible))
        Assert.Equal("", Ui(Function() Form.tbPort.Text))
    End Sub

    <Fact>
    Public Sub ConnectButtonFileConnectAndF2ConnectAndDisconnect()
        Connect()
        Try
            ' The Connect button toggles: it disconnects, then connects again to the same address.
            Assert.Equal("&Disconnect", Ui(Function() Form.btnConnect.Text))
            WhenIdle(Sub() Form.btnConnect.PerformClick())
            AssertPollingHalted()
            Ui(Sub() Form.btnConnect.PerformClick())
            AssertPolls()

            ' File > Connect toggles the same way.
            WhenIdle(Sub() Form.ConnectToolStripMenuItem.PerformClick())
            AssertPollingHalted()
            Ui(Sub() Form.ConnectToolStripMenuItem.PerformClick())
            AssertPolls()
            Assert.Equal("&Disconnect", Ui(Function() Form.ConnectToolStripMenuItem.Text))

            ' F2 only connects: pressed while connected it leaves the connection as it is.
            WhenIdle(Sub() Form.ConnectToolStripMenuItem.PerformClick())
            AssertPollingHalted()
            PressKey(Keys.F2)
            AssertPolls()
            PressKey(Keys.F2)
            Assert.True(Connected())
            Assert.True(Polling())
        Finally
            Disconnected()
        End Try
    End Sub

    <Fact>
    Public Sub WrongAddressOrStoppedInstrumentGivesTheFailureMessage()
        Disconnected()
        Dim stopped As New Instrument.InstrumentServer(0)
        stopped.Start()
        Dim deadPort = stopped.Port.ToString()
        stopped.Stop()
        Try
            ' A mistyped address and a port out of range are refused before anything is opened.
            Ui(Sub()
                   Form.tbIPAddr.Text = "127.0.0.256"
                   Form.tbPort.Text = Instr.Port.ToString()
                   Form.btnConnectTo.PerformClick()
               End Sub)
            Assert.Equal("IP Address is not valid", LastMessage())
            ConnectByAddress("70000")
            Assert.Equal("Specified Port invalid", LastMessage())

            ' Nothing answers at the address of a stopped stand-in: the link's message, then the
            ' address's.
            Dim count = Messages.Count
            Ui(Sub()
                   Form.tbPort.Text = deadPort
                   Form.btnConnectTo.PerformClick()
               End Sub)
            Dim shown As List(Of String)
            SyncLock Messages
                shown = Messages.Skip(count).ToList()
            End SyncLock
            Assert.Equal(2, shown.Count)
            Assert.StartsWith("Device already connected to an other", shown(0))
            Assert.Equal("Could not open connection to: 127.0.0.1", shown(1))
            Assert.False(Connected())
            Assert.StartsWith("Could not open connection to: 127.0.0.1", Ui(Function() Form.txtRecv1.Text))

            ' A listed instrument that no longer answers: the link's message only.
            count = Messages.Count
            Assert.True(WaitFor(Function() Form.lv1.Items.Count > 0))
            Ui(Sub() Form.lv1.Items(0).Selected = True)
            Click(Form.lv1)
            Assert.False(Connected())
            Assert.StartsWith("Could not open connection to: 127.0.0.1", Ui(Function() Form.txtRecv1.Text))
            Assert.Equal(count + 1, Messages.Count)
            Assert.StartsWith("Device already connected to an other", LastMessage())
        Finally
            Ui(Sub() Form.tbPort.Text = "")
        End Try
    End Sub

    <Fact>
    Public Sub AutoconnectConnectsTheRememberedInstrumentAtStart()
        ' Connecting remembers the instrument's serial (connections/last).
        Connect()
        Disconnected()
        Dim runStart = Sub()
                           Ui(Sub() GetType(Global.ElbeNo.ElbeNo).GetField("WasValidatedOnce", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Form, False))
                           Run("GUI_Shown", Nothing, Nothing)
                       End Sub
        Try
            ' Without Autoconnect the start only lists the instruments.
            Assert.False(Ui(Function() Form.AutoconnectToolStripMenuItem.Checked))
            runStart()
            Assert.False(Connected())

            ' Help > Autoconnect: the next start finds the remembered instrument and connects.
            Ui(Sub() Form.AutoconnectToolStripMenuItem.PerformClick())
            Assert.True(Ui(Function() Form.AutoconnectToolStripMenuItem.Checked))
            runStart()
            AssertPolls()
            Assert.Equal("110-045000011-0001", Ui(Function() Form.lv1.SelectedItems(0).SubItems(2).Text))
        Finally
            If Ui(Function() Form.AutoconnectToolStripMenuItem.Checked) Then Ui(Sub() Form.AutoconnectToolStripMenuItem.PerformClick())
            Disconnected()
        End Try
    End Sub

    <Fact>
    Public Sub ConnectionSettingsSetTheDefaultPortAndNetworkInterface()
        Disconnected()
        Dim ps = CType(Field("port_settings"), Global.ElbeNo.PortSettings)
        Dim win As Global.ElbeNo.PortSettingsWindow = Nothing
        Try
            ' File > Connection Settings > Change Default Settings opens the window with the list of
            ' this machine's network interfaces.
            Ui(Sub() Form.ChangeDefaultPortToolStripMenuItem.PerformClick())
            Assert.True(WaitFor(Function()
                                    win = Application.OpenForms.OfType(Of Global.ElbeNo.PortSettingsWindow)().FirstOrDefault(Function(w) w.Visible)
                                    Return win IsNot Nothing AndAlso win.network_interface.Items.Count > 0
                                End Function))
            Assert.Equal("Port [Default=18]", Ui(Function() win.lblPort.Text))
            Dim lo = Ui(Function() win.network_interface.Items.IndexOf("lo (127.0.0.1)"))
            Assert.True(lo >= 0)
            Ui(Sub() win.network_interface.SelectedIndex = lo)

            ' A port that is no TCP port is not taken; the stand-in's port is, and is saved.
            Ui(Sub()
                   win.tbPort.Text = "0"
                   win.btn_set_port_default.PerformClick()
                   win.tbPort.Text = "99999999999"
                   win.btn_set_port_default.PerformClick()
               End Sub)
            Assert.Equal(18, ps.get_default_port())
            Ui(Sub()
                   win.tbPort.Text = Instr.Port.ToString()
                   win.btn_set_port_default.PerformClick()
               End Sub)
            Assert.StartsWith("Default Port now active", LastMessage())
            Assert.Equal("Port [Default=" & Instr.Port & "]", Ui(Function() win.lblPort.Text))
            Ui(Sub() win.Close())

            ' Both are read back at start.
            Ui(Sub()
                   ps.set_default_port(18)
                   GetType(Global.ElbeNo.ElbeNo).GetField("default_network_interface", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(Form, -1)
               End Sub)
            Run("loadconfig")
            Run("readDefaultNetworkInterfaceSetting")
            Assert.Equal(Instr.Port, ps.get_default_port())
            Assert.Equal(lo, CInt(Field("default_network_interface")))

            ' An address typed without a port connects on the default port.
            ConnectByAddress("")
            AssertPolls()
        Finally
            If win IsNot Nothing AndAlso Not win.IsDisposed Then Ui(Sub() win.Close())
            Disconnected()
            Ui(Sub()
                   ps.write_default_port("18")
                   Dim path = CStr(Field("my_application_path"))
                   Dim sd = Global.ElbeNo.SerializationHelper.getSerialData(path)
                   Global.ElbeNo.SerializationHelper.writeToFile(sd, "tool", "default_network_interface_index", "-1")
                   Global.ElbeNo.SerializationHelper.setSerialData(sd, path)
               End Sub)
            Run("readDefaultNetworkInterfaceSetting")
        End Try
    End Sub

    <Fact>
    Public Sub ChannelSelectorSwitchesTheActiveChannel()
        Disconnected()
        Dim two As New Instrument.InstrumentServer(0, 2)
        two.Start()
        Try
            ConnectByAddress(two.Port.ToString())
            ' The options file names two channels: the selector offers both, on the instrument's.
            Assert.True(WaitFor(Function() Form.combobox_SelectedChannel.Items.Count = 2 AndAlso Form.combobox_SelectedChannel.SelectedIndex = 0))
            Assert.True(WaitFor(Function() Form.ToolStrip1.Visible))

            two.ClearLog()
            WhenIdle(Sub() Form.combobox_SelectedChannel.SelectedIndex = 1)
            Assert.True(WaitFor(Function() two.Execute("SOUR:SEL?") = "2"), "channel 2 not selected")
            Assert.True(WaitFor(Function() two.Log.Contains("DIAG:CONF?")), "options not read again")
            ' The options read again rebuild the selector; the polled SOUR:SEL? sets it to channel 2.
            Assert.True(WaitFor(Function() Form.combobox_SelectedChannel.SelectedIndex = 1))

            ' Switched at the instrument: the polled SOUR:SEL? moves the selector.
            two.Execute("SOUR:SEL 1")
            Assert.True(WaitFor(Function() Form.combobox_SelectedChannel.SelectedIndex = 0))
        Finally
            Disconnected()
            two.Stop()
        End Try
    End Sub
End Class
