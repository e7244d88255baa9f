Public Class DeviceModeManager
    Enum DeviceModeID
        PulM
        FM
        AM
        PM
        sweep
        chirp
        ILS
        VOR
        FMext
        PMext
        AMext
    End Enum

    ''' <summary>
    ''' Null or empty input returns False. Matching is by exact, case-sensitive name, so "fm" or "1"
    ''' is rejected.
    ''' </summary>
    Public Shared Function checkModeExists(ByVal mode As String) As Boolean
        If String.IsNullOrEmpty(mode) Then
            Return False
        Else
            Try
                Return System.Enum.IsDefined(GetType(DeviceModeID), mode)
            Catch ex As ArgumentException
                'In case the function doesn't work as expected, treat errors as match fails
                Return False
            End Try
        End If
    End Function

End Class
