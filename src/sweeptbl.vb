''' <summary>
''' Shows file-transfer progress. Show titles the window by direction, keeps the Progress object and
''' starts a 300 ms timer. Each tick copies that object's f onto the progress bar. Done stops the
''' timer, fills the bar and enables Button1, whose click hides the form.
''' </summary>
Public Class sweeptbl

    Dim progressobj As Progress
    Private WithEvents tmrProgr As New System.Windows.Forms.Timer()

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    Public Overloads Sub Show(ByVal ProgressObj As Progress, ByVal Dir As FILEDIR)

        If Dir = FILEDIR.SEND Then
            Me.Text = "Sending File..."
            Me.Label1.Text = "Sending File, please wait..."
        Else
            Me.Text = "Receiving File..."
            Me.Label1.Text = "Receiving File, please wait..."
        End If

        Me.progressobj = ProgressObj
        'init progress bar
        ProgressBar.Value = 0
        tmrProgr.Interval = 300
        tmrProgr.Start()      'start progbar update timer
        MyBase.Show()

    End Sub

    Public Sub Done()
        'Finished
        tmrProgr.Stop()
        ProgressBar.Value = 1000
        Button1.Enabled = True

    End Sub

    ''' <summary>
    ''' Scales f by 1000, the same value Done sets when finished; e.g. f = 0.42 gives 420. This
    ''' relies on Show having stored progressobj first.
    ''' </summary>
    Private Sub tmrProgr_tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrProgr.Tick
        'update progress bar
        ProgressBar.Value = Convert.ToInt32(progressobj.f * 1000)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Disabled again so that on the next transfer the button only becomes usable after Done,
        ' and hidden rather than closed so that Show can reuse this instance.
        Button1.Enabled = False
        Me.Hide()

    End Sub
End Class
