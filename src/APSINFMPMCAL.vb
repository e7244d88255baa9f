''' <summary>
''' Calibrates FM and PM modulation against a deviation factor read from the device. When the form
''' is shown, it parses the frequency text. It then queues a "fmpmfact/" query, and the query's
''' callback stores the factor and switches to PM mode. The active mode is held only in the two
''' buttons' colours. Each DAC change sends a "fmpmdac=" command and recalculates the results.
''' Closing the form turns both FM and PM off.
''' </summary>
Public Class APSINFMPMCAL
    Dim apg As ElbeNo
    Dim devFact As Double
    Dim dac24 As Double
    Dim fgInt As Double
    Dim fMod As Double
    Dim fDev As Double
    Dim dacVal As Double
    Dim uMod As Double
    Public Sub New(ByVal apgi As ElbeNo)
        InitializeComponent()
        apg = apgi
    End Sub
    Private Sub APSINFMPMCAL_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        tbFreq_TextChanged(Nothing, Nothing)
        ' The reply arrives later through queryfmpmfactcb, so devFact is still unset until then.
        apg.apc.AJob(New APQUERY("fmpmfact/", AddressOf queryfmpmfactcb))

    End Sub
    Public Sub queryfmpmfactcb(ByVal result As ViStatus, ByVal rcvStr As String)
        Try
            devFact = APConv.StrToD(rcvStr)
        Catch ex As Exception
            devFact = 0
        End Try
        lblDevFact.Text = APConv.ToStr(devFact)
        ' Starting in PM mode records the current DAC value as dac24 before FM mode needs it.
        btnPM_Click(Nothing, Nothing)
    End Sub
    Private Sub APSINFMPMCAL_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        apg.apsin_puts("FM:STAT OFF")
        apg.apsin_puts("PM:STAT OFF")
    End Sub

    Private Sub apFmPmDac_ValueChanged() Handles apFmPmDac.ValueChanged
        dacVal = apFmPmDac.GetVal
        apg.apsin_puts("fmpmdac=" + APConv.ToStr(dacVal) + "/")
        calculate()
    End Sub

    Private Sub btnPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPM.Click
        btnPM.BackColor = Color.LightGreen
        btnFM.BackColor = Color.OrangeRed
        apg.apsin_puts("FM:STAT OFF")
        apg.apsin_puts("PM:STAT ON")
        ' Resending the current DAC value recalculates the results for the newly selected mode.
        apFmPmDac_ValueChanged()
    End Sub

    Private Sub btnFM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFM.Click
        btnFM.BackColor = Color.LightGreen
        btnPM.BackColor = Color.OrangeRed
        apg.apsin_puts("PM:STAT OFF")
        apg.apsin_puts("FM:STAT ON")
        apFmPmDac_ValueChanged()
    End Sub
    Private Sub tbFreq_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbFreq.TextChanged
        Try
            fMod = APConv.StrToD(tbFreq.Text)
        Catch ex As Exception
            fMod = 0
        End Try
        calculate()
    End Sub

    Private Sub tbAmpl_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbAmpl.TextChanged
        Try
            uMod = APConv.StrToD(tbAmpl.Text)
        Catch ex As Exception
            uMod = 0
        End Try
        calculate()
    End Sub

    Private Sub calculate()
        ' The mode is read from the button colour, and each click handler leaves exactly one
        ' button LightGreen.
        If btnPM.BackColor = Color.LightGreen Then
            dac24 = dacVal
            lblDac24.Text = APConv.ToStr(dac24)
            ' For example, dacVal 1000, uMod 2 and devFact 0.5 give 2000 / 1.2024 ≈ 1663.34.
            Dim pdac1 As Double = dacVal * uMod / (2.4048 * devFact)
            tbPmCal.Text = APConv.ToStr(pdac1)
            lblFgInt.Text = "0"
            tbFmCal.Text = "0"
        End If
        If btnFM.BackColor = Color.LightGreen Then
            ' For example, fMod 1000, dac24 500 and dacVal 250 give fgInt 2000, so tbFmCal shows
            ' 0.000500000000.
            fgInt = fMod * dac24 / dacVal
            lblFgInt.Text = APConv.ToStr(fgInt)
            Dim dt As Double = 1 / fgInt
            tbFmCal.Text = dt.ToString("0.000000000000")

        End If

    End Sub

End Class
