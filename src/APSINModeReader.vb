Imports System.IO

''' <summary>
''' Reads conflicts.xml from the temp folder. Only modes with at least one known conflict are kept.
''' </summary>
Public Class APSINModeReader
    Dim modeList As List(Of DeviceMode)
    Dim xmlData As String
    Dim validModeList As Boolean
    Dim xmlFilePath As String
    Public Const xmlFileName As String = "conflicts.xml"

    ''' <summary>
    ''' GetTempPath ends with a separator, so xfn must be a bare file name inside the temp folder.
    ''' </summary>
    Public Sub New(Optional ByVal xfn As String = xmlFileName)
        modeList = New List(Of DeviceMode)
        xmlFilePath = Path.GetTempPath() + xfn
        validModeList = False
    End Sub

    ''' <summary>
    ''' Only IOException is caught. An empty file leaves the earlier list and validity flag
    ''' untouched and returns that flag.
    ''' </summary>
    Public Function readXMLFile(ByVal result As ViStatus) As Boolean
        'Read file
        Try
            Using sr As StreamReader = New StreamReader(xmlFilePath)
                xmlData = sr.ReadToEnd()
            End Using
        Catch ex As IOException
            Return False
        End Try
        'Validate content and create mode list
        If xmlData.Length > 0 Then
            validModeList = populateModeList()
        End If
        Return validModeList
    End Function

    ''' <summary>
    ''' The list is cleared first, so each load replaces the previous one. A load that fails partway
    ''' can still leave some entries behind.
    ''' </summary>
    Private Function populateModeList() As Boolean
        Dim result As Boolean = True
        Dim xml_doc As System.Xml.XmlDocument = New System.Xml.XmlDocument()
        Dim xml_ele_list As System.Xml.XmlNodeList
        Dim xml_conflict_id_name As String
        Dim potentialList As DeviceMode
        clearConflictList()

        'for each mode defined in XML
        ' - if mode exists in our enum
        ' - add to mode list
        ' - for each mode element
        ' - - if conflict_mode exists in our enums
        ' - - - add to mode list

        Try
            xml_doc.LoadXml(xmlData)
            ' Expected shape: a root element holding <mode ID="..."> elements, each holding
            ' <conflict_mode ID="..."/> children. Other names are ignored.
            xml_ele_list = xml_doc.DocumentElement.SelectNodes("*")

            'create entries in the conflicts list
            For Each xml_element As System.Xml.XmlElement In xml_ele_list
                If xml_element.Name = "mode" And DeviceModeManager.checkModeExists(xml_element.GetAttribute("ID")) = True Then
                    Try
                        potentialList = New DeviceMode(xml_element.GetAttribute("ID"))
                        'add conflicting modes - filtering as we go
                        For Each conflict_element As System.Xml.XmlElement In xml_element
                            If (conflict_element.Name = "conflict_mode") Then
                                xml_conflict_id_name = conflict_element.GetAttribute("ID")
                                If DeviceModeManager.checkModeExists(xml_conflict_id_name) Then
                                    ' Unknown conflict IDs are skipped without any error.
                                    potentialList.addConflictingMode(xml_conflict_id_name)
                                End If
                            End If
                        Next
                        'If conflict made it into the conflict list then add it to our modelist
                        If potentialList.getConflictCount() > 0 Then
                            modeList.Add(potentialList)
                        End If
                    Catch ex As ArgumentException
                        'Do nothing... If mode does not parse to an enum, do not add to the list
                    End Try
                End If
            Next
            ' Returns False when no usable mode survives filtering.
            If modeList.Count = 0 Then
                Return False
            End If

        Catch xmlParsingEx As System.Xml.XmlException
            Return False
        End Try

        'If all conditions met, return true
        Return True
    End Function

    ''' <summary>
    ''' Returns the first matching entry's live list, or Nothing if the mode is not in the file.
    ''' </summary>
    Public Function getConflictsForMode(ByVal dm As DeviceModeManager.DeviceModeID) As List(Of DeviceModeManager.DeviceModeID)
        For Each mode As DeviceMode In modeList
            If mode.getDeviceMode = dm Then
                Return mode.getConflictingModes
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a new list each call, in file order.
    ''' </summary>
    Public Function getModeList() As List(Of DeviceModeManager.DeviceModeID)
        Dim list As New List(Of DeviceModeManager.DeviceModeID)
        For Each mode As DeviceMode In modeList
            list.Add(mode.getDeviceMode)
        Next
        Return list
    End Function

    Public Function modeExists(ByVal dm As DeviceModeManager.DeviceModeID) As Boolean
        For Each mode As DeviceMode In modeList
            If mode.getDeviceMode = dm Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Sub clearConflictList()
        modeList.Clear()
    End Sub

    Public Function getConflictListSize() As UInt32
        Return modeList.Count
    End Function

    Public Function isConflictListValid() As Boolean
        Return validModeList
    End Function

End Class
