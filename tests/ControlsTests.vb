Imports ElbeNo

''' <summary>The numeric-entry controls (stubs/apcontrol) as they sit on the main window.</summary>
Public Class ControlsTests
    <Fact>
    Public Sub TypedValuesReachTheHandlersThatSendThem()
        Connect()
        Instr.ClearLog()
        TypeIn(Form.Appwr1, "-7.5")
        Assert.True(Received("POW -7.5"))
        TypeIn(Form.Apfreq1, "123456789")
        Assert.True(Received("FREQ 123456789"))
        Assert.Equal(123456789.0, Ui(Function() Form.Apfreq1.GetVal()))
        ' A value past the instrument's limit is held at the limit before it is sent.
        Dim max = Ui(Function() Form.Appwr1.MaxVal)
        TypeIn(Form.Appwr1, "99")
        Assert.True(Received("POW " & APConv.ToStr(max)))
    End Sub
End Class
