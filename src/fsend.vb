''' <summary>
''' Wait screen with no control box, minimize or maximize button.
''' </summary>
Public Class fsend

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

End Class
