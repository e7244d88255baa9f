Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports ElbeNo
Imports MainForm = ElbeNo.ElbeNo

''' <summary>The program's own jobs: language, tool tips, update checks (with the update-server
''' stand-in behind the address routed by the configuration), help, contact support, about,
''' export/import of the configuration and exit.</summary>
Public Class ProgramJobsTests
    Implements IDisposable

    Private ReadOnly updates As UpdateServer.Server

    Public Sub New()
        updates = New UpdateServer.Server(0)
        updates.Start()
        Environment.SetEnvironmentVariable("ELBENO_UPDATE_PORT", updates.Port.ToString())
        ' A window created here runs its start-up update check (a foreground thread) against this
        ' server; it is let finish, so no check is left waiting on the window when the tests end.
        If Type.GetType("ElbeNoTests.Gui").GetField("mainWin", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing) Is Nothing Then
            Assert.True(WaitFor(Function() Form.AutoUpdateButton.Available, 30), "the start-up update check did not finish")
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        updates.Stop()
        Environment.SetEnvironmentVariable("ELBENO_UPDATE_PORT", "1")
        ResumeWatcher()
    End Sub

#Region "helpers"
    Private Shared Function Stored(ByVal category As String, ByVal key As String) As String
        Return SerializationHelper.readFromFile(SerializationHelper.getSerialData(CStr(Field("my_application_path"))), category, key, "")
    End Function

    ''' <summary>A second main window as a new start builds it: constructor, then the settings steps of Load.</summary>
    Private Shared Function FreshStart() As MainForm
        Return Ui(Function()
                      Dim f As New MainForm()
                      For Each name In {"loadconfig", "reload_current_language"}
                          GetType(MainForm).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, Nothing)
                      Next
                      Return f
                  End Function)
    End Function

    Private Shared Sub Later(ByVal a As Action)
        Ui(Sub() Form.BeginInvoke(a))
    End Sub

    Private Shared Sub KeyDown(ByVal key As Keys)
        Later(Sub() GetType(MainForm).GetMethod("other_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, {Form, New KeyEventArgs(key)}))
    End Sub

    Private Shared Function WatcherTimer() As Timer
        Return CType(Type.GetType("ElbeNoTests.Gui").GetField("watcher", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), Timer)
    End Function

    ''' <summary>Stops the harness from closing message boxes, so a test can answer one itself.</summary>
    Private Shared Sub PauseWatcher()
        Dim dummy = Form
        WatcherTimer().Change(Timeout.Infinite, Timeout.Infinite)
        Thread.Sleep(300)
    End Sub

    Private Shared Sub ResumeWatcher()
        WatcherTimer()?.Change(200, 200)
    End Sub

    ''' <summary>Clicks the button (e.g. "Yes") of the message box that shows text.</summary>
    Private Shared Sub Answer(ByVal text As String, ByVal button As String)
        Dim box As Form = Nothing
        Assert.True(WaitFor(Function()
                                box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso
                                    CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)).Contains(text))
                                Return box IsNot Nothing
                            End Function), "no message box with " & text)
        Ui(Sub() box.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button).PerformClick())
    End Sub

    Private Shared Function MessageCount() As Integer
        SyncLock Messages
            Return Messages.Count
        End SyncLock
    End Function

    Private Shared Function MessageSince(ByVal count As Integer, ByVal text As String, Optional ByVal seconds As Double = 15) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do
            SyncLock Messages
                If Messages.Skip(count).Any(Function(m) m IsNot Nothing AndAlso m.Contains(text)) Then Return True
            End SyncLock
            Thread.Sleep(50)
        Loop While sw.Elapsed.TotalSeconds < seconds
        Return False
    End Function

    ''' <summary>Fills in the file dialog the program has open (Mono's own dialog form) and accepts it,
    ''' or cancels it when file is Nothing.</summary>
    Private Shared Sub ChooseFile(ByVal dialog As FileDialog, ByVal file As String)
        Dim nonPublic = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim dlgForm = CType(GetType(CommonDialog).GetField("form", nonPublic).GetValue(dialog), Form)
        Assert.True(WaitFor(Function() dlgForm.Visible), "the file dialog did not open")
        Ui(Sub()
               If file Is Nothing Then
                   CType(GetType(FileDialog).GetField("cancelButton", nonPublic).GetValue(dialog), Button).PerformClick()
                   Return
               End If
               CType(GetType(FileDialog).GetField("fileNameComboBox", nonPublic).GetValue(dialog), ComboBox).Text = file
               CType(GetType(FileDialog).GetField("openSaveButton", nonPublic).GetValue(dialog), Button).PerformClick()
           End Sub)
        Assert.True(WaitFor(Function() Not dlgForm.Visible), "the file dialog did not close")
    End Sub
