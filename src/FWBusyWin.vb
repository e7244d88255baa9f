Public Class FWBusyWin
  Dim idisableControl As Control = Nothing
  Dim W As Integer, H As Integer

  'constructor
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    W = DesktopBounds.Width
    H = DesktopBounds.Height
  End Sub

  Overloads Sub Show(ByVal DisableControl As Control)
    idisableControl = DisableControl
    ' The control stays disabled until Hide is called. Hide before Show would dereference Nothing.
    idisableControl.Enabled = False
    MyBase.Show()
    pbProgress.Value = 0
  End Sub

  Overloads Sub Hide()
    MyBase.Hide()
    idisableControl.Enabled = True
  End Sub

  Overloads Sub SetDesktopLocation(ByVal X As Integer, ByVal Y As Integer)
    MyBase.SetDesktopLocation(X, Y)
    ' Restores the size captured at construction after moving the window.
    Me.Size = New Size(W, H)
  End Sub

  ''' <summary>
  ''' Updates the progress Bar
  ''' </summary>
  ''' <param name="progress">value in 0..1</param>
  ''' <remarks></remarks>
  Public Sub UpdateBar(ByVal progress As Double)
    ' Example: progress 0.5 gives 500 of the maximum 1000. Negative values are not clamped and
    ' make ProgressBar.Value throw.
    Dim value As Integer = CInt(progress * 1000)
    If value > 1000 Then value = 1000
    pbProgress.Value = value
  End Sub

End Class
