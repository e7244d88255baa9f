Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports ElbeNo

''' <summary>Frequency, power and list sweeps, the list editor and list memory, sweep RF blanking
''' and the synchronised sweep, through the real main window against the instrument stand-in.</summary>
Public Class SweepTests
    Implements IClassFixture(Of SweepTests.DisconnectAtEnd)

    ''' <summary>
    ''' xUnit creates one DisconnectAtEnd for the whole class and disposes it after the last test,
    ''' so the connection the tests share through ConnectSettled is dropped once, at the end.
    ''' </summary>
    Public Class DisconnectAtEnd
        Implements IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub
    End Class

    ''' <summary>
    ''' This folder under the temp path holds the CSV files. Each test names its file with a new
    ''' GUID, so runs don't overwrite each other's files.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "SweepTests")

    ' ------------------------------------------------------------------ what a user does

    ''' <summary>Connects to the stand-in and waits until the settings read after connecting
    ''' have been applied (a few poll rounds), so they do not undo what the test sets.</summary>
    Private Shared Sub ConnectSettled()
        ' The shared connection is reused only while it is open to Instr's port. After a test
        ' connected to another server the port differs, so a new connection is made.
        If Ui(Function() Form.apc.connected() AndAlso Form.tbPort.Text = Instr.Port.ToString()) Then Return
        Disconnect()
        Instr.ClearLog()
        Connect()
        ' The log was cleared just before Connect, so polls from an earlier connection can't count
        ' toward the three.
        Assert.True(WaitFor(Function() Instr.Log.Count(Function(l) l = "STAT:QUES:COND?") >= 3, 20))
    End Sub

    ''' <summary>Closes the list editor if it is open, also after a failure. The tests share one
    ''' connection (connecting again and again only slows them); the last one disconnects.</summary>
    Private Shared Sub Finish()
        ' Editor() is the single ListEdit instance, so Visible tells whether it is open. Closing
        ' it here keeps the next test from starting with the editor on screen.
        Ui(Sub()
               If Editor().Visible Then Editor().Close()
           End Sub)
    End Sub

    Private Shared Sub ShowTab(page As TabPage)
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tbsweep
               Form.sweepTabGroup.SelectedTab = page
           End Sub)
    End Sub

    ''' <summary>Calls a control's protected On... method, as the framework does for a user action.</summary>
    Private Shared Sub Raise(c As Control, onMethod As String, Optional e As EventArgs = Nothing)
        ' The parameter type comes from the event args actually passed, or EventArgs.Empty when
        ' none are, so the lookup finds the overload for that type. NonPublic is needed because
        ' the On... methods are protected.
        c.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {If(e, EventArgs.Empty).GetType()}, Nothing).
            Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Sets a number box as typed and leaves it.</summary>
    Private Shared Sub Enter(n As NumericUpDown, value As Decimal)
        ' Setting Value raises ValueChanged, and raising Leave afterwards also runs what the form
        ' does when a user leaves the box after typing.
        n.Value = value
        Raise(n, "OnLeave")
    End Sub

    ''' <summary>Answers the open/save file dialog that the action opens with the given file.</summary>
    Private Shared Sub PickFile(dlg As FileDialog, file As String, action As Action)
        ' The action opens the dialog modally, so it is posted with BeginInvoke. This lets this
        ' thread go on to find and answer the dialog while the UI thread is inside it.
        Ui(Sub() Form.BeginInvoke(action))
        Dim fields = GetType(FileDialog)
        ' The dialog's window, name box and open/save button are private FileDialog fields reached
        ' by reflection. The wait for the window to show comes before the name is typed and the
        ' button clicked. The wait for it to hide means the action has the file before the test
        ' checks the result.
        Dim shown = fields.GetField("form", BindingFlags.Instance Or BindingFlags.NonPublic)
        Assert.True(WaitFor(Function() CType(shown.GetValue(dlg), Form).Visible), "no file dialog")
        Ui(Sub()
               CType(fields.GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dlg), ComboBox).Text = file
               CType(fields.GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dlg), Button).PerformClick()
           End Sub)
        Assert.True(WaitFor(Function() Not CType(shown.GetValue(dlg), Form).Visible))
    End Sub

    ''' <summary>Puts a list into the stand-in's RAM over a connection of its own (test setup only).</summary>
    Private Shared Sub PutRamList(srv As Instrument.InstrumentServer, list As String)
        Dim data = Encoding.UTF8.GetBytes(list)
        ' The data goes as a definite-length block: "#", then the number of digits in the byte
        ' count, then the count itself. For "1000000000;-5;0.01;0.002" plus its line feed, 25
        ' bytes, the header is "#225".
        Dim msg = Encoding.ASCII.GetBytes("MEM:FILE:LIST:WRITE" & vbLf & "#" & data.Length.ToString().Length & data.Length)
        Using c As New TcpClient("127.0.0.1", srv.Port), s = c.GetStream()
            s.Write(msg, 0, msg.Length)
            s.Write(data, 0, data.Length)
            s.Write({10}, 0, 1)
            ' A line feed ended the block's command, and "*OPC?" with its line feed is 6 bytes.
            ' Reading one byte of the reply blocks until the server has handled the write, so the
            ' list is in RAM before the connection closes.
            s.Write(Encoding.ASCII.GetBytes("*OPC?" & vbLf), 0, 6)
            s.ReadByte()
        End Using
    End Sub

    ''' <summary>The lines of the stand-in's RAM list of a channel.</summary>
    Private Shared Function RamList(srv As Instrument.InstrumentServer, Optional channel As Integer = 0) As String()
        Dim r = srv.Execute("MEM" & If(channel = 0, "", channel.ToString()) & ":FILE:LIST:READ?")
        ' The reply is also a definite-length block. r(1) is the digit count, so the data begins
        ' at 2 plus that count, which is index 4 for "#225...". Lines are split on CR or LF with
        ' empty entries dropped, so no data gives an empty array.
        Return r.Substring(2 + CInt(r(1).ToString())).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Shared Function Grid(ed As APSINListEditor) As String
        ' Rows are joined with "|" and cells with ";", leaving out the grid's uncommitted new row,
        ' so the result compares directly with the row strings the tests build.
        Return Ui(Function() String.Join("|", ed.dgvListEdit.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
                      Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Select(Function(x) CStr(x.Value))))))
    End Function

    ''' <summary>Waits until the editor's catalogue shows the names and its walk through the
    ''' stand-in's catalogue (FIRST, then NEXT until a name repeats) has ended.</summary>
    Private Shared Sub CatalogueRead(ParamArray items() As String)
        Assert.True(WaitFor(Function()
                                Dim l = Instr.Log
                                ' The newest MEM:FILE:LIST? query must be a NEXT and must not be
                                ' the last log entry. The names in the box must also match the
                                ' expected ones in order. On failure the message lists what the
                                ' box shows.
                                Dim i = Array.FindLastIndex(l, Function(x) x.StartsWith("MEM:FILE:LIST?"))
                                Return i >= 0 AndAlso i < l.Length - 1 AndAlso l(i).EndsWith("NEXT") AndAlso
                                       Editor().lbMemList.Items.Cast(Of Object).Select(Function(o) o.ToString()).SequenceEqual(items)
                            End Function), String.Join(", ", Ui(Function() Editor().lbMemList.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray())))
    End Sub

    ''' <summary>A two-channel stand-in of its own, connected by typed address and port.</summary>
    Private Shared Function ConnectTwoChannels() As Instrument.InstrumentServer
        ' This is a separate two-channel server. The shared connection is dropped first so the
        ' form connects to this server's port, which ConnectSettled later sees as different.
        Dim srv As New Instrument.InstrumentServer(0, 2) With {.SweepTimeScale = 0.01}
        srv.Start()
        Disconnect()
        ConnectByAddress(srv.Port.ToString())
        Assert.True(WaitFor(Function() Form.apc.connected() AndAlso srv.Log.Count(Function(l) l = "STAT:QUES:COND?") >= 3, 20))
        ShowTab(Form.tbSyncSweep)
        Return srv
    End Function

    Private Shared Function OpenSyncSweepSettings() As SyncSweep
        Ui(Sub() Form.btnSyncSweepSettings.PerformClick())
        Dim dlg As SyncSweep = Nothing
        Assert.True(WaitFor(Function()
                                ' The dialog is looked for among the open forms until the button's
                                ' handler has shown it.
                                dlg = Application.OpenForms.OfType(Of SyncSweep).FirstOrDefault(Function(f) f.Visible)
                                Return dlg IsNot Nothing
                            End Function))
        Return dlg
    End Function

    Private Shared Function Editor() As APSINListEditor
        Return CType(Field("ListEdit"), APSINListEditor)
    End Function

    ' ------------------------------------------------------------------ one test per job

    <Fact>
    Public Sub FrequencySweepSendsItsSettingsRunsAndEndsWhenTheStandInReportsTheEnd()
        ' Each job test connects through ConnectSettled and calls Finish in Finally, so the editor
        ' is closed even when an assertion fails.
        ConnectSettled()
        Try
            ShowTab(Form.tbfsweep)
            Instr.ClearLog()
            Ui(Sub()
                   TypeIn(Form.apfstartfreq, "150000000")
                   TypeIn(Form.apfstopfreq, "1500000000")
                   Enter(Form.FrSwPo, 21)
                   Enter(Form.FrSwDwTi, 3)
                   Enter(Form.FrSwOffT, 1)
                   Enter(Form.FrSwRep, 2)
                   Form.FrSwRand.Checked = True
                   Form.cbSweDelAuto_tbFreq.Checked = True
                   Form.rblog.Checked = True
                   Form.rbAlcOn_SweFreq.Checked = True
               End Sub)
            ' Ticking ALC on sends POW:ALC:HOLD:AUTO 1, and the wait lets it arrive before Hold is
            ' chosen.
            Assert.True(WaitFor(Function() Instr.GetSetting("POW:ALC:HOLD:AUTO") = "1"))
            Ui(Sub() Form.rbAlcHold_SweFreq.Checked = True)
            Assert.True(WaitFor(Function() Instr.GetSetting("POW:ALC:HOLD") = "1"))
            Assert.Equal(150000000.0, CDbl(Instr.GetSetting("FREQ:STAR")))
            Assert.Equal(1500000000.0, CDbl(Instr.GetSetting("FREQ:STOP")))
            ' Dwell and off-time go out divided by 1000, so 3 becomes 0.003 and 1 becomes 0.001.
            ' Random order is sent as RAND, auto delay as 1, log spacing as LOG and ALC hold as 1.
            Assert.Equal({"21", "0.003", "0.001", "2", "RAND", "1", "LOG", "1"},
                         {"SWE:POIN", "SWE:DWEL", "SWE:DEL", "SWE:COUN", "SWE:DIR", "SWE:DEL:AUTO", "SWE:SPAC", "POW:ALC:HOLD"}.Select(Function(h) Instr.GetSetting(h)))
            ' With auto delay ticked, the off-time box is read-only.
            Assert.True(Ui(Function() Form.FrSwOffT.ReadOnly))
            ' Clicking Infinite sends INF as the count. Clicking again sends the repeat box's
            ' value, 2, back.
            Ui(Sub() Raise(Form.FrSwInf, "OnClick"))
            Assert.True(WaitFor(Function() Instr.GetSetting("SWE:COUN") = "INF"))
            Ui(Sub() Raise(Form.FrSwInf, "OnClick"))
            Assert.True(WaitFor(Function() Instr.GetSetting("SWE:COUN") = "2"))

            ' What the stand-in holds is shown; a finite run ends when STAT:OPER reports the end.
            Instr.SetSetting("FREQ:STAR", "250000000")
            ' A value changed in the instrument reaches the start box through polling.
            Assert.True(WaitFor(Function() Form.apfstartfreq.GetVal() = 250000000.0))
            Instr.ClearLog()
            Ui(Sub() Form.btnsweep.PerformClick())
            Assert.True(Received("INIT"))
            ' Before INIT the form sets the transition filters and reads STAT:OPER:EVEN?, which
            ' clears the event register, so an event left from an earlier run is gone before this
            ' one starts. It then stops continuous mode and aborts.
            Assert.Equal({"STAT:OPER:PTR 0", "STAT:OPER:NTR 8", "STAT:OPER:EVEN?", "INIT:CONT OFF", "ABOR", "FREQ:MODE SWE", "INIT"},
                         Instr.Log.Where(Function(l) l.StartsWith("STAT:OPER:") OrElse l.StartsWith("INIT") OrElse l = "ABOR" OrElse l.StartsWith("FREQ:MODE ")).Take(7))
            ' At the end the form returns to FREQ:MODE FIX, turns continuous mode back on and
            ' shows OFF.
            Assert.True(Received("FREQ:MODE FIX"))
            Assert.True(WaitFor(Function() Form.btnsweep.Text = "OFF"))
            Assert.Equal("FIX", Instr.GetSetting("FREQ:MODE"))
            Assert.True(Received("INIT:CONT ON"))

            ' These settings go back to unticked, linear and one repeat, because the instrument's
            ' state carries over into the next test on the shared connection.
            Ui(Sub()
                   Form.FrSwRand.Checked = False
                   Form.cbSweDelAuto_tbFreq.Checked = False
                   Form.rblinear.Checked = True
                   Enter(Form.FrSwRep, 1)
               End Sub)
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub PowerSweepSendsItsSettingsRunsAndEndsWithoutAnError()
        ConnectSettled()
        Try
            ShowTab(Form.tbpsweep)
            Ui(Sub()
                   TypeIn(Form.apPowStar, "-12")
                   TypeIn(Form.apPowStop, "-2")
               End Sub)
            Assert.True(WaitFor(Function() Instr.GetSetting("POW:STOP") = "-2"))
            ' This is the message count before the run. The same count afterwards means the sweep
            ' added none.
            Dim before = Messages.Count
            Instr.ClearLog()
            Ui(Sub()
                   ' Value is set without Leave, yet SWE:POIN 5 goes out, because starting the
                   ' sweep sends the current points and power limits.
                   Form.PwSwPo.Value = 5
                   Form.btnpsweep.PerformClick()
               End Sub)
            Assert.True(Received("POW:MODE SWE"))
            Assert.Contains("SWE:POIN 5", Instr.Log)
            Assert.Contains("POW:STAR -12", Instr.Log)
            Assert.Contains("POW:STOP -2", Instr.Log)
            Assert.True(Received("*OPC?"))                      ' the busy window waits for the instrument
            Assert.True(Received("POW:MODE FIX"))
            Assert.True(WaitFor(Function() Form.btnpsweep.Text = "OFF"))
            Assert.Equal(before, Messages.Count)
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub ListSweepRunsTheRamListAndStopsOnTheButtonOrWhenItsRepeatsChange()
        ConnectSettled()
        Try
            ' A two-point list goes into RAM so the list sweep has something to run.
            PutRamList(Instr, "1000000000;-5;100;0" & vbLf & "2000000000;-6;100;0" & vbLf)
            ShowTab(Form.tblsweep)
            Instr.ClearLog()
            Ui(Sub()
                   Enter(Form.tbLSweepRep, 3)
                   Form.rbLsweepDown.Checked = True
               End Sub)
            ' Leaving the repeats box sends LIST:COUN at once, before the sweep starts.
            Assert.True(WaitFor(Function() Instr.GetSetting("LIST:COUN") = "3"))
            Ui(Sub() Form.btnLsweep.PerformClick())
            Assert.True(Received("INIT"))
            ' From the first LIST:DIR on, the next five commands must come in this order, with
            ' list mode for frequency and power sent as one line.
            Assert.Equal({"LIST:DIR DOWN", "LIST:COUN 3", "INIT:CONT OFF", "ABOR", "FREQ:MODE LIST;:POW:MODE LIST"},
                         Instr.Log.SkipWhile(Function(l) Not l.StartsWith("LIST:DIR")).Take(5))
            Assert.True(WaitFor(Function() Form.btnLsweep.Text = "ON"))
            ' 40000 is above Short.MaxValue (32767), so this checks that StrToUI16 covers the full
            ' unsigned 16-bit range.
            Assert.Equal(CUShort(40000), APConv.StrToUI16("40000"))
            ' A running list stops when the user presses the button, changes the repeats or ticks Infinite.
            Instr.ClearLog()
            Ui(Sub() Form.btnLsweep.PerformClick())
            Assert.True(Received("FREQ:MODE FIX;:POW:MODE FIX"))
            Assert.Equal("OFF", Ui(Function() Form.btnLsweep.Text))
            Ui(Sub() Form.btnLsweep.PerformClick())
            Assert.True(WaitFor(Function() Form.btnLsweep.Text = "ON"))
            Instr.ClearLog()
            ' Setting the repeats directly, without Leave, is enough to stop the run.
            Ui(Sub() Form.tbLSweepRep.Value = 4)
            Assert.True(Received("FREQ:MODE FIX;:POW:MODE FIX"))
            Assert.Equal("OFF", Ui(Function() Form.btnLsweep.Text))
            Ui(Sub() Form.btnLsweep.PerformClick())
            Assert.True(WaitFor(Function() Form.btnLsweep.Text = "ON"))
            Instr.ClearLog()
            Ui(Sub() Raise(Form.cbLSweepRepInf, "OnClick"))
            Assert.True(Received("FREQ:MODE FIX;:POW:MODE FIX"))
            Assert.True(Received("LIST:COUN INF"))
            ' Infinite also sends LIST:COUN INF and makes the repeats box read-only.
            Assert.True(Ui(Function() Form.tbLSweepRep.ReadOnly))
            ' Infinite off, upward direction and one repeat are put back for later tests. The wait
            ' also checks that the repeats box is writable again.
            Ui(Sub()
                   Raise(Form.cbLSweepRepInf, "OnClick")
                   Form.rbLsweepUp.Checked = True
                   Enter(Form.tbLSweepRep, 1)
               End Sub)
            Assert.True(WaitFor(Function() Instr.GetSetting("LIST:COUN") = "1" AndAlso Not Form.tbLSweepRep.ReadOnly))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub ListEditorSendsTheGridToRamAndGetsTheSameListBackAndSavesAndOpensCsv()
        ConnectSettled()
        Try
            ShowTab(Form.tblsweep)
            Dim ed = Editor()
            Ui(Sub() Form.btnListEditor.PerformClick())
            Assert.True(WaitFor(Function() ed.Visible))
            ' These rows use the same "|" and ";" layout as Grid, so lists that were sent, read
            ' back and reopened all compare with this one string.
            Dim rows = "1000000000;-5;0.01;0.002|2500000000;-3.5;0.02;0.001|3000000;0;0.005;0.005"
            Instr.ClearLog()
            Ui(Sub()
                   For Each r In rows.Split("|"c)
                       ed.dgvListEdit.Rows.Add(r.Split(";"c))
                   Next
                   ed.btnListSend.PerformClick()
               End Sub)
            Assert.True(WaitFor(Function() ed.tbListRAM.Text = "3 points"))
            Assert.Contains("#block", String.Join(vbLf, Instr.Log))
            ' RAM holds the rows exactly as typed, fractions and negatives included.
            Assert.Equal(rows.Split("|"c), RamList(Instr))
            Assert.False(Ui(Function() Form.sweepwin.Visible))

            Ui(Sub()
                   ed.dgvListEdit.Rows.Clear()
                   ed.btnListRecv.PerformClick()
               End Sub)
            ' Receiving from RAM fills the emptied grid with the same three rows.
            Assert.True(WaitFor(Function() Grid(ed) = rows))
            Assert.True(Received("MEM:FILE:LIST:READ?"))

            Directory.CreateDirectory(Folder)
            Dim csv = Path.Combine(Folder, Guid.NewGuid().ToString() & ".csv")
            ' With the colon option ticked, the saved CSV uses ":" between values.
            Ui(Sub() ed.rbColon.Checked = True)
            PickFile(Form.sfd1, csv, Sub() ed.btnListSave.PerformClick())
            Assert.Equal(rows.Replace(";", ":").Split("|"c), File.ReadAllLines(csv))
            Ui(Sub()
                   ed.rbSemicolon.Checked = True
                   ed.dgvListEdit.Rows.Clear()
               End Sub)
            ' Opening the colon file with semicolon ticked still fills the grid with the same
            ' rows.
            PickFile(Form.opftable, csv, Sub() ed.btnListOpen.PerformClick())
            Assert.True(WaitFor(Function() Grid(ed) = rows))
            Ui(Sub() ed.btnOkClose.PerformClick())
            Assert.False(Ui(Function() ed.Visible))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub ListMemoryStoresLoadsGetsAndDeletesNamedLists()
        ConnectSettled()
        Try
            ' All stored lists are deleted first, so the catalogue shows only the "empty" entry
            ' and list numbers start at 1.
            Instr.Execute("MEM:FILE:LIST:DEL ALL")
            PutRamList(Instr, "1000000000;-5;0.01;0.002" & vbLf)
            ShowTab(Form.tblsweep)
            Dim ed = Editor()
            Ui(Sub() Form.btnListEditor.PerformClick())
            Assert.True(WaitFor(Function() ed.Visible AndAlso ed.lbMemList.Items.Count = 1 AndAlso ed.tbListRAM.Text = "1 points"))
            Assert.Equal("empty", Ui(Function() ed.lbMemList.Items(0).ToString()))

            ' RAM to a new stored list, and the editor's grid to a second one.
            Ui(Sub()
                   ' With nothing selected, STOR sends the typed name.
                   ed.lbMemList.SelectedIndex = -1
                   ed.txtFileName.Text = "alpha"
                   ed.btnListStor.PerformClick()
               End Sub)
            Assert.True(Received("MEM:FILE:LIST:STOR ""alpha"""))
            CatalogueRead("List 1 - ""alpha""")
            Ui(Sub()
                   ed.dgvListEdit.Rows.Add("2000000000", "-7", "0.02", "0.003")
                   ed.dgvListEdit.Rows.Add("2100000000", "-8", "0.02", "0.003")
                   ed.lbMemList.SelectedIndex = -1
                   ed.txtFileName.Text = "beta"
                   ' This button stores the grid rather than RAM under the typed name, which
                   ' becomes list 2.
                   ed.btnListStorFile.PerformClick()
               End Sub)
            CatalogueRead("List 1 - ""alpha""", "List 2 - ""beta""")

            ' A stored list back into the grid, and into RAM.
            Ui(Sub()
                   ed.dgvListEdit.Rows.Clear()
                   ed.lbMemList.SelectedIndex = 0
                   ' Load from file puts the selected stored list into the grid. Load, below, puts
                   ' it into RAM, replacing the one point there with two.
                   ed.btnListLoadFile.PerformClick()
               End Sub)
            Assert.True(WaitFor(Function() Grid(ed) = "1000000000;-5;0.01;0.002"))
            Ui(Sub()
                   ed.lbMemList.SelectedIndex = 1
                   ed.btnListLoad.PerformClick()
               End Sub)
            Assert.True(WaitFor(Function() ed.tbListRAM.Text = "2 points"))
            Assert.Equal({"2000000000;-7;0.02;0.003", "2100000000;-8;0.02;0.003"}, RamList(Instr))

            Ui(Sub()
                   ed.lbMemList.SelectedIndex = 0
                   ed.btnListDel.PerformClick()
               End Sub)
            Assert.True(Received("MEM:FILE:LIST:DEL ""alpha"""))
            ' Once alpha is deleted, beta is the first name the catalogue returns.
            Assert.Equal("""beta""", Instr.Execute("MEM:FILE:LIST? FIRST"))
            Ui(Sub() ed.BtnListDelAll.PerformClick())
            ' Deleting all brings the box back to its single "empty" entry.
            Assert.True(WaitFor(Function() ed.lbMemList.Items.Count = 1 AndAlso ed.lbMemList.Items(0).ToString() = "empty"))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub SendListFileToRamConvertsTheFileAndSendsIt()
        ConnectSettled()
        Try
            ShowTab(Form.tblsweep)
            Directory.CreateDirectory(Folder)
            Dim csv = Path.Combine(Folder, Guid.NewGuid().ToString() & ".csv")
            ' The file uses commas and exponents, while RAM receives semicolons and whole-number
            ' frequencies, so "1e9" arrives as "1000000000".
            File.WriteAllLines(csv, {"1e9,-5,0.01,0.002", "2e9,-6,0.01,0.002"})
            Instr.ClearLog()
            PickFile(Form.opftable, csv, Sub() Form.btnLsweepSend.PerformClick())
            Assert.True(Received("SOUR:LIST:CURR:POIN?"))
            Assert.Equal({"1000000000;-5;0.01;0.002", "2000000000;-6;0.01;0.002"}, RamList(Instr))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub SweepBlankingBoxesSendAndFollowTheStandIn()
        ConnectSettled()
        Try
            ShowTab(Form.tbfsweep)
            Instr.ClearLog()
            Ui(Sub() Form.FreqSweepBlanCb.Checked = True)
            ' The polled flag ticks the other two boxes, and each of them sends it again.
            Assert.True(WaitFor(Function() Form.PowSweepBlanCb.Checked AndAlso Form.ListSweepBlanCb.Checked AndAlso
                                           Instr.Log.Count(Function(l) l = "SWE:BLAN 1") >= 3 AndAlso Instr.GetSetting("SWE:BLAN") = "1"))
            ' Clearing the flag in the instrument unticks all three boxes through polling.
            Instr.SetSetting("SWE:BLAN", "0")
            Assert.True(WaitFor(Function() Not Form.FreqSweepBlanCb.Checked AndAlso Not Form.PowSweepBlanCb.Checked AndAlso Not Form.ListSweepBlanCb.Checked))
            ShowTab(Form.tblsweep)
            ' Ticking the box on the list tab works the same way and ticks the other two boxes.
            Ui(Sub() Form.ListSweepBlanCb.Checked = True)
            Assert.True(WaitFor(Function() Instr.GetSetting("SWE:BLAN") = "1" AndAlso Form.FreqSweepBlanCb.Checked AndAlso Form.PowSweepBlanCb.Checked))
            Ui(Sub() Form.ListSweepBlanCb.Checked = False)
            Assert.True(WaitFor(Function() Instr.GetSetting("SWE:BLAN") = "0" AndAlso Not Form.FreqSweepBlanCb.Checked))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub SyncSweepSettingsComeFromTheInstrumentAndEachChannelHasItsListEditor()
        Dim srv = ConnectTwoChannels()
        Try
            ' Values are set on different channels, so each dialog field is shown to read its own
            ' channel, as the SOUR2 query confirms.
            srv.SetSetting("FREQ:STAR", "300000000", 2)
            srv.SetSetting("SWE:POIN", "13", 1)
            srv.SetSetting("SWE:BLAN:INV", "THIS", 1)
            Dim dlg = OpenSyncSweepSettings()
            Assert.True(srv.Log.Contains("SOUR2:FREQ:STAR?"))
            Assert.Equal(300000000.0, Ui(Function() dlg.Apc_small3.GetVal()))
            Assert.Equal("13", Ui(Function() dlg.TextBox1.Text))
            Assert.True(Ui(Function() dlg.RadioButton2.Checked))

            ' The list editor of channel 2 (on the dialog's list tab) writes that channel's RAM list.
            Ui(Sub()
                   ' Tab 2 is the list tab. Button1 opens the channel's editor modally, so the
                   ' click is posted with BeginInvoke and this thread goes on to wait for the
                   ' editor.
                   dlg.TabControl1.SelectedIndex = 2
                   Form.BeginInvoke(New Action(Sub() dlg.Button1.PerformClick()))
               End Sub)
            ' Index 1 is channel 2's editor, which writes to MEM2 while channel 1's RAM stays
            ' empty.
            Dim ed = dlg.ApsinListEditor(1)
            Assert.True(WaitFor(Function() ed.Visible))
            Ui(Sub()
                   ed.dgvListEdit.Rows.Add("1500000000", "-4", "0.01", "0.001")
                   ed.btnListSend.PerformClick()
               End Sub)
            Assert.True(WaitFor(Function() ed.tbListRAM.Text = "1 points"))
            Assert.True(srv.Log.Contains("MEM2:FILE:LIST:WRITE"))
            Assert.Equal({"1500000000;-4;0.01;0.001"}, RamList(srv, 2))
            Assert.Empty(RamList(srv, 1))
            Ui(Sub() ed.btnOkClose.PerformClick())
            Assert.True(WaitFor(Function() Not ed.Visible AndAlso Not ed.Modal))
            ' The modal loop has ended: the dialog and the main window take input again.
            Assert.True(WaitFor(Function() Form.Enabled AndAlso dlg.Enabled))

            ' Ticking CheckBox2 selects channel 2, Channels(1), for the sweep, and TextBox1 sets
            ' the points. With the list tab still selected the mode comes out as LIST. btnsweep
            ' stores this and closes the dialog.
            Ui(Sub()
                   dlg.CheckBox2.Checked = True
                   dlg.TextBox1.Text = "9"
                   dlg.btnsweep.PerformClick()
               End Sub)
            Assert.False(Ui(Function() dlg.Visible))
            Dim data = CType(Field("mySyncSweepData"), SyncSweepDataClass)
            Assert.True(data.Channels(1).SWEEP_CHANNEL)
            Assert.Equal(9, data.Points)
            Assert.Equal(SWEEP_MODE.LIST, data.SweepMode)
            ' RfBlanking follows the SWE:BLAN:INV value set on channel 1 before the dialog opened.
            Assert.Equal(RF_BLANKING.INDIVIDUAL, data.RfBlanking)
        Finally
            CloseSyncSweep(srv)
        End Try
    End Sub

    <Fact>
    Public Sub SyncSweepStartsTheSelectedChannelsAndStopsThem()
        Dim srv = ConnectTwoChannels()
        Try
            srv.SetSetting("POW:STAR", "-20", 2)
            Dim dlg = OpenSyncSweepSettings()
            Ui(Sub()
                   dlg.CheckBox1.Checked = True
                   dlg.CheckBox2.Checked = True
                   ' Tab index 1 picks the power sweep, so both channels end in POW:MODE SWE
                   ' below.
                   dlg.TabControl1.SelectedIndex = 1
                   dlg.btnsweep.PerformClick()
               End Sub)
            srv.ClearLog()
            Ui(Sub() Form.btnStartSyncSweep.PerformClick())
            Assert.True(WaitFor(Function() Form.btnStartSyncSweep.Text = "ON" AndAlso Form.btnStartSyncSweep.Enabled))
            Dim log = srv.Log
            ' Among the commands without "?", plus INIT:CONT?, the first four show the start
            ' reading continuous mode, turning it off, aborting and switching channel 1's output
            ' on.
            Assert.Equal({"INIT:CONT?", "INIT:CONT OFF", "ABOR", "OUTP1 ON"}, log.Where(Function(l) Not l.Contains("?") OrElse l = "INIT:CONT?").Take(4))
            ' The start power set on channel 2 before the dialog opened is sent back to that
            ' channel when the sweep starts.
            Assert.Contains("SOUR2:POW:STAR -20", log)
            Assert.Contains("INIT", log)
            Assert.Equal({"SWE", "SWE"}, {srv.GetSetting("POW:MODE", 1), srv.GetSetting("POW:MODE", 2)})
            Assert.Equal("1", srv.GetSetting("OUTP:STAT", 2))

            Ui(Sub() Form.btnStartSyncSweep.PerformClick())
            Assert.True(WaitFor(Function() Form.btnStartSyncSweep.Text = "OFF" AndAlso Form.btnStartSyncSweep.Enabled))
            Assert.Equal({"FIX", "FIX"}, {srv.GetSetting("POW:MODE", 1), srv.GetSetting("POW:MODE", 2)})
            ' Stopping puts both channels back to FIX and turns continuous mode back on.
            Assert.Equal("1", srv.GetSetting("INIT:CONT"))
        Finally
            CloseSyncSweep(srv)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the dialog and any list editor still shown modally, also after a failed assertion,
    ''' then disconnects and stops the server, so the next ConnectSettled connects to Instr again.
    ''' </summary>
    Private Shared Sub CloseSyncSweep(srv As Instrument.InstrumentServer)
        Ui(Sub()
               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is SyncSweep OrElse (TypeOf x Is APSINListEditor AndAlso x.Modal)).ToList()
                   f.Close()
               Next
           End Sub)
        Disconnect()
        srv.Stop()
    End Sub
End Class