#End Region

    <Fact>
    Public Sub RussianChoiceIsSavedAndComesBackAtTheNextStart()
        Ui(Sub() Form.ToolStripComboBox_Language.SelectedIndex = 1)
        Assert.Equal("&Файл", Ui(Function() Form.FileToolStripMenuItem1.Text))
        Assert.Equal("русский", Stored("tool", "language"))

        Dim restarted = FreshStart()
        Assert.Equal("&Файл", Ui(Function() restarted.FileToolStripMenuItem1.Text))
        Assert.Equal("&Выход", Ui(Function() restarted.ExitToolStripMenuItem2.Text))
        Ui(Sub() restarted.Dispose())

        ' A language text that is not the combo's own string (e.g. read from the file) switches too.
        Run("SetLanguage", New String("English".ToCharArray()))
        Assert.Equal("&File", Ui(Function() Form.FileToolStripMenuItem1.Text))
        Ui(Sub() Form.ToolStripComboBox_Language.SelectedIndex = 0)
        Assert.Equal("English", Stored("tool", "language"))
        Assert.Equal("English", LanguageHelper.currentUILanguage)
    End Sub

    <Fact>
    Public Sub ToolTipHelpIsSwitchedSavedAndRestored()
        Ui(Sub() Form.ToolTipHelpToolStripMenuItem.PerformClick())
        Assert.False(Ui(Function() Form.ToolTip1.Active OrElse Form.ToolTipHelpToolStripMenuItem.Checked))
        Run("saveform")
        Assert.Equal("False", Stored("tool", "tooltip"))
        Dim restarted = FreshStart()
        Assert.False(Ui(Function() restarted.ToolTip1.Active OrElse restarted.ToolTipHelpToolStripMenuItem.Checked))
        Ui(Sub() restarted.Dispose())

        Ui(Sub() Form.ToolTipHelpToolStripMenuItem.PerformClick())
        Assert.True(Ui(Function() Form.ToolTip1.Active AndAlso Form.ToolTipHelpToolStripMenuItem.Checked))
        Run("saveform")
    End Sub

    ''' <summary>The program started as a user starts it, the installer stand-in on its PATH; the
    ''' update button clicked and the question answered with xdotool.</summary>
    <Fact>
    Public Sub NewerGuiIsOfferedDownloadedAndInstalledAndTheWindowCloses()
        Dim here = AppDomain.CurrentDomain.BaseDirectory
        Dim record = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        Dim psi = ProgramStartInfo()
        psi.EnvironmentVariables("PATH") = Path.GetFullPath(Path.Combine(here, "..", "..", "..", "..", "stubs", "installer", "bin", "Debug", "net48", "path")) & ":" & Environment.GetEnvironmentVariable("PATH")
        psi.EnvironmentVariables("INSTALLER_STANDIN_LOG") = record
        Dim lists = updates.Requests.Count
        Dim win As String = Nothing
        Using p = StartProgram(psi, win)
            Try
                Assert.True(WaitFor(Function() updates.Requests.Count > lists, 40), "the update list was not asked for")
                Thread.Sleep(1000)
                ' "Update available - click here!" in the tool strip.
                Xdo("mousemove --window " & win & " 184 52 click 1")
                Dim question As String = Nothing
                Assert.True(WaitFor(Function()
                                        question = Xdo("search --onlyvisible --name ""Auto Update""").FirstOrDefault()
                                        Return question IsNot Nothing
                                    End Function), "no question")
                Xdo("key --window " & question & " Return")
                Assert.True(p.WaitForExit(30000), "the window did not close")
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
        Assert.Contains("/files/SignalGeneratorGui-1.1.msi", updates.Requests)
        ' The installer stand-in may still be starting, or writing, when the window has closed.
        Assert.True(WaitFor(Function() File.Exists(record) AndAlso File.ReadAllText(record).EndsWith(vbLf), 20), "the installer was not started")
        Assert.Matches("^/i .*SignalGeneratorGui-1\.1\.msi\s*$", File.ReadAllText(record))
    End Sub

    <Fact>
    Public Sub NewerFirmwareIsOfferedAfterConnectingUnlessCheckingIsDisabled()
        Disconnect()
        Assert.False(Ui(Function() Form.DisableUpdateCheckingToolStripMenuItem.Checked))
        ' Yes: the package is downloaded and sent to the instrument, which then updates.
        PauseWatcher()
        Connect()
        Answer("A new FW Version 2.11.0 for SGSIM device is available, install?", "Yes")
        ResumeWatcher()
        Assert.True(Received("DIAG:FW:UPD", 20))
        Dim package = Path.Combine(Path.GetDirectoryName(GetType(UpdateServer.Server).Assembly.Location), "files", "SGSIM_2.11.0.tar")
        Assert.Equal(File.ReadAllBytes(package), Instr.GetBlock("DIAG:FW:DATA"))
        Assert.True(WaitFor(Function() Not Form.apc.connected()))
        ' Lets the busy window's wait run out at its next tick.
        Ui(Sub() GetType(MainForm).GetField("FwUpdateTimePassedS", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Form, 1000000.0))
        Assert.True(WaitFor(Function() Form.Enabled AndAlso Field("myFwBusyWin") Is Nothing))

        Ui(Sub() Form.DisableUpdateCheckingToolStripMenuItem.PerformClick())
        Assert.Equal("True", Stored("tool", "disable_firmware_update_checking"))
        Dim lists = updates.Requests.Count
        Dim count = MessageCount()
        Connect()
        Assert.True(WaitFor(Function() updates.Requests.Count > lists), "the update list was not asked for")
        Assert.False(MessageSince(count, "A new FW Version", 2))
        Disconnect()
        Ui(Sub() Form.DisableUpdateCheckingToolStripMenuItem.PerformClick())
        Assert.Equal("False", Stored("tool", "disable_firmware_update_checking"))
        ' A failed download reaches the callers' error message through their Catch.
        Dim missing = Path.Combine(Path.GetTempPath(), "missing-package-" & Guid.NewGuid().ToString("N") & ".tar")
        Assert.ThrowsAny(Of Exception)(Sub() Run("DownloadFile", "https://updates.signal-tools.example/files/missing.tar", missing))
    End Sub

    <Fact>
    Public Sub UpdateListRules()
        ' Only a GUI line of this supplier with a higher minor version counts; comments are skipped.
        Dim mine = MainForm.sVersion.Split("."c)
        Dim newer = mine(0) & "." & (CInt(mine(1)) + 1)
        Assert.True(CBool(Run("checkForUpdate", "SW,SGG,Zurich," & newer & ",u,f,n", True)))
        Assert.False(CBool(Run("checkForUpdate", "SW,SGG,Zurich," & MainForm.sVersion & ",u,f,n", True)))
        Assert.False(CBool(Run("checkForUpdate", "SW,SGG,Berkeley," & newer & ",u,f,n", True)))
        Assert.False(CBool(Run("checkForUpdate", "#SW,SGG,Zurich," & newer & ",u,f,n" & vbLf & "SW,SGG,Zurich," & newer & ",u,f", True)))
        Assert.False(CBool(Run("checkForUpdate", "", True)))
        ' Firmware: a higher server version, or the same version over a beta, is newer.
        Assert.True(CBool(Run("compareFirmwareVersion", "2.10.5", "2.11.0")))
        Assert.True(CBool(Run("compareFirmwareVersion", "2.10.15", "2.11.0")))
        Assert.False(CBool(Run("compareFirmwareVersion", "2.10.5", "2.10.5")))
        Assert.False(CBool(Run("compareFirmwareVersion", "2.11.0", "2.10.5")))
        Assert.True(CBool(Run("compareFirmwareVersion", "2.10.5b", "2.10.5")))
    End Sub

    <Fact>
    Public Sub HelpAsksAndOpensTheManualInTheBrowser()
        ' Mono's Help.ShowHelp runs the program named by MONO_HELP_VIEWER with the address: the browser stand-in.
        Dim opened = Path.Combine(Path.GetTempPath(), "browser-opened-" & Guid.NewGuid().ToString("N") & ".txt")
        Environment.SetEnvironmentVariable("BROWSER_STANDIN_LOG", opened)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "browser.exe"))
        Dim count = MessageCount()
        KeyDown(Keys.F1)
        Assert.True(MessageSince(count, "Visit AlroLor Website for more information"))
        Assert.False(File.Exists(opened))

        PauseWatcher()
        Later(Sub() Form.HelpToolStripMenuItem.PerformClick())
        Answer("Visit AlroLor Website to download User Manuals?", "Yes")
        ResumeWatcher()
        Assert.True(WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllText(opened).Contains("manuals")))
        Assert.Equal("https://www.maker.example/downloads/manuals/", File.ReadAllText(opened).Trim())
    End Sub

    <Fact>
    Public Sub ContactSupportHasTheConnectedDeviceAndItsBox()
        Disconnect()
        Dim count = MessageCount()
        Connect()
        ' The firmware offer of the update server comes first (the harness answers No).
        Assert.True(MessageSince(count, "A new FW Version"))
        Dim devices = CType(Field("device_list"), DeviceList)
        Dim dev = devices.Device(devices.getConDev)
        Assert.Equal("110-045000011-0001", dev.SerialNumber)
        Assert.Equal("2.10.5", dev.FirmwareVersion)
        Assert.Contains("SGSIM", dev.DeviceName)
        ' The QR code step goes through WPF (PresentationCore), which Mono lacks: the handler cannot be compiled.
        Dim err = Assert.ThrowsAny(Of Exception)(Sub() Run("ContactSupportToolStripMenuItem_Click", Form, EventArgs.Empty))
        Assert.Contains("PresentationCore", err.ToString())
        Disconnect()

        ' The box the handler shows after the QR step, with the address the handler gives its provider:
        ' its button opens the support form in the browser (stand-in) and closes the box.
        Dim opened = Path.Combine(Path.GetTempPath(), "browser-opened-" & Guid.NewGuid().ToString("N") & ".txt")
        Environment.SetEnvironmentVariable("BROWSER_STANDIN_LOG", opened)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "browser.exe"))
        Dim url = "https://www.vendor.example/support/?product-name=" & dev.DeviceName & "&serial-number=" & dev.SerialNumber & "#support-form"
        Ui(Sub() Form.SupportProvider.HelpNamespace = url)
        Later(Sub()
                  Dim supportBox As New SupportMsgBox(Form.SupportProvider, Form)
                  supportBox.Show(New Drawing.Bitmap(20, 20), "Contact Support", "Serial Number: 110-045000011-0001", 135, 135)
              End Sub)
        Dim box As Form = Nothing
        Assert.True(WaitFor(Function()
                                box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Contact Support")
                                Return box IsNot Nothing AndAlso box.Visible
                            End Function))
        Assert.True(Ui(Function() box.Controls.OfType(Of Label).Any(Function(l) l.Text.Contains("110-045000011-0001"))))
        Ui(Sub() box.Controls.OfType(Of Button).Single(Function(b) b.Text = "Open Support Form").PerformClick())
        Assert.True(WaitFor(Function() Not box.Visible))
        Assert.True(WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllText(opened).Contains("support-form")))
        Assert.Equal(url, File.ReadAllText(opened).Trim())
    End Sub

    <Fact>
    Public Sub AboutShowsVersionDateAndLogo()
        Ui(Sub() Form.AboutToolStripMenuItem1.PerformClick())
        Dim about = CType(Field("aboutBox"), AboutBox)
        Assert.True(WaitFor(Function() about.Visible))
        Dim version = GetType(MainForm).Assembly.GetName().Version
        Assert.Equal(version.ToString(), Ui(Function() about.lblVersion.Text))
        Assert.Equal(Date.FromOADate(version.Build + 40179).ToString("dd-MM-yy"), Ui(Function() about.lblDate.Text))
        Assert.NotNull(Ui(Function() about.logoImage.BackgroundImage))
        Ui(Sub() about.btnOK.PerformClick())
        Assert.False(Ui(Function() about.Visible))
    End Sub

    <Fact>
    Public Sub ExportedConfigurationImportedOnAFreshProfileRestoresTheSettings()
        Dim folder = Path.Combine(Path.GetTempPath(), "exported-config-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim exported = Path.Combine(folder, "exported.gds")
        Dim profile = CStr(Field("my_application_path"))
        Dim pathField = GetType(MainForm).GetField("my_application_path", BindingFlags.Instance Or BindingFlags.NonPublic)
        Try
            Ui(Sub()
                   Form.tabs.SelectedIndex = 2
                   Form.FrSwDwTi.Text = "7"
                   Form.tbTrigDel.Text = "0.25"
               End Sub)
            Later(Sub() Form.ExportConfigToolStripMenuItem.PerformClick())
            ChooseFile(Form.sfdconfig, exported)
            Assert.True(WaitFor(Function() File.Exists(exported)))

            ' A second export, cancelled, leaves the file as it was.
            Dim before = File.ReadAllText(exported)
            Ui(Sub() Form.tabs.SelectedIndex = 0)
            Later(Sub() Form.ExportConfigToolStripMenuItem.PerformClick())
            ChooseFile(Form.sfdconfig, Nothing)
            Ui(Sub() Form.tabs.SelectedIndex = 2)
            Assert.Equal(before, File.ReadAllText(exported))

            ' A fresh profile: an empty settings folder, and the form changed.
            Dim fresh = Path.Combine(folder, "fresh")
            pathField.SetValue(Form, fresh)
            Ui(Sub()
                   Form.tabs.SelectedIndex = 0
                   Form.FrSwDwTi.Text = "1"
               End Sub)
            Dim count = MessageCount()
            Directory.CreateDirectory(fresh)
            Later(Sub() Form.ImportConfigToolStripMenuItem.PerformClick())
            ChooseFile(Form.opfconfig, exported)
            Assert.True(WaitFor(Function() Form.tabs.SelectedIndex = 2))
            Assert.Equal(7.0, Val(Ui(Function() Form.FrSwDwTi.Text)))
            Assert.Equal("2", Stored("tool", "tab"))
            Assert.False(MessageSince(count, "Error while reading stored settings", 0.5))
        Finally
            pathField.SetValue(Form, profile)
            Ui(Sub() Form.tabs.SelectedIndex = 0)
        End Try
    End Sub

    <Fact>
    Public Sub EscAsksBeforeExiting()
        ' Answered No (the harness closes the box), the program stays. File > Exit and a Yes end the
        ' process (ElbeNo_FormClosing kills it), which an in-process test cannot survive.
        Dim count = MessageCount()
        KeyDown(Keys.Escape)
        Assert.True(MessageSince(count, "Do you want to Exit SIGNAL GENERATOR GUI?"))
        Assert.True(Ui(Function() Form.Visible AndAlso Not Form.IsDisposed))
    End Sub
End Class
