''' <summary>
''' Pairs a display label with an integer code for each of the four connection kinds, numbered 0 to
''' 3.
''' </summary>
Public Class APSINconntype
    Public Const LAN_CONN_TEXT As String = "LAN"
    Public Const VISA_CONN_TEXT As String = "GPIB"
    Public Const NI_VISA_CONN_TEXT As String = "NI-VISA"
    Public Const USB_CONN_TEXT As String = "USB"
    Public Const LAN_CONN As Integer = 0
    Public Const VISA_CONN As Integer = 1
    Public Const NI_VISA_CONN As Integer = 2
    Public Const USB_CONN As Integer = 3
End Class
