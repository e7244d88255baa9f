''' <summary>
''' Same wait screen layout as fsend, worded for reading instead.
''' </summary>
Public Class fread

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

End Class
