''' <summary>Start, scan, connect and disconnect through the real main window, APSINcomm, allCom,
''' the link-library replacement and the instrument stand-in.</summary>
Public Class ConnectionTests
    <Fact>
    Public Sub MainWindowOpensWithItsTabs()
        Assert.True(Ui(Function() Form.Visible))
        Dim tabNames = Ui(Function() Form.tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToList())
        For Each name In {"CONTROL", "CW", "SWEEP", "MODULATION", "REFERENCE", "TRIGGER", "LF OUT"}
            Assert.Contains(name, tabNames)
        Next
        Assert.StartsWith("Scan", Ui(Function() Form.btnfind.Text.Replace("&", "")))
    End Sub

    <Fact>
    Public Sub ScanListsTheStandInAndConnectByAddressPolls()
        Disconnect()
        Ui(Sub() Form.btnfind.PerformClick())
        Assert.True(WaitFor(Function() Form.lv1.Items.Count > 0))
        Assert.Equal("110-045000011-0001", Ui(Function() Form.lv1.Items(0).SubItems(2).Text))

        Instr.SetSetting("FREQ", "2.5e9")
        Connect()
        Assert.True(Received("*IDN?"))
        Assert.True(Received("DIAG:CONF?"))
        Assert.True(WaitFor(Function() Math.Abs(Form.Apfreq1.GetVal() - 2500000000.0) < 1))
        Disconnect()
        Assert.False(Ui(Function() Form.apc.connected()))
    End Sub
End Class
