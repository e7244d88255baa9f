Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' The GUI's settings store: one guiSettingsSerial kept in gui_defaults.gds in the given folder.
''' A group is the name of one of its dictionaries. A missing or unreadable file gives empty
''' groups, never Nothing.
''' </summary>
Public Module SerializationHelper
    ''' <summary>
    ''' The settings file name is joined to the folder given by each caller, so each folder holds
    ''' its own settings file under this fixed name.
    ''' </summary>
    Private Const SettingsFile As String = "gui_defaults.gds"

    Public Function getSerialData(ByVal path As String) As guiSettingsSerial
        Dim data As guiSettingsSerial = Nothing
        Try
            ' Any failure while opening or reading the file (missing, locked, truncated, or
            ' holding another type) is swallowed here, and the code below then builds a fresh
            ' object instead.
            Using fs As New FileStream(System.IO.Path.Combine(path, SettingsFile), FileMode.Open, FileAccess.Read)
                data = TryCast(New BinaryFormatter().Deserialize(fs), guiSettingsSerial)
            End Using
        Catch ex As Exception
        End Try
        If data Is Nothing Then data = New guiSettingsSerial
        ' Each public field that is still Nothing gets an empty dictionary, so a group added since
        ' the file was written reads as empty rather than Nothing.
        For Each fi As Reflection.FieldInfo In GetType(guiSettingsSerial).GetFields()
            If fi.GetValue(data) Is Nothing Then fi.SetValue(data, New Dictionary(Of String, String))
        Next
        Return data
    End Function

    Public Sub setSerialData(ByVal data As guiSettingsSerial, ByVal path As String)
        ' An empty path skips CreateDirectory, and Combine then yields the bare file name, so the
        ' file is written to the current directory.
        If path <> "" Then Directory.CreateDirectory(path)
        ' FileMode.Create replaces any earlier file completely, so the file always holds exactly
        ' the object given.
        Using fs As New FileStream(System.IO.Path.Combine(path, SettingsFile), FileMode.Create, FileAccess.Write)
            Dim bf As New BinaryFormatter()
            bf.Serialize(fs, data)
        End Using
    End Sub

    Public Function readFromFile(ByVal data As guiSettingsSerial, ByVal group As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim value As String = Nothing
        If Not getGroup(data, group).TryGetValue(key, value) Then Return defaultValue
        Return value
    End Function

    Public Sub writeToFile(ByVal data As guiSettingsSerial, ByVal group As String, ByVal key As String, ByVal value As String)
        ' This adds the key or overwrites it in memory only; nothing reaches the file until
        ' setSerialData is called.
        getGroup(data, group)(key) = value
    End Sub

    Private Function getGroup(ByVal data As guiSettingsSerial, ByVal group As String) As Dictionary(Of String, String)
        ' GetField matches the group name case-sensitively and returns Nothing for an unknown
        ' name, so the call then throws NullReferenceException.
        Return CType(GetType(guiSettingsSerial).GetField(group).GetValue(data), Dictionary(Of String, String))
    End Function
End Module
