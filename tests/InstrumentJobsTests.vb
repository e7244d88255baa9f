Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports ElbeNo
Imports MainForm = ElbeNo.ElbeNo

''' <summary>The instrument jobs (FCP, settings memory, reset, factory restore, firmware update,
''' self-test, network, GPIB, device name, information, interactive IO) through the real main
''' window against the instrument stand-in.</summary>
Public Class InstrumentJobsTests
    ''' <summary>
    ''' Shared folder for the CSV, report and firmware files. Each test names its files with a new
    ''' GUID, so tests never overwrite each other's files.
    ''' </summary>
    Private Shared ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), "InstrumentJobsTests")

    ''' <summary>
    ''' Runs once, before the class is first used, so the folder exists before any file is written.
    ''' CreateDirectory does nothing if the folder is already there.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(Temp)
    End Sub

    ' ---------------------------------------------------------------- helpers for modal windows

    ''' <summary>Starts a job that opens a modal window, without blocking the test.</summary>
    Private Shared Sub Start(ByVal job As Action)
        ' BeginInvoke queues the job on the window's message loop and returns at once. The modal
        ' window the job opens therefore does not block the test thread, which then finds and
        ' answers it.
        Ui(Sub() Form.BeginInvoke(job))
    End Sub

    ''' <summary>
    ''' Polls the open forms until a visible one meets cond or the seconds run out. On timeout it
    ''' returns Nothing, which is why callers assert NotNull. found is reassigned on each round, so
    ''' the result comes from the last check.
    ''' </summary>
    Private Shared Function Find(ByVal cond As Func(Of Form, Boolean), Optional ByVal seconds As Double = 15) As Form
        Dim found As Form = Nothing
        WaitFor(Function()
                    ' Hidden forms are skipped, so a dialog that is hidden rather than closed is
                    ' not found again until it is shown.
                    found = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso cond(f))
                    Return found IsNot Nothing
                End Function, seconds)
        Return found
    End Function

    ''' <summary>
    ''' Typed form of Find: the first visible open form of type T, or Nothing after the default 15
    ''' seconds.
    ''' </summary>
    Private Shared Function Find(Of T As Form)() As T
        Return CType(Find(Function(f) TypeOf f Is T), T)
    End Function

    ''' <summary>Answers the next file dialog with the given file.</summary>
    Private Shared Sub AnswerFileDialog(ByVal file As String)
        ' Open and save dialogs both appear as a form whose type is named DialogForm. That type is
        ' a non-public nested type of CommonDialog, so it is matched by name.
        Dim dlg = Find(Function(f) f.GetType().Name = "DialogForm")
        Assert.NotNull(dlg)
        Ui(Sub()
               ' Through a private field of the nested form, reflection reaches the FileDialog
               ' that owns it. The file-name box and the open/save button are private fields of
               ' FileDialog in the Windows Forms implementation the tests run on, so renaming any
               ' of these fields there breaks this helper.
               Dim owner = GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic).GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dlg)
               Dim fd = GetType(FileDialog)
               CType(fd.GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(owner), ComboBox).Text = file
               ' Clicking the dialog's own button accepts the name the same way a user's click
               ' would, so the job receives the file as if it had been typed.
               CType(fd.GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(owner), Button).PerformClick()
           End Sub)
    End Sub

    ''' <summary>Runs a job that asks Yes/No and answers Yes (the harness would close the box).</summary>
    Private Shared Sub AnswerYes(ByVal job As Action)
        ' Gui keeps a private watcher timer. It is stopped while the Yes/No box is open, so the
        ' box stays up long enough to be found and answered here.
        Dim watcher = CType(GetType(Gui).GetField("watcher", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), System.Threading.Timer)
        watcher.Change(Timeout.Infinite, Timeout.Infinite)
        Try
            Start(job)
            Dim box = Find(Function(f) f.GetType().Name = "MessageBoxForm")
            Assert.NotNull(box)
            ' The message box form is not public and its button cannot be reached, so its YesClick
            ' handler is invoked by reflection, with the box as sender.
            Ui(Sub() box.GetType().GetMethod("YesClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {box, EventArgs.Empty}))
        Finally
            ' Restarted in Finally with a 200 ms due time and period, so the watcher runs again
            ' even when Find or the click fails.
            watcher.Change(200, 200)
        End Try
    End Sub

    ''' <summary>
    ''' Messages is read under its own lock. count is the list length taken before the action, so
    ''' only messages added after it are searched, and null entries are skipped. With 12 messages
    ''' before a click, Skip(12) looks only from the 13th on.
    ''' </summary>
    Private Shared Function MessageAfter(ByVal count As Integer, ByVal text As String) As Boolean
        Return WaitFor(Function()
                           SyncLock Messages
                               Return Messages.Skip(count).Any(Function(m) m IsNot Nothing AndAlso m.Contains(text))
                           End SyncLock
                       End Function)
    End Function

    Private Shared Sub SetField(ByVal name As String, ByVal value As Object)
        ' Sets a field of the main window by name, public or not, for state that no control
        ' exposes. For an unknown name GetField returns Nothing and the call throws.
        GetType(MainForm).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(Form, value)
    End Sub

    ' ---------------------------------------------------------------- FCP

    <Fact>
    Public Sub FcpArmsAndDisarmsFrequencyAndListMode()
        Connect()
        ' Waits for the FCP tab, which may not yet be in the tab control right after connecting.
        Assert.True(WaitFor(Function() Form.tabs.TabPages.Contains(Form.tbFCP)), "FCP tab not shown")
        Instr.ClearLog()
        ' All the choices and the enable click run in one UI call, so the handler sees 16-bit,
        ' frequency mode, frequency on and amplitude off together.
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tbFCP
               Form.rb16BitMode.Checked = True
               Form.rbFreqMode.Checked = True
               Form.cbFCPSetFreq.Checked = True
               Form.cbFCPSetAmp.Checked = False
               Form.btnFCPEnable.PerformClick()
           End Sub)
        Assert.True(Received("SOUR1:FCP:CONT:FREQ ON"))
        Assert.Equal("16", Instr.GetSetting("FCP:MODE"))
        Assert.Equal("1", Instr.GetSetting("FCP:CONT:FREQ", 1))
        Assert.Equal("FCP Frequency Mode Enabled", Ui(Function() Form.btnFCPEnable.Text))
        ' While FCP is armed the CW tab is disabled, and disarming below must enable it again.
        Assert.False(Ui(Function() Form.tbCW.Enabled))

        Ui(Sub() Form.btnFCPEnable.PerformClick())
        Assert.True(WaitFor(Function() Instr.GetSetting("FCP:CONT:FREQ", 1) = "0"))
        Assert.Equal("FCP Disabled", Ui(Function() Form.btnFCPEnable.Text))
        Assert.True(Ui(Function() Form.tbCW.Enabled))

        ' The same button arms list mode once list mode is selected.
        Ui(Sub()
               Form.rbListMode.Checked = True
               Form.btnFCPEnable.PerformClick()
           End Sub)
        Assert.True(WaitFor(Function() Instr.GetSetting("FCP:CONT:LIST", 1) = "1"))
        Assert.Equal("FCP List Mode Enabled", Ui(Function() Form.btnFCPEnable.Text))
        ' Disarms first, then selects frequency and 8-bit mode. The wait below shows that choosing
        ' 8-bit alone sends the mode to the instrument.
        Ui(Sub()
               Form.btnFCPEnable.PerformClick()
               Form.rbFreqMode.Checked = True
               Form.rb8BitMode.Checked = True
           End Sub)
        Assert.True(WaitFor(Function() Instr.GetSetting("FCP:CONT:LIST", 1) = "0" AndAlso Instr.GetSetting("FCP:MODE") = "8"))
        ' Leaves the CONTROL tab in front, where the other tests connect.
        Ui(Sub() Form.tabs.SelectedTab = Form.tbctrl)
    End Sub

    <Fact>
    Public Sub FcpListEditorReadsSavesOpensAndUploadsTheList()
        Connect()
        Instr.SetSetting("SOUR1:LIST:FREQ", "1000,2000,3000")
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tbFCP
               Form.rbListMode.Checked = True
               Form.btnFCPModifyList.PerformClick()
           End Sub)
        Dim ed = Find(Of fcpListEditor)()
        Assert.NotNull(ed)
        Try
            Assert.True(WaitFor(Function() ed.listEditor.Rows.Count >= 3 AndAlso CStr(ed.listEditor.Rows(2).Cells(0).Value) = "3000"))
            ' Upload stays disabled while the grid matches what was read from the instrument.
            Assert.False(Ui(Function() ed.btnUploadFCPList.Enabled))

            ' Save the list to a CSV file, then open another one and upload it.
            Dim saved = Path.Combine(Temp, Guid.NewGuid().ToString() & ".csv")
            ' The save click is queued in the editor, so its modal save dialog does not block this
            ' UI call. AnswerFileDialog then fills that dialog in.
            Ui(Sub() ed.BeginInvoke(Sub() ed.btnListSave.PerformClick()))
            AnswerFileDialog(saved)
            ' The file must hold exactly the three values joined by commas, with no trailing
            ' separator or newline.
            Assert.True(WaitFor(Function() File.Exists(saved) AndAlso File.ReadAllText(saved) = "1000,2000,3000"))

            Dim other = Path.Combine(Temp, Guid.NewGuid().ToString() & ".csv")
            ' The file ends with a comma. The second row must still read 6000000, and Upload is
            ' enabled because the grid now differs from the instrument.
            File.WriteAllText(other, "5000000,6000000,")
            Ui(Sub() ed.BeginInvoke(Sub() ed.btnListOpen.PerformClick()))
            AnswerFileDialog(other)
            Assert.True(WaitFor(Function() CStr(ed.listEditor.Rows(1).Cells(0).Value) = "6000000" AndAlso ed.btnUploadFCPList.Enabled))
            Instr.ClearLog()
            Ui(Sub() ed.btnUploadFCPList.PerformClick())
            ' Both values go in one command, comma separated, each with an Hz unit.
            Assert.True(Received("SOUR1:LIST:FREQ 5000000 Hz,6000000 Hz"))
            Assert.Equal("Synchronised", Ui(Function() ed.btnUploadFCPList.Text))
        Finally
            ' Runs even when an assertion fails, so the editor is closed and frequency mode and
            ' the CONTROL tab are restored for the next tests.
            Ui(Sub() ed.Close())
            Ui(Sub()
                   Form.rbFreqMode.Checked = True
                   Form.tabs.SelectedTab = Form.tbctrl
               End Sub)
        End Try
    End Sub

    ' ---------------------------------------------------------------- settings memory, reset, factory

    <Fact>
    Public Sub SettingsMemorySavesRecallsAndResets()
        Connect()
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tbctrl
               ' Button3 on the CONTROL tab opens the settings memory window.
               Form.Button3.PerformClick()
           End Sub)
        Dim mem = Find(Of xmem)()
        Assert.NotNull(mem)
        Try
            Instr.SetSetting("FREQ", "3e9")
            Dim n = Messages.Count
            Ui(Sub()
                   ' Index 3 of the list is the 3 in *SAV3, *RCL3 and *SDS3.
                   mem.lbMemory.SelectedIndex = 3
                   mem.btnSaveCurrentSettings.PerformClick()
               End Sub)
            Assert.True(Received("*SAV3"))
            Assert.True(MessageAfter(n, "Saved current settings to memory"))

            Instr.SetSetting("FREQ", "1e9")
            n = Messages.Count
            Ui(Sub() mem.btnLoadSettings.PerformClick())
            Assert.True(Received("*RCL3"))
            Assert.True(MessageAfter(n, "Loaded settings from memory"))
            ' InvariantCulture parses the decimal point the same way whatever the machine's
            ' culture.
            Assert.Equal(3000000000.0, Double.Parse(Instr.GetSetting("FREQ"), Globalization.CultureInfo.InvariantCulture))
            Assert.True(WaitFor(Function() Math.Abs(Form.Apfreq1.GetVal() - 3000000000.0) < 1))

            n = Messages.Count
            Ui(Sub() mem.btnSaveFactoryDefaults.PerformClick())
            Assert.True(Received("*SDS3"))
            Assert.True(MessageAfter(n, "Saved factory defaults to memory"))

            ' The log is cleared so that the *RST found next must come from loading the factory
            ' defaults.
            Instr.ClearLog()
            n = Messages.Count
            Ui(Sub() mem.btnLoadFactoryDefaults.PerformClick())
            Assert.True(Received("*RST"))
            Assert.True(MessageAfter(n, "Loaded factory default settings"))
        Finally
            Ui(Sub() mem.Close())
        End Try
    End Sub

    <Fact>
    Public Sub ResetSystemResetsTheInstrumentAndTheWindow()
        Connect()
        Instr.SetSetting("FREQ", "3e9")
        Assert.True(WaitFor(Function() Math.Abs(Form.Apfreq1.GetVal() - 3000000000.0) < 1))
        Instr.ClearLog()
        ' AnswerYes confirms the reset question, which would otherwise leave the job waiting on
        ' the open box.
        AnswerYes(Sub() Form.ResetSystemToolStripMenuItem.PerformClick())
        Assert.True(Received("*RST"))
        Dim freq = Function() Double.Parse(Instr.GetSetting("FREQ"), Globalization.CultureInfo.InvariantCulture)
        ' The frequency after the reset must differ from the 3 GHz set before, and the window must
        ' then show whatever value the instrument now reports.
        Assert.NotEqual(3000000000.0, freq())
        Assert.True(WaitFor(Function() Math.Abs(Form.Apfreq1.GetVal() - freq()) < 1))
    End Sub

    <Fact>
    Public Sub RestoreFactorySettingsClearsEverySlotAndTheStoredLists()
        Connect()
        Instr.ClearLog()
        Dim n = Messages.Count
        AnswerYes(Sub() Form.RestoreFactorySettingsToolStripMenuItem.PerformClick())
        Assert.True(Received("MEM:FILE:LIST:DEL ALL"))
        Assert.True(Received("MEM:FILE:CORR:FLAT:DEL ALL"))
        Assert.True(MessageAfter(n, "Factory Defaults Restored."))
        ' Only the two ends of the slot range, 0 and 999, are checked. They are logged without a
        ' leading asterisk.
        Assert.Contains(Instr.Log, Function(l) l = "SDS0")
        Assert.Contains(Instr.Log, Function(l) l = "SDS999")
    End Sub

    ' ---------------------------------------------------------------- maintenance and information

    <Fact>
    Public Sub FirmwareUpdateSendsThePackageAndDisconnects()
        Connect()
        Dim pkg = Path.Combine(Temp, Guid.NewGuid().ToString() & ".tar")
        Dim data = Text.Encoding.ASCII.GetBytes("OTHER,SGSIM,endpackage_sn" & vbLf).Concat(Enumerable.Range(0, 100000).Select(Function(i) CByte(i Mod 251))).ToArray()
        File.WriteAllBytes(pkg, data)
        Instr.ClearLog()
        Start(Sub() Form.UpdateFirmwareToolStripMenuItem.PerformClick())
        AnswerFileDialog(pkg)
        ' A 20-second wait is given for the command that follows the data transfer.
        Assert.True(Received("DIAG:FW:UPD", 20))
        Assert.Equal(data, Instr.GetBlock("DIAG:FW:DATA"))
        ' The program drops the connection itself after sending the update.
        Assert.True(WaitFor(Function() Not Form.apc.connected()))
        Dim bar = Find(Of FWBusyWin)()
        Assert.NotNull(bar)
        ' While the busy window with the progress bar is shown, the main window stays disabled.
        Assert.False(Ui(Function() Form.Enabled))
        Assert.True(WaitFor(Function() bar.pbProgress.Value > 0))
        ' Lets the progress bar run out at its next tick; it gives the window back.
        Ui(Sub() SetField("FwUpdateTimePassedS", 1000000.0))
        ' myFwBusyWin going back to Nothing, together with the window being enabled again, shows
        ' that the busy window has let go.
        Assert.True(WaitFor(Function() Form.Enabled AndAlso Field("myFwBusyWin") Is Nothing))

        ' A package for another model is refused with a message and nothing is sent.
        Connect()
        ' This header leaves out SGSIM, so the job must stop before it sends any DIAG:FW command.
        File.WriteAllText(pkg, "OTHER,endpackage_sn" & vbLf)
        Instr.ClearLog()
        Dim n = Messages.Count
        Start(Sub() Form.UpdateFirmwareToolStripMenuItem.PerformClick())
        AnswerFileDialog(pkg)
        Assert.True(MessageAfter(n, "Firmware not valid for this model!"))
        Assert.DoesNotContain(Instr.Log, Function(l) l.StartsWith("DIAG:FW"))
    End Sub

    <Fact>
    Public Sub SelfTestShowsResultAndSavesTheReport()
        Connect()
        Dim report = Path.Combine(Temp, Guid.NewGuid().ToString() & ".txt")
        ' Started through BeginInvoke because the result window is modal.
        Start(Sub() Form.tsmiSelftest.PerformClick())
        Dim box = Find(Function(f) f.Text = "Self-Test Results")
        Assert.NotNull(box)
        ' The first label holds the result line, and the first button saves the report through a
        ' save dialog.
        Assert.Contains("result pass", Ui(Function() box.Controls.OfType(Of Label)().First().Text))
        Ui(Sub() box.Controls.OfType(Of Button)().First().PerformClick())
        AnswerFileDialog(report)
        Assert.True(WaitFor(Function() File.Exists(report) AndAlso File.ReadAllText(report).Contains("all tests passed")))
        Assert.True(Received("*TST?"))
        Assert.False(Ui(Function() Form.busyWin.Visible))
    End Sub

    <Fact>
    Public Sub NetworkConfigurationReadsAndSavesLanSettings()
        Connect()
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tbctrl
               Form.btnnetconf.PerformClick()
           End Sub)
        Dim dlg = Find(Of ethconf)()
        Assert.NotNull(dlg)
        Assert.True(WaitFor(Function() dlg.tbIp.Text = "127.0.0.1" AndAlso dlg.tbPort.Text = "18" AndAlso dlg.tbMacAddr.Text = "02:00:00:00:00:01"))
        Assert.True(Ui(Function() dlg.AddressingMode_Manual.Checked))
        Assert.Equal("110-045000011-0001", Ui(Function() dlg.lblSerial.Text))
        Instr.ClearLog()
        Dim n = Messages.Count
        ' Port 19 and DHCP are saved together. The LAN restart then ends the connection and the
        ' dialog closes.
        Ui(Sub()
               dlg.tbPort.Text = "19"
               dlg.AddressingMode_DHCP.Checked = True
               dlg.btn_save.PerformClick()
           End Sub)
        Assert.True(MessageAfter(n, "Device is loading the new network settings"))
        Assert.True(Received("SYST:COMM:LAN:REST"))
        Assert.Equal("19", Instr.GetSetting("SYST:COMM:LAN:PORT"))
        Assert.Equal("DHCP", Instr.GetSetting("SYST:COMM:LAN:CONF"))
        Assert.True(WaitFor(Function() Not Form.apc.connected() AndAlso Not dlg.Visible))
        ' Now without a connection, the jobs say so.
        n = Messages.Count
        ' With no connection, Button3 shows a message instead of opening the memory window.
        Ui(Sub() Form.Button3.PerformClick())
        Assert.True(MessageAfter(n, "No device connected."))
        Ui(Sub() Form.InteractiveIO_ToolStripItem.PerformClick())
        ' The Interactive IO item stays unchecked because no window opens without a device.
        Assert.False(Ui(Function() Form.InteractiveIO_ToolStripItem.Checked))
        Instr.SetSetting("SYST:COMM:LAN:PORT", "18")
        Instr.SetSetting("SYST:COMM:LAN:CONF", "MAN")
    End Sub

    <Fact>
    Public Sub GpibAddressIsReadAndSaved()
        Connect()
        Assert.True(Ui(Function() Form.GPIBConf.Enabled))
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tbctrl
               Form.GPIBConf.PerformClick()
           End Sub)
        Dim dlg = Find(Of GPIBDialog)()
        Assert.NotNull(dlg)
        Assert.True(WaitFor(Function() dlg.TextBox1.Text = "5"))
        Instr.ClearLog()
        Ui(Sub()
               dlg.TextBox1.Text = "7"
               dlg.btnGPIBSave.PerformClick()
           End Sub)
        ' The address is sent as a quoted string and then read back with a query.
        Assert.True(Received("SYST:COMM:GPIB:ADDR ""7"""))
        Assert.True(Received("SYST:COMM:GPIB:ADDR?"))
        Assert.Equal("7", Instr.GetSetting("SYST:COMM:GPIB:ADDR").Trim(""""c))
        Assert.True(WaitFor(Function() Not dlg.Visible))

        ' Opened again, it reads the new address.
        Ui(Sub() Form.GPIBConf.PerformClick())
        dlg = Find(Of GPIBDialog)()
        Assert.True(WaitFor(Function() dlg.TextBox1.Text = "7"))
        Ui(Sub() dlg.btnGPIBDiscard.PerformClick())
        Instr.SetSetting("SYST:COMM:GPIB:ADDR", "5")
    End Sub

    <Fact>
    Public Sub CustomDeviceNameIsSent()
        Connect()
        Start(Sub()
                  Form.tabs.SelectedTab = Form.tbctrl
                  Form.btnDeviceCustomName.PerformClick()
              End Sub)
        Dim pw = Find(Of passwordBox)()
        Assert.NotNull(pw)
        Instr.ClearLog()
        Ui(Sub()
               pw.TextBox1.Text = "Bench 7!"
               pw.Button1.PerformClick()
           End Sub)
        ' The typed "Bench 7!" arrives as Bench7: the space and the exclamation mark are removed
        ' before sending, and the command is in lower case.
        Assert.True(Received("syst:name ""Bench7"""))
    End Sub

    <Fact>
    Public Sub DeviceInfoShowsModelSerialFirmwareAndOptions()
        Connect()
        Ui(Sub() Form.InfoToolStripMenuItem3.PerformClick())
        Dim dlg = Find(Of DeviceInfoDialog)()
        Assert.NotNull(dlg)
        Try
            ' The labels are filled in after the dialog is shown, so the test waits for the serial
            ' number and the firmware version.
            Assert.True(WaitFor(Function() dlg.lblSN.Text = "110-045000011-0001" AndAlso dlg.lblfv.Text = "2.10.5"))
            Assert.True(WaitFor(Function() dlg.lbl_device_options.Text.Contains("FS")))
            ' Filled in by both Show calls, the version carries its suffix once.
            Assert.Equal(MainForm.sVersion & " " & dlg.GuiVersionSuffix, Ui(Function() dlg.lblGuiVersion.Text))
        Finally
            Ui(Sub() dlg.Hide())
        End Try
    End Sub

    <Fact>
    Public Sub InteractiveIoSendsReadsQueriesAndClears()
        Connect()
        Ui(Sub() Form.InteractiveIO_ToolStripItem.PerformClick())
        Dim io = Find(Of InteractiveIO)()
        Assert.NotNull(io)
        Try
            Instr.ClearLog()
            Ui(Sub()
                   ' Send writes without reading, and the answer box echoes the command.
                   io.tbCommand.Text = "FREQ 2e9"
                   io.btnSend.PerformClick()
               End Sub)
            Assert.True(WaitFor(Function() io.tbAnswer.Text.StartsWith("FREQ 2e9")))
            Assert.Equal(2000000000.0, Double.Parse(Instr.GetSetting("FREQ"), Globalization.CultureInfo.InvariantCulture))

            Ui(Sub()
                   io.tbCommand.Text = "*IDN?"
                   io.btnQuery.PerformClick()
               End Sub)
            Assert.True(WaitFor(Function() io.tbAnswer.Text.StartsWith("*IDN? --> Stand-in,SGSIM")))

            ' Typed commands with Enter: a query, and a send with Ctrl+Enter that reads back.
            Dim keyDown = GetType(InteractiveIO).GetMethod("tbCommand_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic)
            Ui(Sub()
                   io.tbCommand.Text = "POW?"
                   ' The key handler is private, so it is invoked by reflection with the text box
                   ' as sender. Plain Enter sends the text as a query.
                   keyDown.Invoke(io, {io.tbCommand, New KeyEventArgs(Keys.Enter)})
               End Sub)
            Assert.True(WaitFor(Function() io.tbAnswer.Text.StartsWith("POW? --> ")))
            Ui(Sub()
                   io.tbCommand.Text = "FREQ 1e9"
                   ' With Ctrl+Enter, FREQ 1e9 is sent and FREQ? is then asked, so the answer
                   ' starts with FREQ? --> 1.
                   keyDown.Invoke(io, {io.tbCommand, New KeyEventArgs(Keys.Enter Or Keys.Control)})
               End Sub)
            Assert.True(WaitFor(Function() io.tbAnswer.Text.StartsWith("FREQ? --> 1")))

            ' Send a query, then Read fetches its answer (queued together, so polling can't come between).
            Ui(Sub()
                   io.tbCommand.Text = "*OPT?"
                   io.btnSend.PerformClick()
                   io.btnRead.PerformClick()
               End Sub)
            ' The answer to *OPT? comes back quoted and lists the options FS and SOC.
            Assert.True(WaitFor(Function() io.tbAnswer.Text.StartsWith("--> ""FS,SOC""")))
            Ui(Sub() io.btnClear.PerformClick())
            Assert.Equal("", Ui(Function() io.tbAnswer.Text))
        Finally
            ' OK closes the window, after which the menu item must no longer be checked.
            Ui(Sub() io.btnOK.PerformClick())
        End Try
        Assert.False(Ui(Function() Form.InteractiveIO_ToolStripItem.Checked))
    End Sub

    ' ---------------------------------------------------------------- refusals and error paths

    <Fact>
    Public Sub JobsRefuseBadInputAndReportFailures()
        Connect()
        ' Settings memory with no slot selected: a warning, nothing saved.
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tbctrl
               Form.Button3.PerformClick()
           End Sub)
        Dim mem = Find(Of xmem)()
        Instr.ClearLog()
        Dim n = Messages.Count
        Ui(Sub()
               ' With SelectedIndex at -1 no slot is chosen. The save click then only warns, and
               ' the window is closed in the same UI call.
               mem.lbMemory.SelectedIndex = -1
               mem.btnSaveCurrentSettings.PerformClick()
               mem.Close()
           End Sub)
        Assert.True(MessageAfter(n, "Please select a settings memory first"))

        ' Network settings (from the Device menu): a malformed manual address is refused and the
        ' LAN is not restarted.
        Ui(Sub() Form.NetworkSettingsToolStripMenuItem.PerformClick())
        Dim net = Find(Of ethconf)()
        Assert.True(WaitFor(Function() net.tbIp.Text = "127.0.0.1"))
        n = Messages.Count
        Ui(Sub()
               net.AddressingMode_Manual.Checked = True
               ' 300 is above 255, the largest value of one part of an IPv4 address, so the
               ' address is refused.
               net.tbIp.Text = "300.1.2.3"
               net.btn_save.PerformClick()
           End Sub)
        Assert.True(MessageAfter(n, "Invalid IP address format!"))
        Ui(Sub() net.btn_cancel.PerformClick())
        Assert.False(Ui(Function() net.Visible))

        ' A CSV list with a non-numeric or fractional value leaves the editor's grid as it was.
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tbFCP
               Form.rbListMode.Checked = True
               Form.btnFCPModifyList.PerformClick()
           End Sub)
        Dim ed = Find(Of fcpListEditor)()
        Try
            ' Two bad lists are tried: one holds a word, the other a fraction.
            For Each bad In {"100,abc", "100,1.5"}
                Dim csv = Path.Combine(Temp, Guid.NewGuid().ToString() & ".csv")
                File.WriteAllText(csv, bad)
                n = Messages.Count
                Ui(Sub() ed.BeginInvoke(Sub() ed.btnListOpen.PerformClick()))
                AnswerFileDialog(csv)
                ' The message expected depends on which of the two bad files was opened.
                Assert.True(MessageAfter(n, If(bad.Contains("abc"), "non-numeric", "Invalid frequency value")))
                ' Upload stays disabled, so the grid was left unchanged.
                Assert.False(Ui(Function() ed.btnUploadFCPList.Enabled))
            Next
        Finally
            Ui(Sub()
                   ed.Close()
                   Form.rbFreqMode.Checked = True
                   Form.tabs.SelectedTab = Form.tbctrl
               End Sub)
        End Try

        ' A failing self-test shows the fail result.
        Instr.SetSetting("*TST", "1")
        Try
            Start(Sub() Form.tsmiSelftest.PerformClick())
            Dim box = Find(Function(f) f.Text = "Self-Test Results")
            Assert.Contains("result fail", Ui(Function() box.Controls.OfType(Of Label)().First().Text))
            Ui(Sub() box.Controls.OfType(Of Button)().First().PerformClick())
            Dim report = Path.Combine(Temp, Guid.NewGuid().ToString() & ".txt")
            AnswerFileDialog(report)
            Assert.True(WaitFor(Function() File.Exists(report)))
        Finally
            Instr.SetSetting("*TST", "0")
        End Try
        Assert.DoesNotContain(Instr.Log, Function(l) l.StartsWith("*SAV") OrElse l.StartsWith("SYST:COMM:LAN:REST"))

    End Sub
End Class
