Imports System.Reflection
Imports ElbeNo

''' <summary>The numeric-entry controls (stubs/apcontrol) as they sit on the main window.</summary>
Public Class ControlsTests
    Private Shared Sub Type(ByVal ctl As Control, ByVal text As String)
        Ui(Sub()
               Dim box = ctl.Controls("txtValue")
               box.Text = text
               GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(Keys.Enter)})
           End Sub)
    End Sub

    <Fact>
    Public Sub TypedValuesReachTheHandlersThatSendThem()
        Connect()
        Instr.ClearLog()
        Type(Form.Appwr1, "-7.5")
        Assert.True(Received("POW -7.5"))
        Type(Form.Apfreq1, "123456789")
        Assert.True(Received("FREQ 123456789"))
        Assert.Equal(123456789.0, Ui(Function() Form.Apfreq1.GetVal()))
        ' A value past the instrument's limit is held at the limit before it is sent.
        Dim max = Ui(Function() Form.Appwr1.MaxVal)
        Type(Form.Appwr1, "99")
        Assert.True(Received("POW " & APConv.ToStr(max)))
    End Sub
End Class
