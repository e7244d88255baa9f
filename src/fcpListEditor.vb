' Edits the frequency list of one device channel in a one-column grid. On load it queues a
' "SOUR<channel>:LIST:FREQ?" query, and the callback fills both the FrequencyListManager and the
' grid. That manager list is the shared reference for "synchronised": each cell edit compares the
' grid against it and switches the upload button between "Upload to Device" and "Synchronised".
' Opening a CSV fills only the grid. Save and Upload first copy the grid into the manager, which
' then writes the CSV or sends the list to the device.
Imports System.IO

Public Class fcpListEditor
    Dim freq_list_manager As FrequencyListManager

    Dim selected_channel As UInt32
    Dim device_communication As APSINcomm

    Public Sub New(ByRef comm As APSINcomm, channel As UInt32)
        ' This call is required by the designer.
        InitializeComponent()
        selected_channel = channel
        freq_list_manager = New FrequencyListManager(comm)
        device_communication = comm

        ' Runs after InitializeComponent because the designer creates these controls and their
        ' default texts there.
        btnListOpen.Text = LanguageHelper.getStringInCurrentLanguage(btnListOpen.Text)
        btnListSave.Text = LanguageHelper.getStringInCurrentLanguage(btnListSave.Text)
        btnUploadFCPList.Text = LanguageHelper.getStringInCurrentLanguage(btnUploadFCPList.Text)
        Freq.HeaderText = LanguageHelper.getStringInCurrentLanguage(Freq.HeaderText)
        gb_main.Text = LanguageHelper.getStringInCurrentLanguage(gb_main.Text)
        Me.Text = LanguageHelper.getStringInCurrentLanguage(Me.Text)

    End Sub

    Private Sub btnListOpen_Click(sender As Object, e As EventArgs) Handles btnListOpen.Click
        Dim contents = ""

        OpenFileDialog1.Filter = "CSV file (*.csv)|*.csv"

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            contents = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.ASCII)
        Else
            Exit Sub
        End If

        ' Splits on commas after trimming trailing ones, so "100,200," gives "100" and "200"; an
        ' empty file gives one empty entry, which fails IsNumeric below.
        Dim file_list = freq_list_manager.convertCSVToList(contents)

        'Check contents for coversion to uint before populating the list
        For Each line As String In file_list
            Dim temp_result As ULong
            If Not IsNumeric(line) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Invalid CSV file, contains non-numeric data"))
                Exit Sub
            End If
            ' IsNumeric also accepts values such as "1.5" or "-3", which ULong.TryParse rejects.
            If Not ULong.TryParse(line, temp_result) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Invalid frequency value in CSV file"))
                Exit Sub
            End If
        Next

        Dim m_row As Integer = 0

        'populate the list editor with the values from the file
        listEditor.Rows.Clear()
        For Each line As String In file_list
            listEditor.Rows.Add()

            listEditor.Rows(m_row).Cells(0).Value = line
            m_row = m_row + 1
        Next

        enable_upload_button()
    End Sub

    ''' <summary>
    ''' Reads the grid top-down and stops at the first cell holding Nothing or an empty string, such
    ''' as the new-row placeholder, so values after a gap are dropped. An entry above
    ''' ULong.MaxValue, such as "99999999999999999999", shows a message and returns an empty list.
    ''' </summary>
    Private Function getCurrentTableValues() As List(Of String)
        Dim current_table_values = New List(Of String)

        For Each val As DataGridViewRow In listEditor.Rows
            If val.Cells(0).Value = Nothing Then
                Exit For
            End If
            If val.Cells(0).Value <= ULong.MaxValue Then
                current_table_values.Add(val.Cells(0).Value.ToString())
            Else
                MsgBox(LanguageHelper.getStringInCurrentLanguage("One or more frequencies are too large"))
                current_table_values.Clear()
                Return current_table_values
            End If
        Next

        Return current_table_values
    End Function

    Private Sub populate_freq_list_with_table()
        'check how many values there are in the frequency table
        If Not getCurrentTableValues().Count > 0 Then
            Exit Sub
        End If

        'populate the underlying datastructure
        freq_list_manager.populateList(getCurrentTableValues())
    End Sub

    Private Sub btnListSave_Click(sender As Object, e As EventArgs) Handles btnListSave.Click

        populate_freq_list_with_table()

        SaveFileDialog1.Filter = "CSV file (*.csv)|*.csv"

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Truncating first matters because the write below appends, so the file ends up
            ' holding only the new CSV.
            IO.File.WriteAllText(SaveFileDialog1.FileName, "")
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, _
                                                freq_list_manager.convertListToCSV, _
                                                True)
        End If
    End Sub

    Private Sub btnUploadFCPList_Click(sender As Object, e As EventArgs) Handles btnUploadFCPList.Click
        populate_freq_list_with_table()
        freq_list_manager.sendToDevice(selected_channel)
        ' Marks the grid synchronised as soon as the write is queued; the device's reply is not
        ' awaited here.
        disable_upload_button()
    End Sub

    ''' <summary>
    ''' True when a grid value differs at the same position or the grid holds more or fewer values.
    ''' </summary>
    Private Function was_table_modified() As Boolean
        ' Values are compared as strings, so grid "0100" against list "100" counts as modified. A
        ' grid of 100,200 against a list of 100 returns True at index 1.
        Dim index As UInt32 = 0

        ' Returns False while freq_list_manager is still unassigned, as during
        ' InitializeComponent.
        If Not IsNothing(freq_list_manager) Then
            For Each table_val As String In getCurrentTableValues()
                If index >= freq_list_manager.getListValues.Count Then
                    Return True
                End If
                If Not table_val = freq_list_manager.getListValues()(index) Then
                    Return True
                End If
                index = index + 1
            Next
            If index < freq_list_manager.getListValues.Count Then
                Return True
            End If
        End If

        Return False

    End Function

    Private Sub listEditor_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles listEditor.CellValueChanged
        If was_table_modified() Then
            enable_upload_button()
        Else
            disable_upload_button()
        End If
    End Sub

    Private Sub fcpListEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        disable_upload_button()
        ' The grid is filled asynchronously in receiveDeviceFrequencyList_callback once the device
        ' answers.
        device_communication.AJob(New APQUERY("SOUR" + selected_channel.ToString + ":LIST:FREQ?", AddressOf receiveDeviceFrequencyList_callback)) 'add event handler for the query to get all freq and put values into grid
        freq_list_manager.loadFrequencyListFromDevice(selected_channel)
    End Sub

    Private Sub enable_upload_button()
        btnUploadFCPList.BackColor = Color.Gray
        btnUploadFCPList.Text = LanguageHelper.getStringInCurrentLanguage("Upload to Device")
        btnUploadFCPList.Enabled = True
    End Sub

    Private Sub disable_upload_button()
        btnUploadFCPList.BackColor = Color.LightGreen
        btnUploadFCPList.Text = LanguageHelper.getStringInCurrentLanguage("Synchronised")
        btnUploadFCPList.Enabled = False
    End Sub

    Private Sub receiveDeviceFrequencyList_callback(result As ViStatus, rcvStr As String)
        ' Zero is the VISA success status; on any other status, the manager and grid are left
        ' untouched.
        If result = 0 Then
            freq_list_manager.populateList(freq_list_manager.convertCSVToList(rcvStr))

            ' An empty or fully unparsable reply still clears the manager's list but keeps the
            ' grid's old rows.
            If freq_list_manager.getListValues.Count > 0 Then
                Dim m_rows As Integer = 0
                listEditor.Rows.Clear()
                For Each val As String In freq_list_manager.getListValues()
                    listEditor.Rows.Add()
                    ' Setting cells fires CellValueChanged; the last row makes the grid equal to
                    ' the manager's list, leaving the button disabled.
                    listEditor.Rows(m_rows).Cells(0).Value = val
                    m_rows = m_rows + 1
                Next
            End If
        End If
    End Sub

    Private Sub listEditor_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles listEditor.EditingControlShowing
        If listEditor.CurrentCell.ColumnIndex = 0 Then
            ' The grid reuses its editing TextBox, so the handler is removed before being added to
            ' keep it attached only once.
            RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_keyPress
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_keyPress
        End If
    End Sub

    Private Sub TextBox_keyPress(sender As Object, e As KeyPressEventArgs)
        ' Only digits and Backspace get through, so typed values are non-negative integers with no
        ' sign or decimal point.
        If Not Char.IsDigit(CStr(e.KeyChar)) And Not e.KeyChar = Convert.ToChar(System.Windows.Forms.Keys.Back) Then
            e.Handled = True
        End If
    End Sub
End Class
