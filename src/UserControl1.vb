''' <summary>
''' Empty user control class with no members or behaviour of its own.
''' </summary>
Public Class UserControl1

End Class
