Imports System.IO
Imports System.Reflection
Imports ElbeNo

''' <summary>Shows the debug version as the F3 password check does when it passes (the check itself
''' stays in force and is not used): sets GuiVersion, runs recolerGui and loadAndDisTabs, and
''' connects, so the debug polling is set up. Afterwards back to the standard version.</summary>
Public Class DebugVersionFixture
    Implements IDisposable

    ''' <summary>
    ''' Disconnects before switching the version, and connects again only after the debug tabs are
    ''' built, so the new connection is the one that sets up debug polling.
    ''' </summary>
    Public Sub New()
        Disconnect()
        ' GuiVersion is shared, so every test of the class runs with the debug version until
        ' Dispose puts the standard one back.
        ElbeNo.ElbeNo.GuiVersion = ElbeNo.ElbeNo.GUIVERSIONS.DEBUG
        Run("recolerGui")
        Run("loadAndDisTabs")
        Ui(Sub() ShowPage(Form.btnConnectTo))
        ' The log is cleared before connecting, so Settle only looks at commands of this
        ' connection.
        Instr.ClearLog()
        Connect()
        Settle()
    End Sub

    ''' <summary>Waits until the device set-up (run twice by the connection chain, and again when
    ''' the model goes back to Auto) has settled into plain polling.</summary>
    Public Shared Sub Settle()
        Assert.True(WaitFor(Function()
                                Dim l = Instr.Log
                                ' This is the last set-up command in the log. If there is none,
                                ' FindLastIndex gives -1, setup + 1 is 0 and the whole log is
                                ' counted. Example: set-up at index 10, then three STAT:QUES:COND?
                                ' entries after it, gives true.
                                Dim setup = Array.FindLastIndex(l, Function(x) x.StartsWith("DIAG:CONF?") OrElse x.StartsWith("SYST:COMM:"))
                                Return l.Skip(setup + 1).Count(Function(x) x.StartsWith("STAT:QUES:COND?")) >= 3
                            End Function, 30), "device set-up not settled")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disconnects first, so no debug polling runs while the window is switched back to the
        ' standard version.
        Disconnect()
        ElbeNo.ElbeNo.GuiVersion = ElbeNo.ElbeNo.GUIVERSIONS.STANDARD
        Run("recolerGui")
        Run("loadAndDisTabs")
        Ui(Sub() ShowPage(Form.btnConnectTo))
    End Sub

    ''' <summary>Selects the tab pages that hold control, as a user does before using it.</summary>
    Public Shared Sub ShowPage(ByVal control As Control)
        Dim c = control
        While c IsNot Nothing
            ' Walks from the control outward, selecting each TabPage in its parent TabControl, so
            ' nested pages are all shown, innermost first.
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        End While
    End Sub
End Class

''' <summary>The service jobs of the debug tab "X" and of the debug menu items, through the real
''' window, APSINcomm, the link library and the stand-in.</summary>
Public Class ServiceTests
    Implements IClassFixture(Of DebugVersionFixture)

    ''' <summary>
    ''' A shared temp folder for the test files; each test's constructor creates it if it is
    ''' missing.
    ''' </summary>
    Private Shared ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "ServiceTests")
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    ''' <summary>
    ''' xUnit hands every test the same fixture and runs this constructor per test, so each test
    ''' starts with an empty instrument log.
    ''' </summary>
    Public Sub New(ByVal fixture As DebugVersionFixture)
        Directory.CreateDirectory(folder)
        Instr.ClearLog()
    End Sub

    Private Shared Sub Click(ByVal button As Button)
        Ui(Sub()
               ' The page is selected and the button clicked inside one UI call.
               DebugVersionFixture.ShowPage(button)
               button.PerformClick()
           End Sub)
    End Sub

    ''' <summary>Starts a job that opens a file dialog (without waiting for it) and picks file there
    ''' (cancels the dialog when file is Nothing).</summary>
    Private Shared Sub StartAndPick(ByVal job As Action, ByVal dialog As FileDialog, ByVal file As String)
        ' BeginInvoke only queues the job, so Ui returns before the job's modal dialog blocks the
        ' UI thread; the test thread then drives that dialog.
        Ui(Sub() Form.BeginInvoke(job))
        ' The private form of the dialog is read on each poll; it is visible only while the dialog
        ' is open. The failure text carries the program's last message.
        Dim dlgForm = GetType(CommonDialog).GetField("form", Flags)
        Assert.True(WaitFor(Function() CType(dlgForm.GetValue(dialog), Form).Visible), "no file dialog " & LastMessage())
        Ui(Sub()
               If file Is Nothing Then
                   CType(GetType(FileDialog).GetField("cancelButton", Flags).GetValue(dialog), Button).PerformClick()
                   Return
               End If
               ' The file name is typed into the dialog's combo and accepted with its open/save
               ' button. Unlike cancelling, this does not wait for the dialog to close; callers
               ' check what the job did instead.
               CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(dialog), ComboBox).Text = file
               CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(dialog), Button).PerformClick()
           End Sub)
    End Sub

    Private Shared Sub ClickAndPick(ByVal button As Button, ByVal dialog As FileDialog, ByVal file As String)
        ' The page is shown in its own UI call before the click is queued, so the button is on a
        ' shown page when the queued click runs.
        Ui(Sub() DebugVersionFixture.ShowPage(button))
        StartAndPick(AddressOf button.PerformClick, dialog, file)
    End Sub

    ''' <summary>Calls a handler of the window whose control a user can't reach (see the README).</summary>
    Private Shared Sub RunAndPick(ByVal handler As String, ByVal dialog As FileDialog, ByVal file As String)
        Dim m = GetType(ElbeNo.ElbeNo).GetMethod(handler, Flags)
        ' The handler is called with a Nothing sender, as no control of the window starts it here.
        StartAndPick(Sub() m.Invoke(Form, {Nothing, EventArgs.Empty}), dialog, file)
    End Sub

    Private Shared Function NewFile(ByVal name As String) As String
        Dim file = Path.Combine(folder, name)
        ' Builds 4000 lines of index, (i × 7919) Mod 1013 and the file name; for example, i = 1
        ' gives "1,828,cal.csv". The largest product, 3999 × 7919, fits in an Integer, and the
        ' name column makes each test's file differ from the others.
        Dim lines = Enumerable.Range(0, 4000).Select(Function(i) String.Format("{0},{1},{2}", i, i * 7919 Mod 1013, name))
        IO.File.WriteAllText(file, String.Join(vbCrLf, lines) & vbCrLf)
        Return file
    End Function

    Private Shared Function Fresh(ByVal name As String) As String
        Dim file = Path.Combine(folder, name)
        ' Deletes any earlier copy (a missing file is not an error), so SameFile can only pass on
        ' a file written by this run.
        IO.File.Delete(file)
        Return file
    End Function

    ''' <summary>Waits until the progress window says done, and closes it with its button.</summary>
    Private Shared Sub ProgressDone()
        ' Done means the bar is at 1000 and the close button is enabled, within 20 s; clicking
        ' that button must hide the window.
        Assert.True(WaitFor(Function() Form.sweepwin.Visible AndAlso Form.sweepwin.ProgressBar.Value = 1000 AndAlso Form.sweepwin.Button1.Enabled, 20), "transfer not done " & LastMessage())
        Ui(Sub() Form.sweepwin.Button1.PerformClick())
        Assert.False(Ui(Function() Form.sweepwin.Visible))
    End Sub

    ''' <summary>The stand-in keeps the block that followed command, and it is the file.</summary>
    Private Shared Function SameBlock(ByVal file As String, ByVal command As String) As Boolean
        Dim b = Instr.GetBlock(command)
        ' False when no block followed the command; otherwise the file and the kept block must
        ' match byte for byte.
        Return b IsNot Nothing AndAlso IO.File.ReadAllBytes(file).SequenceEqual(b)
    End Function

    Private Shared Function SameFile(ByVal a As String, ByVal b As String) As Boolean
        ' The existence check comes first, so a file that is not written yet gives False instead
        ' of an exception while WaitFor polls.
        Return IO.File.Exists(b) AndAlso IO.File.ReadAllBytes(a).SequenceEqual(IO.File.ReadAllBytes(b))
    End Function

    <Fact>
    Public Sub CalibrationTableUploadAndDownload()
        Dim file = NewFile("cal.csv")
        ClickAndPick(Form.btnCalUpload, Form.opf1, file)
        Assert.True(WaitFor(Function() SameBlock(file, "DIAG:CAL:WRITE"), 20))
        ProgressDone()

        Dim back = Fresh("cal-back.csv")
        ClickAndPick(Form.btnCalDownload, Form.sfd1, back)
        ' The download reads the table back with the lower-case query, and the saved file must
        ' equal the one uploaded.
        Assert.True(Received("diag:cal:read?"))
        Assert.True(WaitFor(Function() SameFile(file, back), 20))
    End Sub

    <Fact>
    Public Sub SynthesizerLutUploadAndDownload()
        Dim file = NewFile("lut.csv")
        ClickAndPick(Form.btnSynthlutUpload, Form.opf1, file)
        Assert.True(WaitFor(Function() SameBlock(file, "DIAG:LUT:WRITE"), 20))
        ProgressDone()

        ' The designer builds "Synth LUT download" disabled.
        Dim back = Fresh("lut-back.csv")
        ' The handler is called directly because its button is disabled; the read-back goes
        ' through the flutrd/ command.
        RunAndPick("btnSynthlutDownload_Click", Form.sfd1, back)
        ProgressDone()
        Assert.True(Received("flutrd/"))
        Assert.True(SameFile(file, back))
    End Sub

    <Fact>
    Public Sub AttenuationTableUpload()
        ' The window's constructor hides "Upload Attenuation Table".
        Dim file = NewFile("att.csv")
        RunAndPick("btnAttCal_Click", Form.opf1, file)
        Assert.True(WaitFor(Function() SameBlock(file, "tcas/"), 20))
        ProgressDone()
        ' Cleared after the progress window closes, so the check below only matches polls sent
        ' after the upload.
        Instr.ClearLog()
        Assert.True(Received("STAT:QUES:COND?"), "polling not resumed")
    End Sub

    <Fact>
    Public Sub CancelledUploadsKeepPolling()
        ' Cancelling each of the three upload dialogs must leave polling running.
        ClickAndPick(Form.btnCalUpload, Form.opf1, Nothing)
        ClickAndPick(Form.btnSynthlutUpload, Form.opf1, Nothing)
        RunAndPick("btnAttCal_Click", Form.opf1, Nothing)
        Instr.ClearLog()
        Assert.True(Received("STAT:QUES:COND?"), "polling stopped after a cancelled upload")
    End Sub

    <Fact>
    Public Sub RawScpiSendReadQueryWithPollingOff()
        Instr.SetSetting("FREQ", "3250000000")
        ' With polling off, the two button texts swap, and Send and Read run as separate steps:
        ' FREQ? is sent, then its answer is read.
        Click(Form.btnPolldis)
        Assert.Equal("enable Polling", Ui(Function() Form.brnResumePolling.Text))
        Ui(Sub() Form.tbCommand.Text = "FREQ?")
        Click(Form.btnSend)
        Assert.True(Received("FREQ?"))
        Click(Form.btnRead)
        Assert.True(WaitFor(Function() Form.tbAnswer.Text = "3250000000"), Ui(Function() Form.tbAnswer.Text))
        Ui(Sub() Form.tbCommand.Text = "POW?")
        Click(Form.btnQuery)
        Assert.True(WaitFor(Function() Form.tbAnswer.Text = Instr.GetSetting("POW")))

        ' Resuming swaps the texts back, and the fresh log must show polling again.
        Click(Form.brnResumePolling)
        Assert.Equal("disable Polling", Ui(Function() Form.btnPolldis.Text))
        Instr.ClearLog()
        Assert.True(Received("STAT:QUES:COND?"), "polling not resumed")
    End Sub

    <Fact>
    Public Sub DebugCommandBoxAndSystErrPolling()
        Ui(Sub() Form.TextBox9.Text = "SOUR:SEL 9")
        Click(Form.btnDebugSendCmd)
        Assert.True(Received("SOUR:SEL 9"))
        Assert.True(WaitFor(Function() Messages.Any(Function(m) m.Contains("-222") AndAlso m.Contains("Continue SYST:ERR-polling?"))), "no error message")
        Assert.True(Received("SYST:ERR?"))
    End Sub

    <Fact>
    Public Sub GenericFileSendAndReceive()
        Dim file = NewFile("any.csv")
        Ui(Sub()
               Form.tbFileTransferFile.Text = file
               Form.tbFileTransferCommand.Text = "MEM:FILE:LIST:WRITE ""svc"""
           End Sub)
        Click(Form.btnSendFile)
        Assert.True(WaitFor(Function() LastMessage() = "File sent"), LastMessage())
        Dim back = Fresh("any-back.csv")
        Ui(Sub()
               Form.tbFileTransferFile.Text = back
               Form.tbFileTransferCommand.Text = "MEM:FILE:LIST:READ? ""svc"""
           End Sub)
        Click(Form.btnReceiveFile)
        Assert.True(WaitFor(Function() LastMessage() = "File received"), LastMessage())
        Assert.True(SameFile(file, back))
        Instr.Execute("MEM:FILE:LIST:DEL ""svc""")
    End Sub

    <Fact>
    Public Sub SerialNumbersReadAndUpdateAll()
        ' The unit serial is split over three boxes: 110, 045000011 and 0001.
        Assert.Equal("110", Ui(Function() Form.unitSerialNum_a.Text))
        Assert.Equal("045000011", Ui(Function() Form.unitSerialNum_b.Text))
        Assert.Equal("0001", Ui(Function() Form.unitSerialNum_c.Text))
        Assert.Equal("100-000000001-0001", Ui(Function() Form.ch1serialNum_a.Text & "-" & Form.ch1SerialNum_b.Text & "-" & Form.ch1SerialNum_c.Text))
        Try
            Ui(Sub()
                   Form.unitSerialNum_c.Text = "0077"
                   Form.ch1SerialNum_c.Text = "0042"
               End Sub)
            Click(Form.btnUpdateSerialNum)
            Assert.Equal("Serial numbers updated successfully.", LastMessage())
            ' Each update sends the old and the new serial; the channel one is prefixed with
            ' SNCH0-.
            Assert.True(Received("DIAG:SN 110-045000011-0001,110-045000011-0077"))
            Assert.True(Received("DIAG:SN 110-045000011-0001,SNCH0-100-000000001-0042"))
            Assert.True(WaitFor(Function() Instr.Execute("DIAG:SN?") = "110-045000011-0077" AndAlso Instr.Execute("DIAG:SN? SNCH0") = "100-000000001-0042"))
        Finally
            Instr.SetSetting("DIAG:SN", "x,110-045000011-0001")
            Instr.SetSetting("DIAG:SN", "x,SNCH0-100-000000001-0001")
            Ui(Sub()
                   Form.unitSerialNum_c.Text = "0001"
                   Form.ch1SerialNum_c.Text = "0001"
               End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub AttenuatorAndLineDiagnosticBits()
        Ui(Sub()
               Form.cbEattA.Checked = True
               Form.cbEattC.Checked = True
               Form.cbEattLineB.Checked = True
           End Sub)
        Click(Form.btnEattApply)
        ' A and C give 5 and line B gives 2; with D added below these become 13 and 10, so D adds
        ' 8 to each.
        Assert.True(Received("tae=5/"))
        Click(Form.Button2)
        Assert.True(Received("DIAG:EATT:LINE 2"))
        ' "set immediately" sends each tick at once.
        Ui(Sub()
               Form.cbEattImm.Checked = True
               Form.cbEattD.Checked = True
               Form.cbEattLineD.Checked = True
           End Sub)
        Assert.True(Received("tae=13/"))
        Assert.True(Received("DIAG:EATT:LINE 10"))
        Ui(Sub()
               ' Set immediately is unticked first, so clearing the boxes does not send each
               ' change.
               Form.cbEattImm.Checked = False
               For Each cb In {Form.cbEattA, Form.cbEattC, Form.cbEattD, Form.cbEattLineB, Form.cbEattLineD}
                   cb.Checked = False
               Next
           End Sub)
    End Sub

    <Fact>
    Public Sub DebugReadingsArePolled()
        Assert.True(WaitFor(Function() Form.lblctmp.Text.EndsWith("35.00 °C")), Ui(Function() Form.lblctmp.Text))
        Assert.True(WaitFor(Function() Form.lblTaxVal.Text = "Tax = 0"))
        Assert.True(WaitFor(Function() Form.lblAlcdacVal.Text = "ALCDAC = 2048"))
        Assert.True(WaitFor(Function() Form.pbADCVal.Value = 8192 AndAlso Form.lblADCVal.Text.StartsWith("2.5002")))
        Assert.True(WaitFor(Function() Form.pbBattery.Value = 600000 AndAlso Form.lblBatteryVoltage.Text.StartsWith("7.400")))
    End Sub

    <Fact>
    Public Sub ManualModelAndPowerExtensionOverride()
        Dim serial = Ui(Function() Form.device_list.serial)
        Ui(Sub() Form.cbModelAuto.Checked = False)
        Assert.True(Ui(Function() Form.cbModel6G.Enabled AndAlso Form.tbPEVersion.Enabled))
        Ui(Sub() Form.cbModel6G.Checked = True)
        ' With Auto off, the model of the connected device's serial object follows the boxes at
        ' once: 6G, then 20G with PE version 2, then no PE once its box is unticked.
        Assert.Equal(serial_def.DeviceModel_def.APSIN6010, serial.DeviceModel)
        Ui(Sub()
               Form.cbModel6G.Checked = False
               Form.cb20g.Checked = True
               Form.tbPEVersion.Text = "2"
           End Sub)
        Assert.Equal(serial_def.DeviceModel_def.APSIN20G, serial.DeviceModel)
        Assert.Equal(serial_def.PE_def.PE2, serial.PE)
        Ui(Sub() Form.cbModelPE.Checked = False)
        Assert.Equal(serial_def.PE_def.NO, serial.PE)

        ' Back to auto: the boxes follow the stored model after SYST:ERR:ALL?.
        Instr.ClearLog()
        Ui(Sub()
               Form.cb20g.Checked = False
               Form.tbPEVersion.Text = "0"
               Form.cbModelAuto.Checked = True
           End Sub)
        ' Going back to Auto queries the error list, then runs the device set-up again
        ' (DIAG:CONF?); Settle waits out that set-up before the next test.
        Assert.True(Received("SYST:ERR:ALL?"))
        Assert.True(WaitFor(Function() Not Form.cb20g.Checked AndAlso Not Form.cbModelPE.Checked AndAlso Not Form.cb20g.Enabled))
        Assert.True(Received("DIAG:CONF?"))
        DebugVersionFixture.Settle()
    End Sub

    <Fact>
    Public Sub AlcOnAndOff()
        Click(Form.btnPowAlcDebug)
        Assert.True(Received("POW:ALC ON"))
        Assert.True(WaitFor(Function() Instr.GetSetting("POW:ALC") = "1"))
        Instr.ClearLog()
        Click(Form.btnPowAlcDebug)
        Assert.True(Received("POW:ALC OFF"))
        Assert.True(Received("POW "))
        Assert.True(WaitFor(Function() Instr.GetSetting("POW:ALC") = "0"))
        Assert.Equal(Drawing.Color.OrangeRed, Ui(Function() Form.btnPowAlcDebug.BackColor))
        Instr.SetSetting("POW:ALC", "1")
    End Sub

    <Fact>
    Public Sub AdReadAndDdsWriteMenuItems()
        Ui(Sub() Form.ADReadToolStripMenuItem.PerformClick())
        Assert.True(Received("OUTP:STAT?"))
        ' The reply text is shown with the adread_response prefix.
        Assert.True(WaitFor(Function() LastMessage() = "adread_response " & Instr.GetSetting("OUTP:STAT")), LastMessage())

        Ui(Sub() Form.DDSWriteToolStripMenuItem.PerformClick())
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of dds)().Any(Function(f) f.Visible)))
        ' Button2 closes the DDS window, so no dds form is left open.
        Ui(Sub() Application.OpenForms.OfType(Of dds)().First().Button2.PerformClick())
        Assert.False(Ui(Function() Application.OpenForms.OfType(Of dds)().Any()))
    End Sub

    <Fact>
    Public Sub CommunicationMonitorShowsTheJobQueue()
        Ui(Sub() DebugVersionFixture.ShowPage(Form.debugAPSINComm))
        ' The monitor button must be the control at this point of its group box, so nothing covers
        ' it there.
        Assert.Same(Form.debugAPSINComm, Ui(Function() Form.GroupBox8.GetChildAtPoint(New Drawing.Point(110, 25))))
        Click(Form.debugAPSINComm)
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of commdebug)().Any(Function(f) f.Visible)), "no monitor")
        ' The monitor must list jobs in the queue, shown as QUERY entries; it is then closed and
        ' must be gone.
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of commdebug)().First().TextBox1.Text.Contains(" QUERY <")), "no queue")
        Ui(Sub() Application.OpenForms.OfType(Of commdebug)().First().Close())
        Assert.False(Ui(Function() Application.OpenForms.OfType(Of commdebug)().Any()))
    End Sub
End Class
