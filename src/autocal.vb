''' <summary>
''' Shows a progress window with its bar reset to zero; its button only hides the window and stays
''' disabled until Done runs.
''' </summary>
Public Class autocal
    Public Overloads Sub Show(ByVal ProgressObj As Progress)
        ProgressBar1.Value = 0
        Button1.Enabled = False
        MyBase.Show()
    End Sub

    Public Sub Done()
        Button1.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub

End Class
