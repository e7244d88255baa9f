' String checks for IPv4 addresses and for TCP port numbers.
Imports System.Net

Public Module StringValidation
    Public Function isIPv4Address(ByVal ip_address_string As String) As Boolean
        Dim ip_object As IPAddress = Nothing
        If IPAddress.TryParse(ip_address_string, ip_object) Then
            ' TryParse also accepts IPv6 text, so the address family check rejects it.
            If (ip_object.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Only 1 to 65535 passes, so 0 is rejected. Fractions are rounded, so "80.6" is accepted as
    ''' 81.
    ''' </summary>
    Public Function isValidTcpPort(ByVal port_string As String) As Boolean
        ' IsNumeric screens out text that CDbl cannot convert, so the conversion below does not
        ' throw.
        If (IsNumeric(port_string)) Then
            Dim port As Double = Math.Round(CDbl(port_string))
            If (port >= 1 And port <= 65535) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
End Module
