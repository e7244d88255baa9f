''' <summary>
''' Holds one shared DeviceList. getList and setList read or replace that reference under a lock.
''' </summary>
Public Class ProtectedList
  Private Shared myDeviceList As New DeviceList
  Private Shared DeviceListLock As Object = New Object()

  Public Shared Function getList() As DeviceList
    SyncLock DeviceListLock
      Return myDeviceList
    End SyncLock
  End Function

  Public Shared Sub setList(ByVal localDeviceList As DeviceList)
    SyncLock DeviceListLock
      myDeviceList = localDeviceList
    End SyncLock
  End Sub
End Class
