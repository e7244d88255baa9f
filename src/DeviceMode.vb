''' <summary>
''' One mode from the conflict table with the IDs of the modes it conflicts with, built from the
''' string names used in the XML. The constructor throws ArgumentException for a name that is not in
''' DeviceModeID. addConflictingMode skips such names and returns False.
''' </summary>
Public Class DeviceMode
    Dim modeId As DeviceModeManager.DeviceModeID
    Dim conflictingModes As List(Of DeviceModeManager.DeviceModeID)

    Public Sub New(ByVal dm As String)
        If setDeviceMode(dm) = False Then
            Throw New ArgumentException("Value supplied to constructor is not a valid DeviceMode")
        End If
        conflictingModes = New List(Of DeviceModeManager.DeviceModeID)
    End Sub

    Private Function setDeviceMode(ByVal dm As String) As Boolean
        If DeviceModeManager.checkModeExists(dm) = True Then
            ' checkModeExists has already confirmed the name with IsDefined, so Parse succeeds
            ' here.
            modeId = CInt(System.Enum.Parse(GetType(DeviceModeManager.DeviceModeID), dm))
            Return True
        Else
            Return False
        End If
    End Function

    Public Function addConflictingMode(ByVal cm As String) As Boolean
        If DeviceModeManager.checkModeExists(cm) = True Then
            ' Duplicates are not filtered, so a name listed twice counts twice in
            ' getConflictCount.
            conflictingModes.Add(CInt(System.Enum.Parse(GetType(DeviceModeManager.DeviceModeID), cm)))
            Return True
        Else
            Return False
        End If
    End Function

    Public Function getConflictCount() As UInt32
        Return conflictingModes.Count
    End Function

    Public Function getDeviceMode() As DeviceModeManager.DeviceModeID
        Return modeId
    End Function

    Public Function getConflictingModes() As List(Of DeviceModeManager.DeviceModeID)
        ' Returns the live list, so changes made by callers alter this mode's conflicts.
        Return conflictingModes
    End Function

    Public Sub clearAllConflictingModes()
        conflictingModes.Clear()
    End Sub

    Public Function removeSpecifiedConflict(ByVal cm As DeviceModeManager.DeviceModeID) As Boolean
        Return conflictingModes.Remove(cm)
    End Function

End Class
