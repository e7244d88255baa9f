' Holds the discovered Device objects, the index of the connected one (conDev, -1 for none) and a
' serial_def for the current serial number. removeDevice keeps conDev on the same device as
' indices shift. newserial writes a new serial into the connected device and replaces serial.
' members follows Device.Count after add, remove and clear, but setMembers can overwrite it.
Imports System.Collections.Generic
Imports System.IO.Ports
Public Class DeviceList
    Dim members As Integer
    Public Device As List(Of Device) = New List(Of Device)
    Dim conDev As Integer = Nothing
    Public serial As serial_def = Nothing
    Dim temperature As Integer
    ''' <summary>
    ''' An index past the end returns a fresh placeholder named "NO DEVICE" with ID -1 instead of
    ''' throwing; the index must not be negative.
    ''' </summary>
    Public Function getDeviceAt(ByVal ind As Integer) As Device
        If (ind < Device.Count) Then
            Return Device.Item(ind)
        Else
            Dim nodev As Device
            nodev = New Device()
            nodev.connectionID = 0
            nodev.connectionType = ""
            nodev.DeviceName = "NO DEVICE"
            nodev.FirmwareVersion = "9.9.9"
            nodev.IP = ""
            nodev.SerialNumber = "999-999999999-9999"
            nodev.ID = -1
            Return nodev
        End If
    End Function
    Public Sub setDeviceAt(ByVal ind As Integer, ByVal dev As Device)
        If (ind < Device.Count) Then
            Device.Item(ind) = dev
        End If
    End Sub
    Public Sub addDevice(ByVal dev As Device)
        Device.Add(dev)
        members = Device.Count
    End Sub
    Public Sub removeDevice(ByVal number As Integer)
        ' Example with conDev at 3: removing 1 shifts it to 2, removing 3 sets it to -1, and
        ' removing 5 leaves it at 3.
        If (number = conDev) Then
            conDev = -1
        ElseIf (number < conDev) Then
            conDev = conDev - 1
        End If

        Device.RemoveAt(number)
        members = Device.Count
    End Sub
    Public Sub clear_list()
        Device.Clear()
        members = Device.Count
    End Sub
    Public Sub setMembers(ByVal mem As Integer)
        members = mem
    End Sub
    Public Function getMembers() As Integer
        Return members
    End Function
    Public Sub setConDev(ByVal cdev As Integer)
        conDev = cdev
    End Sub
    Public Function getConDev() As Integer
        Return conDev
    End Function
    Public Function getDeviceCount() As Integer
        Return Device.Count
    End Function
    Public Sub setSerial(ByVal ser As serial_def)
        serial = ser
    End Sub
    Public Function getSerial() As serial_def
        Return serial
    End Function
    Public Sub newserial(ByVal myserial As String)
        ' With no connected device, only the serial field is replaced.
        If (conDev > -1) Then
            Device(conDev).SerialNumber = myserial
        End If
        serial = New serial_def(myserial)
        serial.set_serial_string((myserial))
    End Sub

    Public Function getFullList() As List(Of Device)
        Return Device
    End Function

    Sub New()
        Device.Clear()
        members = 0
        ' -1 means no device is connected, which newserial checks before touching the list.
        conDev = -1

    End Sub

End Class
