' Shows a busy window whose progress bar loops, and can hold it open until the instrument reports
' its operations complete. The Show overloads set the label text, the comm object and the sweep
' period, then WaitOPC shows the form, disables the registered control and starts the timer. With
' a comm object, it queues a longer timeout and an "*OPC?" query. The query's callback restores
' the default timeout, and that job's callback calls Hide, which re-enables the control.
Imports ElbeNo.APSINcomm

Public Class APSINBusyWin
    ''' <summary>
    ''' Milliseconds for one full sweep of the bar, also added to the device timeout while waiting.
    ''' </summary>
    Private dPeriod As Double
    Private dProgValue As Double
    Private dTime As Double
    Private iAPC As APSINcomm = Nothing
    Private idisableControl As Control = Nothing

    Private W As Integer
    Private H As Integer
    Private stat As Boolean = False

    Public Sub New() ' constructor
        InitializeComponent()
        ' With a 100 ms tick and the 3000 ms default, each tick adds 100/3000, so the bar wraps
        ' after about 30 ticks.
        tmrProgress = New System.Windows.Forms.Timer
        tmrProgress.Interval = 100
        dPeriod = 3000
        ' The designed size is captured here so SetDesktopLocation can restore it after moving.
        W = Me.DesktopBounds.Width
        H = Me.DesktopBounds.Height
    End Sub

    Overloads Sub Show()
        Text = "Device is busy"
        Label1.Text = "Device is busy, please wait..."
        iAPC = Nothing
        WaitOPC()
    End Sub

    ''' <summary>
    ''' No timer and no query, so the caller drives the bar with setProgressManual and closes the
    ''' window with Hide.
    ''' </summary>
    Overloads Sub Show(ByVal windowText As String)
        Text = ""
        Label1.Text = windowText
        iAPC = Nothing
        goFor()
        BringToFront()
        Update()
    End Sub

    Overloads Sub Show(ByVal apc As APSINcomm)
        iAPC = apc
        ' Resets the period, which an earlier overload may have changed.
        dPeriod = 3000
        WaitOPC()
    End Sub

    Overloads Sub Show(ByVal apc As APSINcomm, ByVal Period As Double)
        iAPC = apc
        dPeriod = Period
        WaitOPC()
    End Sub

    Overloads Sub Show(ByVal windowText As String, ByVal apc As APSINcomm, ByVal Period As Double)
        Text = ""
        Label1.Text = windowText
        iAPC = apc
        dPeriod = Period
        WaitOPC()
    End Sub

    Overloads Sub Hide()
        stat = False
        iAPC = Nothing
        tmrProgress.Stop()
        MyBase.Hide()
        pbProgress.Value = 0
        If idisableControl IsNot Nothing Then
            idisableControl.Enabled = True
            idisableControl.BringToFront()
            idisableControl.Focus()
        End If
    End Sub

    Overloads Sub SetDesktopLocation(ByVal X As Integer, ByVal Y As Integer)
        MyBase.SetDesktopLocation(X, Y)
        MyBase.Size = New Drawing.Size(W, H)
    End Sub


    Private Sub goFor()
        stat = True
        dProgValue = 0
        pbProgress.Value = 0
        dTime = 0
        MyBase.Show()
        If idisableControl IsNot Nothing Then
            idisableControl.Enabled = False
        End If
    End Sub

    Private Sub WaitOPC()
        stat = True
        dProgValue = 0
        pbProgress.Value = 0
        dTime = 0

        MyBase.Show()
        If idisableControl IsNot Nothing Then
            idisableControl.Enabled = False
        End If
        tmrProgress.Start()
        If iAPC IsNot Nothing And COMobj IsNot Nothing Then
            ' The timeout becomes Int(period) plus the default, so a 3000 ms period gives 3000 +
            ' DEFAULT_TMO for the query.
            iAPC.AJob(New APSETTMO(CType(Int(dPeriod) + APSINConst.DEFAULT_TMO, Integer), Nothing))
            iAPC.AJob(New APQUERY("*OPC?", AddressOf WaitOPCCallback))
        End If
    End Sub

    Public Sub setProgressManual()
        ' 0.05 per call passes 0.75 on about the 16th call and then resets, so the manual bar
        ' never shows above 750.
        dProgValue += 0.05
        dTime += 0.15
        If dProgValue > 0.75 Then
            dProgValue = 0
        End If
        If dProgValue > 1 Then
            dProgValue = 0
        End If
        pbProgress.Value = (dProgValue) * 1000
    End Sub

    ''' <summary>
    ''' The reply and status are ignored, and hiding waits until the default timeout is restored.
    ''' </summary>
    Private Sub WaitOPCCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        If iAPC IsNot Nothing Then
            iAPC.AJob(New APSETTMO(APSINConst.DEFAULT_TMO, AddressOf WaitSetTmoCallback))
        End If
    End Sub

    Private Sub WaitSetTmoCallback()
        Hide()
    End Sub

    Private Sub tmrProgressTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProgress.Tick
        dProgValue += tmrProgress.Interval / dPeriod
        dTime += tmrProgress.Interval / 1000
        If dProgValue > 1 Then
            dProgValue = 0
        End If
        pbProgress.Value = (dProgValue) * 1000
    End Sub

    ''' <summary>
    ''' This control stays disabled while the window is shown, and Hide re-enables and focuses it.
    ''' </summary>
    Sub setDisableObject(ByVal DisableControl As Control)
        idisableControl = DisableControl
    End Sub

    Function isShowing() As Boolean
        Return stat
    End Function

End Class
