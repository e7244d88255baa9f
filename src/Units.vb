''' <summary>
''' Time unit names with their display suffixes.
''' </summary>
Public Class Units
    Enum TimeUnits
        milliseconds
        microseconds
    End Enum
    Public Const milliseconds_postfix As String = "ms"
    Public Const microseconds_postfix As String = "μs"
End Class
