Imports System.Reflection
Imports ElbeNo

''' <summary>The jobs of tab MODULATION (pulse and its bit editor, AM, FM, PM, chirp, VOR, ILS, DME)
''' through the real main window against the instrument stand-in.</summary>
Public Class ModulationTests

    ' ------------------------------------------------------------------ what a user does

    ''' <summary>Shows tab MODULATION and the given sub-tab, connected.</summary>
    Private Shared Sub ShowTab(page As TabPage)
        Connect()
        Ui(Sub()
               Form.tabs.SelectedTab = Form.tabs.TabPages.Cast(Of TabPage).First(Function(p) p.Text = "MODULATION")
               Form.tabs_front.SelectedTab = page
           End Sub)
        Instr.ClearLog()
    End Sub

    ''' <summary>Types into a numeric-entry control and presses Enter.</summary>
    Private Shared Sub TypeIn(c As Control, text As String)
        Ui(Sub()
               Dim box = c.Controls("txtValue")
               box.Text = text
               GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(Keys.Enter)})
           End Sub)
    End Sub

    ''' <summary>Clicks a button or radio button, or ticks/unticks a check box.</summary>
    Private Shared Sub Click(c As Control)
        Ui(Sub()
               If TypeOf c Is CheckBox Then
                   CType(c, CheckBox).Checked = Not CType(c, CheckBox).Checked
               ElseIf TypeOf c Is RadioButton Then
                   CType(c, RadioButton).PerformClick()
               Else
                   CType(c, Button).PerformClick()
               End If
           End Sub)
    End Sub

    Private Shared Function Setting(header As String) As String
        Return Instr.GetSetting(header)
    End Function

    Private Shared Function IsOn(b As Button) As Boolean
        Return Ui(Function() b.Text = "ON")
    End Function

    ' ------------------------------------------------------------------ one test per job

    <Fact>
    Public Sub PulseSendsItsSettingsAndSwitchesOnAndOff()
        ShowTab(Form.tbPulm)
        TypeIn(Form.Appulsewidth1, "0.5")
        Assert.True(Received("PULM:INT:WIDT 0.5MS"))
        TypeIn(Form.appwPulmIntPer, "2")
        Assert.True(Received("PULM:INT:PER 2MS"))
        Click(Form.cbPulmPolExt)
        Assert.True(Received("PULM:POL INV"))
        Click(Form.btnmod)
        Assert.True(Received("PULM:STAT ON"))
        Assert.Equal("1", Setting("PULM:STAT"))
        Assert.True(IsOn(Form.btnmod))
        Click(Form.btnmod)
        Assert.True(Received("PULM:STAT OFF"))
        Assert.True(WaitFor(Function() Not IsOn(Form.btnmod)))
        Click(Form.rbPulmExt)
        Assert.True(Received("PULM:SOUR EXT"))
        Click(Form.rbPulmInt)
        Assert.True(WaitFor(Function() Setting("PULM:SOUR") = "INT"))
        Click(Form.cbPulmPolExt)
        Assert.True(WaitFor(Function() Setting("PULM:POL") = "NORM"))
        Assert.Equal("0.0005", Setting("PULM:INT:WIDT"))
        Assert.Equal("0.002", Setting("PULM:INT:PER"))

        ' Bit-train mode loads the pattern and shows the instrument's bit time in the width box.
        Instr.SetSetting("PULM:BITS:TIME", "0.0007")
        Click(Form.rbPSelectNonPer)
        Assert.True(Received("PULM:SOUR BITS"))
        Assert.True(WaitFor(Function() Form.Appulsewidth1.GetVal() = 0.7))
        Instr.SetSetting("PULM:INT:WIDT", "0.0003")
        Click(Form.rbPSelectNorm)
        Assert.True(WaitFor(Function() Form.Appulsewidth1.GetVal() = 0.3))
        Assert.Equal("INT", Setting("PULM:SOUR"))
    End Sub

    <Fact>
    Public Sub PulseBitEditorSendsPatternAndStartBit()
        ShowTab(Form.tbPulm)
        Click(Form.rbPSelectNonPer)
        Ui(Sub() Form.BeginInvoke(Sub() Form.btnPulmEditor.PerformClick()))
        Dim ed As PulmBitEditor = Nothing
        Assert.True(WaitFor(Function()
                                ed = Application.OpenForms.OfType(Of PulmBitEditor)().FirstOrDefault()
                                Return ed IsNot Nothing AndAlso ed.Visible
                            End Function))
        Ui(Sub()
               ed.tbBits.Text = "1011001"
               ed.nudStartBit.Value = 3
               ed.btnOK.PerformClick()
           End Sub)
        Assert.True(Received("PULM:BITS 1011001"))
        Assert.True(Received("PULM:BITS:STAR 3"))
        Assert.Equal("1011001", Setting("PULM:BITS"))
        Assert.True(WaitFor(Function() Not Application.OpenForms.OfType(Of PulmBitEditor)().Any()))
        Click(Form.rbPSelectNorm)
        Assert.True(WaitFor(Function() Setting("PULM:SOUR") = "INT"))
    End Sub

    <Fact>
    Public Sub AmSendsItsSettingsAndSwitchesOnAndOff()
        ShowTab(Form.tbAM)
        TypeIn(Form.apAmIntFreq, "2500")
        Assert.True(Received("AM:INT:FREQ 2500"))
        TypeIn(Form.apAmDept, "40")
        Assert.True(Received("AM:DEPT 40PCT"))
        Click(Form.rbAmIntShapSqu)
        Assert.True(WaitFor(Function() Setting("AM:INT:SHAP") = "SQU"))
        Click(Form.btnAMStat)
        Assert.True(Received("AM:STAT ON"))
        Assert.Equal("1", Setting("AM:STAT"))
        Assert.True(WaitFor(Function() IsOn(Form.btnAMStat)))
        Click(Form.btnAMStat)
        Assert.True(Received("AM:STAT OFF"))
        Assert.True(WaitFor(Function() Not IsOn(Form.btnAMStat)))
        Click(Form.rbAmSourExt)
        Assert.True(WaitFor(Function() Setting("AM:SOUR") = "EXT"))
        TypeIn(Form.apAmSens, "70")
        Assert.True(Received("AM:SENS 0.7"))
        Click(Form.rbAmSourInt)
        Click(Form.rbAmIntShapSine)
        Assert.True(WaitFor(Function() Setting("AM:SOUR") = "INT" AndAlso Setting("AM:INT:SHAP") = "SINE"))
        Assert.Equal("0.4", Setting("AM:DEPT"))
    End Sub
End Class
