''' <summary>Start, scan, connect and disconnect through the real main window, APSINcomm, allCom,
''' the link-library replacement and the instrument stand-in.</summary>
Public Class ConnectionTests
    <Fact>
    Public Sub MainWindowOpensWithItsTabs()
        ' Form is the one main window shared by all tests, so this checks a window that is already
        ' open and visible.
        Assert.True(Ui(Function() Form.Visible))
        Dim tabNames = Ui(Function() Form.tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToList())
        ' Contains is used rather than comparing the whole list, so tabs that appear after
        ' connecting do not fail this test.
        For Each name In {"CONTROL", "CW", "SWEEP", "MODULATION", "REFERENCE", "TRIGGER", "LF OUT"}
            Assert.Contains(name, tabNames)
        Next
        ' The ampersand marks the mnemonic key in the caption, so it is removed before the text is
        ' compared.
        Assert.StartsWith("Scan", Ui(Function() Form.btnfind.Text.Replace("&", "")))
    End Sub

    ''' <summary>The program started as a user starts it; File > Exit clicked with xdotool.</summary>
    <Fact>
    Public Sub FileExitEndsTheProgram()
        Dim psi = ProgramStartInfo()
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        Dim win As String = Nothing
        Using p = StartProgram(psi, win)
            ' The positions are pixels relative to the window. The first click opens the File
            ' menu, and the second, half a second later, clicks Exit in it.
            Xdo("mousemove --window " & win & " 30 12 click 1")
            Threading.Thread.Sleep(500)
            Xdo("mousemove --window " & win & " 61 138 click 1")
            ' Both streams are read asynchronously before waiting for exit, so a full pipe buffer
            ' cannot stall the program and make WaitForExit time out.
            Dim output = p.StandardOutput.ReadToEndAsync()
            Dim errors = p.StandardError.ReadToEndAsync()
            Assert.True(p.WaitForExit(20000), "the program is still running")
            Assert.DoesNotContain("Exception", output.Result & errors.Result)
        End Using
    End Sub

    <Fact>
    Public Sub ScanListsTheStandInAndConnectByAddressPolls()
        ' Starts with no connection, so the scan runs from a fresh state.
        Disconnect()
        Ui(Sub() Form.btnfind.PerformClick())
        Assert.True(WaitFor(Function() Form.lv1.Items.Count > 0))
        Assert.Equal("110-045000011-0001", Ui(Function() Form.lv1.Items(0).SubItems(2).Text))

        ' Set before connecting, so the 2.5 GHz checked below must have been read back from the
        ' instrument.
        Instr.SetSetting("FREQ", "2.5e9")
        Connect()
        Assert.True(Received("*IDN?"))
        Assert.True(Received("DIAG:CONF?"))
        Assert.True(WaitFor(Function() Math.Abs(Form.Apfreq1.GetVal() - 2500000000.0) < 1))
        Disconnect()
        Assert.False(Ui(Function() Form.apc.connected()))
    End Sub
End Class
