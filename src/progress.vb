Option Explicit On
''' <summary>
''' A plain holder of progress values; only f has an initial value.
''' </summary>
Public Class Progress
    Public f As Double = 0
    Public Bytes As Integer
    Public Lines As Integer
End Class
