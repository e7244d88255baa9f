''' <summary>
''' Holds a default TCP port, starting at 18, for the connection profile stored at the path given to
''' the constructor. set_default_port changes only the value in memory. write_default_port validates
''' the text, then loads the whole profile, sets connections/default_port and writes it back.
''' </summary>
Public Class PortSettings
    Dim default_port As Integer
    Dim application_path As String

    Public Sub New(app_path As String)
        default_port = 18
        application_path = app_path
    End Sub

    Public Function get_default_port() As Integer
        Return default_port
    End Function

    Public Sub set_default_port(port As Integer)
        default_port = port
    End Sub

    ''' <summary>
    ''' On invalid text, returns False and changes nothing, neither in memory nor in the profile.
    ''' </summary>
    Public Function write_default_port(port As String) As Boolean
        If StringValidation.isValidTcpPort(port) Then
            default_port = CInt(port)
            Dim profile = SerializationHelper.getSerialData(application_path)
            SerializationHelper.writeToFile(profile, "connections", "default_port", default_port)
            SerializationHelper.setSerialData(profile, application_path)
            Return True
        End If

        Return False
    End Function
End Class
