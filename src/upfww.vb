''' <summary>
''' Shows firmware update progress: Show stores the Progress object, resets the bar and starts a 300
''' ms timer that copies its f value into the bar, while Done stops the timer, sets the bar to 1000
''' and enables Button1, which hides the form.
''' </summary>
Public Class upfww
    Private m_progressObj As Progress

    Public Sub Show(ByVal ProgressObj As Progress)
        Label1.Text = "updating firmware, please wait..."
        PictureBox1.Enabled = True
        m_progressObj = ProgressObj
        ProgressBar.Value = 0
        tmrProgr.Interval = 300
        tmrProgr.Start()
        MyBase.Show()
    End Sub

    Public Sub Done()
        tmrProgr.Stop()
        ProgressBar.Value = 1000
        Button1.Enabled = True
        Label1.Text = "Firmware update completed!"
        PictureBox1.Enabled = False
    End Sub

    Private WithEvents tmrProgr As New Timer

    Private Sub tmrProgr_tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrProgr.Tick
        ' f is scaled by 1000 and rounded, so an f of 0.4237 sets the bar to 424.
        ProgressBar.Value = CInt(m_progressObj.f * 1000.0R)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Enabled = False
        Me.Hide()
    End Sub
    Public Sub CloseAfterDone()
        Button1.Enabled = False
        Me.Hide()
    End Sub
End Class
