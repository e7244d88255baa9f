''' <summary>
''' Holds ListEntry records in a list, with FrequencyList adding entries by frequency.
''' FrequencyListManager turns strings and CSV text into that list, renders it back as CSV or as a
''' SOUR&lt;channel&gt;:LIST:FREQ command, and queues the command on the APSINcomm passed to its
''' constructor.
''' </summary>
Class GenericDeviceList
    Dim list As List(Of ListEntry)

    Public Sub New()
        list = New List(Of ListEntry)
    End Sub

    Protected Sub addListEntry(entry As ListEntry)
        list.Add(entry)
    End Sub

    Public Sub removeListEntry(index As Integer)
        list.RemoveAt(index)
    End Sub

    Public Sub clearList()
        list.Clear()
    End Sub

    ''' <summary>
    ''' Returns the internal list itself, so callers see and iterate the live contents.
    ''' </summary>
    Public Function getList() As List(Of ListEntry)
        Return list
    End Function
End Class

Class FrequencyList
    Inherits GenericDeviceList

    Public Sub addFrequency(freq As UInt64)
        Dim entry As New ListEntry

        entry.frequency = freq

        addListEntry(entry)
    End Sub
End Class

MustInherit Class ListManager
    Protected device_communication As APSINcomm
    Dim list_updated As Boolean

    Public Sub New(ByRef comm As APSINcomm)
        device_communication = comm
        list_updated = False
    End Sub


    Public Sub sendToDevice()

    End Sub
End Class

Class FrequencyListManager
    Inherits ListManager
    Public frequency_list As FrequencyList

    Public Sub New(ByRef comm As APSINcomm)
        MyBase.New(comm)
        frequency_list = New FrequencyList
    End Sub

    ''' <summary>
    ''' For frequencies 100 and 200 on channel 1, sends "SOUR1:LIST:FREQ 100 Hz,200 Hz"; an empty
    ''' list sends the command with no values.
    ''' </summary>
    Public Sub sendToDevice(channel As UInt32)
        Dim data = ""

        For Each freq As ListEntry In frequency_list.getList
            data = data + freq.frequency.ToString + " Hz,"
        Next

        data = data.TrimEnd(",")

        device_communication.AJob(New APWRITE("SOUR" + channel.ToString + ":LIST:FREQ " + data, _
                                              AddressOf sendToDevice_Callback, _
                                              ReplaceID.NONE))
    End Sub

    Public Sub sendToDevice_Callback()
    End Sub

    Public Function convertListToCSV() As String
        Dim convertedVal = ""

        For Each freq As ListEntry In frequency_list.getList
            convertedVal = convertedVal + freq.frequency.ToString + ","
        Next

        convertedVal = convertedVal.TrimEnd(",")

        Return convertedVal
    End Function

    ''' <summary>
    ''' "100,200,," gives "100" and "200", because trailing commas are trimmed before splitting.
    ''' </summary>
    Public Function convertCSVToList(input As String) As List(Of String)
        input = input.TrimEnd(",")

        Dim values = New List(Of String)
        Dim splitValues = input.Split(",")

        For Each value As String In splitValues
            values.Add(value.Trim(","))
        Next

        Return values
    End Function

    ''' <summary>
    ''' Clears the list first. Entries Decimal.TryParse rejects are skipped, and ToUInt64 truncates,
    ''' so "1500.7" becomes 1500; "-5" throws OverflowException.
    ''' </summary>
    Public Sub populateList(input As List(Of String))
        frequency_list.clearList()

        For Each freq As String In input
            Dim convertedVal As Decimal
            If Decimal.TryParse(freq, convertedVal) Then
                frequency_list.addFrequency(Decimal.ToUInt64(convertedVal))
            End If
        Next
    End Sub

    Public Sub clearList()
        frequency_list.clearList()
    End Sub

    ''' <summary>
    ''' Builds a new string list on every call, so callers indexing it in a loop rebuild it each
    ''' time.
    ''' </summary>
    Public Function getListValues() As List(Of String)
        Dim convertedValues As New List(Of String)

        For Each freq As ListEntry In frequency_list.getList
            convertedValues.Add(freq.frequency)
        Next

        Return convertedValues
    End Function

    Public Sub loadFrequencyListFromDevice(channel As UInt32)
    End Sub
End Class
