''' <summary>
''' Dialog that reads a GPIB address from its text box and writes it to the connected device.
''' Show(apg) must be called first, because saving uses the stored ElbeNo. When a device is
''' connected, saving sends the address, then queues a read-back query whose callback GPIB_Cb shows
''' the device's reply in the text box. Both buttons close the form; saving closes it whether or not
''' a device was connected.
''' </summary>
Public Class GPIBDialog
    Dim iApg As ElbeNo
    Dim GPIB_Adr As String


    'constructor
    Public Sub New()
      ' Dieser Aufruf ist für den Designer erforderlich.
      InitializeComponent()
    End Sub

  'initialise dialog from ElbeNo
  Overloads Sub Show(ByVal apg As ElbeNo)
    iApg = apg
    MyBase.Show()
  End Sub


  Private Sub btnGPIBDiscard_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGPIBDiscard.Click

    Me.Close()

  End Sub

  Public Sub GPIB_Cb(ByVal result As ViStatus, ByVal rcvStr As String)
    TextBox1.Text = APConv.ScpiStrToStr(rcvStr)
  End Sub


  Private Sub btnGPIBSave_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGPIBSave.Click
    If iApg.apc.connected() Then
      GPIB_Adr = TextBox1.Text
      iApg.apsin_puts("SYST:COMM:GPIB:ADDR " & APConv.StrToScpiStr(GPIB_Adr))
      iApg.apc.AJob(New APQUERY("SYST:COMM:GPIB:ADDR?", AddressOf GPIB_Cb))
    Else
      MsgBox("No device connected.", MsgBoxStyle.Critical, "Connection Error")
    End If
    Me.Close()
  End Sub

End Class
