Option Explicit On

''' <summary>
''' Holds one device's identity and connection details as public fields, with no logic.
''' </summary>
Public Class Device
    Public ID As Integer
    Public DeviceName As String
    Public DeviceNameFromIDN As String
    Public IP As String
    Public connectionID As Integer
    Public connectionType As String
    Public SerialNumber As String
    Public FirmwareVersion As String

End Class
