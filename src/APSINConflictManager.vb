''' <summary>
''' Tracks which device modes are switched on and which are blocked by conflicts, using the conflict
''' table held by APSINModeReader. enableMode and disableMode change enabledModes. updateConflicts
''' then rebuilds activeConflicts from each enabled mode's conflict list. updateEnabledModes then
''' reports every mode in the reader's list through the PropertyChanged event and drops any enabled
''' mode that now appears among the conflicts. The reader must hold a loaded mode list first,
''' because modeExists and getModeList see only that list.
''' </summary>
Public Class APSINConflictManager
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Modes currently switched on; enableMode's Contains check keeps duplicates out.
    ''' </summary>
    Dim enabledModes As List(Of DeviceModeManager.DeviceModeID)
    ''' <summary>
    ''' The union, without duplicates, of the conflict lists of all enabled modes; a mode listed
    ''' here cannot be enabled.
    ''' </summary>
    Dim activeConflicts As List(Of DeviceModeManager.DeviceModeID)
    Dim modeReader As APSINModeReader

    ' Define the ModeStatusChanged event.
    Private Event ModeStatusChanged As System.ComponentModel.PropertyChangedEventHandler _
        Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    'Constructor needs a reader
    Public Sub New(ByRef mr As APSINModeReader)
        If Not ReferenceEquals(mr, Nothing) Then
            modeReader = mr
            enabledModes = New List(Of DeviceModeManager.DeviceModeID)
            activeConflicts = New List(Of DeviceModeManager.DeviceModeID)
        End If
    End Sub

    ' Raise a event
    Protected Sub onModeStatusChanged(ByVal mode As DeviceModeManager.DeviceModeID, ByVal enabled As Boolean)
        ' The property name packs mode and state, for example "FM,False", so listeners must split
        ' it on the comma.
        RaiseEvent ModeStatusChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(mode.ToString + "," + enabled.ToString))
    End Sub

    ''' <summary>
    ''' Raises one event for each mode in the reader's list. Only modes found in activeConflicts are
    ''' removed, and a removal triggers a rebuild and another pass. Example: AM is enabled, then FM
    ''' is enabled with AM in its list while AM's list lacks FM. The first pass removes AM, and the
    ''' second pass, with conflicts rebuilt from FM alone, removes nothing and stops.
    ''' </summary>
    Private Sub updateEnabledModes()
        'Existing enabled modes may need to become disabled if they appear in the active conflict list
        Dim localModeRemoved As Boolean = False
        For Each mode As DeviceModeManager.DeviceModeID In modeReader.getModeList
            If activeConflicts.Contains(mode) Then
                onModeStatusChanged(mode, False)
                If enabledModes.Remove(mode) Then
                    localModeRemoved = True
                End If
            Else
                onModeStatusChanged(mode, True)
            End If
        Next
        If localModeRemoved Then
            ' A removed mode's own conflicts must be dropped before the next pass, or modes it
            ' blocked would still be reported as disabled.
            updateConflicts()
            updateEnabledModes()
        End If
    End Sub

    Private Sub updateConflicts()
        Dim modeConflicts As List(Of DeviceModeManager.DeviceModeID)
        ' Cleared first so that conflicts from modes disabled since the last rebuild do not
        ' linger.
        activeConflicts.Clear()

        For Each mode As DeviceModeManager.DeviceModeID In enabledModes
            modeConflicts = modeReader.getConflictsForMode(mode)
            For Each conflictingMode As DeviceModeManager.DeviceModeID In modeConflicts
                If Not activeConflicts.Contains(conflictingMode) Then
                    activeConflicts.Add(conflictingMode)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns False without changing anything for an unknown, already enabled or currently blocked
    ''' mode. On success, other enabled modes that the new mode lists as conflicts are switched off.
    ''' </summary>
    Public Function enableMode(ByVal dm As DeviceModeManager.DeviceModeID) As Boolean
        'If the mode hasn't already been enabled, and it is not in conflict with an active mode, enable it
        If modeReader.modeExists(dm) = True AndAlso (enabledModes.Contains(dm) = False And activeConflicts.Contains(dm) = False) Then
            enabledModes.Add(dm)
            updateConflicts()
            updateEnabledModes()
            Return True
        Else
            Return False
        End If
    End Function

    Public Function disableMode(ByVal dm As DeviceModeManager.DeviceModeID) As Boolean
        ' Unknown or not-enabled modes return False; on success, modes blocked only by this one
        ' are reported as enabled again.
        If modeReader.modeExists(dm) = True AndAlso enabledModes.Contains(dm) = True Then
            enabledModes.Remove(dm)
            updateConflicts()
            updateEnabledModes()
            Return True
        Else
            Return False
        End If
    End Function

    Public Function getActiveConflicts() As List(Of DeviceModeManager.DeviceModeID)
        ' Returns the live internal list, so a caller that changes it alters the manager's state.
        Return activeConflicts
    End Function

    Public Function getEnabledModes() As List(Of DeviceModeManager.DeviceModeID)
        Return enabledModes
    End Function

End Class
